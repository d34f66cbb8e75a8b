''' <summary>
''' Budgetplanung: the planned and the actual amount of every profit-and-loss account for one
''' month of the booking year (T_BudgetPlanung, stored by Budget_Modul in table BUDGET). Opened by
''' Budget_Modul.Budget_Datenbank_oeffnen; the Start tab calls the public Subs.
''' </summary>
Public Class Budget_Anzeige
    Inherits System.Windows.Forms.Form

    Friend WithEvents CboMonat As New ComboBox
    Friend WithEvents TxtPlanung As New TextBox
    Friend WithEvents LvBudget As New ListView
    Friend WithEvents LvProtokoll As New ListView
    Friend WithEvents ChBudget As New DataVisualization.Charting.Chart With {.Dock = DockStyle.Right, .Width = 500, .Visible = False}
    Dim PrintListView As New PrintListView()
    Private tp As New TabPage("Budgetplanung")
    Private pForm As Hauptmenue_MDIForm

    Public Sub New()
        Text = "Budgetplanung"
        Dim LPanel As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30}
        CboMonat.DropDownStyle = ComboBoxStyle.DropDownList
        For LInt_Monat As Integer = 1 To MonateProJahr
            CboMonat.Items.Add(MonthName(LInt_Monat))
        Next
        LPanel.Controls.Add(New Label With {.Text = "Monat", .AutoSize = True})
        LPanel.Controls.Add(CboMonat)
        LPanel.Controls.Add(New Label With {.Text = "Planung", .AutoSize = True})
        LPanel.Controls.Add(TxtPlanung)
        LvBudget.Dock = DockStyle.Fill
        LvBudget.View = View.Details
        LvBudget.FullRowSelect = True
        LvBudget.GridLines = True
        For Each LStr_Spalte As String In {"Konto", "Kurzzeichen", "Planung", "Ist", "Differenz"}
            LvBudget.Columns.Add(LStr_Spalte, 120)
        Next
        LvProtokoll.Dock = DockStyle.Bottom
        LvProtokoll.Height = 80
        LvProtokoll.View = View.List
        Controls.Add(LvBudget)
        Controls.Add(ChBudget)
        Controls.Add(LvProtokoll)
        Controls.Add(LPanel)
    End Sub

    Private ReadOnly Property Monat As Integer
        Get
            Return CboMonat.SelectedIndex + 1
        End Get
    End Property

    Private Sub Budget_Anzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        CboMonat.SelectedIndex = Math.Max(0, Now.Month - 1)
    End Sub

    ''' <summary>Tells the main window that the budget plan is the active module, with the Start
    ''' tab's actions in the order of BudgetPlanung_Ribbon_Auswertung.</summary>
    Private Sub Budget_Anzeige_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim LAnsicht As New FIMANAnsicht
        LAnsicht.Titel = "Budgetplanung"
        LAnsicht.TabStart = True
        LAnsicht.GroupModul = True
        LAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        LAnsicht.GroupAnsichtDrucken = True
        LAnsicht.GroupEditieren = True
        LAnsicht.GroupEditierenAendern = True : LAnsicht.TextAendern = "Ändern"
        LAnsicht.GroupEditierenLoeschen = True : LAnsicht.TextLoeschen = "Löschen"
        LAnsicht.GroupAktionen = True
        LAnsicht.GroupAktion1 = True : LAnsicht.TextAktion1 = "Grafik"
        LAnsicht.GroupAktion2 = True : LAnsicht.TextAktion2 = "Speichern/Laden"
        LAnsicht.GroupAktion3 = True : LAnsicht.TextAktion3 = "Gesamtübersicht"
        LAnsicht.GroupAktion4 = True : LAnsicht.TextAktion4 = "Vergleichen"
        LAnsicht.GroupAktion5 = True : LAnsicht.TextAktion5 = "Gleichsetzen"
        LAnsicht.Assistent = True
        Hauptmenue_MDIForm.SetMode(LAnsicht)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige("Budgetplanung", Modul.BUDGETPLANUNG, True, pForm, tp)
    End Sub

    Private Sub Budget_Anzeige_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Private Sub CboMonat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboMonat.SelectedIndexChanged
        Budget_auflisten()
    End Sub

    Private Sub LvBudget_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvBudget.SelectedIndexChanged
        If LvBudget.SelectedItems.Count > 0 Then TxtPlanung.Text = Zahlformat(T_BudgetPlanung(CInt(LvBudget.SelectedItems(0).Tag)).BETRAG_SOLL)
    End Sub

    ''' <summary>
    ''' Puts the profit-and-loss accounts into T_BudgetPlanung, reads their plan for the month and
    ''' their actual balance (soll minus haben) of the month, and lists both.
    ''' </summary>
    Public Sub Budget_auflisten()
        If Monat < 1 Then Exit Sub
        OKON()
        Try
            GInt_Budget_Anzahl = 0
            KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)
            If IsNothing(KontoDB) Then Exit Sub
            For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
                For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
                    Dim LKonto As FIMANKontenplan = KontoDB(LInt_Zeile, LInt_Klasse)
                    If Not IsNothing(LKonto) AndAlso LKonto.Konto_belegt = 1 AndAlso GInt_Budget_Anzahl < GCInt_KontenMax Then
                        Dim LInt_Art As Integer = If(GInt_Konten_Arten_Gruppe = 0, LKonto.Kontenart_Gliederung_einfach, LKonto.Kontenart_Gliederung_komplex)
                        If T_BilanzGliederung_Art(LInt_Art, GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF = 1 Then
                            GInt_Budget_Anzahl += 1
                            T_BudgetPlanung(GInt_Budget_Anzahl) = New TYPE_DEF_BUDGET With {.Konto = LKonto.Nummer, .KURZZEICHEN = LKonto.Kurzzeichen, .Zeile = LInt_Zeile + 1000 * LInt_Klasse, .Waehrung = Konstanten.Waehrung_Standard()}
                        End If
                    End If
                Next
            Next
            Budget_Load(CInt(GStr_BuchungsJahr), Monat, False)
            Ist_ermitteln()
            Anzeigen()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Budget_Anzeige:Budget_auflisten", ex, ex.Message, True, True, False)
        Finally
            OKOFF()
        End Try
    End Sub

    Private Sub Ist_ermitteln()
        Dim LDat_von As New Date(CInt(GStr_BuchungsJahr), Monat, 1)
        Dim LDat_bis As Date = LDat_von.AddMonths(1).AddDays(-1)
        For I As Integer = 1 To GInt_Budget_Anzahl
            Dim LInt_Zeile As Integer = T_BudgetPlanung(I).Zeile Mod 1000
            Dim LInt_Klasse As Integer = T_BudgetPlanung(I).Zeile \ 1000
            Dim LWerte As TYPE_DEF_TAGESWERTE = Kontolesen(GStr_BuchungsJahr, False, T_BudgetPlanung(I).Konto, LInt_Zeile, LInt_Klasse, LDat_von, LDat_bis, False, False, FIMANDatenbank.GSQLServer, "")
            T_BudgetPlanung(I).BETRAG_IST = LWerte.SOLL - LWerte.HABEN
        Next
    End Sub

    Private Sub Anzeigen()
        LvBudget.BeginUpdate()
        LvBudget.Items.Clear()
        For I As Integer = 1 To GInt_Budget_Anzahl
            Dim LItem As New ListViewItem(T_BudgetPlanung(I).Konto)
            LItem.Tag = I
            LItem.SubItems.Add(T_BudgetPlanung(I).KURZZEICHEN)
            LItem.SubItems.Add(Zahlformat(T_BudgetPlanung(I).BETRAG_SOLL, ZAHLFORMAT_ART.Standard, False, True, 2))
            LItem.SubItems.Add(Zahlformat(T_BudgetPlanung(I).BETRAG_IST, ZAHLFORMAT_ART.Standard, False, True, 2))
            LItem.SubItems.Add(Zahlformat(T_BudgetPlanung(I).BETRAG_SOLL - T_BudgetPlanung(I).BETRAG_IST, ZAHLFORMAT_ART.Standard, False, True, 2))
            LvBudget.Items.Add(LItem)
        Next
        LvBudget.EndUpdate()
    End Sub

    Private Sub Protokoll(LStr_Text As String)
        LvProtokoll.Items.Add(Format(Now, "HH:mm:ss") & " " & LStr_Text)
    End Sub

    ''' <summary>
    ''' Sets the plan of the selected account to the amount typed in TxtPlanung and stores it.
    ''' </summary>
    Public Sub Budget_aendern(LSQLServer As SQLDatenbank)
        If LvBudget.SelectedItems.Count = 0 Then
            Agenten_Speak("Budget", "Bitte erst ein Konto auswählen.", True, True)
            Exit Sub
        End If
        Dim I As Integer = CInt(LvBudget.SelectedItems(0).Tag)
        T_BudgetPlanung(I).BETRAG_SOLL = ConvertToDouble(TxtPlanung.Text)
        Budget_Save(CInt(GStr_BuchungsJahr), Monat)
        Protokoll(T_BudgetPlanung(I).Konto & ": " & TxtPlanung.Text)
        Anzeigen()
    End Sub

    Public Sub Budget_loeschen(LSQLServer As SQLDatenbank)
        TxtPlanung.Text = "0"
        Budget_aendern(LSQLServer)
    End Sub

    ''' <summary>
    ''' Takes the actual amounts of the month as the plan of every account and stores them.
    ''' </summary>
    Public Sub Budget_gleichsetzen(LSQLServer As SQLDatenbank)
        For I As Integer = 1 To GInt_Budget_Anzahl
            T_BudgetPlanung(I).BETRAG_SOLL = T_BudgetPlanung(I).BETRAG_IST
        Next
        Budget_Save(CInt(GStr_BuchungsJahr), Monat)
        Protokoll("Planung = Ist für " & CboMonat.Text)
        Anzeigen()
    End Sub

    Public Sub Budget_vergleichen(LSQLServer As SQLDatenbank)
        Ist_ermitteln()
        Anzeigen()
        Protokoll("Ist-Werte für " & CboMonat.Text & " neu ermittelt")
    End Sub

    Public Sub Budget_laden_speichern()
        Budget_Save(CInt(GStr_BuchungsJahr), Monat)
        Budget_auflisten()
        Protokoll("Budget gespeichert und neu geladen")
    End Sub

    Public Sub Budget_Gesamtuebersicht()
        BudgetGesamtÜbersicht_aufrufen()
    End Sub

    ''' <summary>Draws the plan and the actual amount of every account of the month as columns.</summary>
    Public Sub Budget_Grafik()
        ChBudget.ChartAreas.Clear() : ChBudget.Series.Clear() : ChBudget.Titles.Clear() : ChBudget.Legends.Clear()
        ChBudget.ChartAreas.Add("Budget")
        ChBudget.Legends.Add("Budget")
        ChBudget.Titles.Add("Budget").Text = "Budget " & CboMonat.Text & " " & GStr_BuchungsJahr
        For Each LStr_Reihe As String In {"Planung", "Ist"}
            ChBudget.Series.Add(LStr_Reihe).ChartType = DataVisualization.Charting.SeriesChartType.Column
        Next
        For I As Integer = 1 To GInt_Budget_Anzahl
            ChBudget.Series("Planung").Points.AddXY(T_BudgetPlanung(I).Konto, T_BudgetPlanung(I).BETRAG_SOLL)
            ChBudget.Series("Ist").Points.AddXY(T_BudgetPlanung(I).Konto, T_BudgetPlanung(I).BETRAG_IST)
        Next
        ChBudget.Visible = True
    End Sub

    Public Sub Modul_beenden()
        GBoo_Budget_Anzeige = False
        Me.Close()
    End Sub

    Public Sub drucken()
        Einstellungen_Drucker.Ueberschrift = "Budget " & CboMonat.Text & " " & GStr_BuchungsJahr
        Einstellungen_Drucker.Landscape = False
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.OPTIMAL
        Einstellungen_Drucker.ShowDialog()
        HelperModul.OKON()
        PrintListView = New PrintListView(LvBudget)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        HelperModul.OKOFF()
    End Sub

    Public Sub Hilfe_Assistent()
        Dim LFor_Hilfe As New AssistentAllgemein
        LFor_Hilfe.ModulName = "Assistent für 'Budgetplanung'"
        LFor_Hilfe.ModulVerwendung = "'Budgetplanung' verwenden"
        LFor_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Budgetplanung'"
        LFor_Hilfe.Info = "Für jedes Erfolgskonto wird je Monat ein Betrag geplant und mit dem Ist-Wert des Monats verglichen."
        LFor_Hilfe.Show()
        HelperModul.Vordergrund(LFor_Hilfe, HelperModul.VordergrundArt.BringToFront)
    End Sub

    Private Sub Budget_Anzeige_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        GBoo_Budget_Anzeige = False
    End Sub

End Class
