''' <summary>
''' Kontoblatt: lists the postings of the account at KontoDB(KontenZeile, KontenKlasse) for the
''' current booking year, with a running balance. Opened by FIBU_Modul.Kontoauszug_aufrufen, the
''' Saldenliste, the Summenliste and the Monatsabschluss; the Start tab calls the public Subs.
''' </summary>
Public Class Kontoauszug_Auflisten
    Inherits System.Windows.Forms.Form

    Friend WithEvents LvKontoauszug As New ListView
    Friend WithEvents TxtSuchen As New TextBox
    Friend WithEvents LblKonto As New Label
    Dim PrintListView As New PrintListView()
    Private tp As New TabPage(My.Resources.SpracheRessource.strKontoauszug)
    Private pForm As Hauptmenue_MDIForm

    Public Property KontenZeile As Integer
    Public Property KontenKlasse As Integer

    Public Sub New()
        Text = "Kontoauszug"
        LblKonto.Dock = DockStyle.Top
        TxtSuchen.Dock = DockStyle.Top
        LvKontoauszug.Dock = DockStyle.Fill
        LvKontoauszug.View = View.Details
        LvKontoauszug.FullRowSelect = True
        LvKontoauszug.GridLines = True
        For Each LStr_Spalte As String In {"Datum", "Beleg", "Gegenkonto", "Text", "Soll", "Haben", "Saldo"}
            LvKontoauszug.Columns.Add(LStr_Spalte)
        Next
        Controls.Add(LvKontoauszug)
        Controls.Add(TxtSuchen)
        Controls.Add(LblKonto)
        Standard_Breiten()
    End Sub

    Private Sub Kontoauszug_Auflisten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
    End Sub

    ''' <summary>Tells the main window that the account sheet is the active module, with the Start
    ''' tab's actions in the order of Kontoauszug_Ribbon_Auswertung.</summary>
    Private Sub Kontoauszug_Auflisten_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim LAnsicht As New FIMANAnsicht
        LAnsicht.Titel = My.Resources.SpracheRessource.strKontoauszug
        LAnsicht.TabStart = True
        LAnsicht.GroupModul = True
        LAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        LAnsicht.GroupAnsichtDrucken = True
        LAnsicht.GroupAktualisieren = True
        LAnsicht.GroupEditieren = True
        LAnsicht.GroupEditierenAendern = True : LAnsicht.TextAendern = "Buchung ändern"
        LAnsicht.GroupAktionen = True
        LAnsicht.GroupAktion1 = True : LAnsicht.TextAktion1 = "Suchen"
        LAnsicht.GroupAktion2 = True : LAnsicht.TextAktion2 = "Grafik"
        LAnsicht.GroupAktion3 = True : LAnsicht.TextAktion3 = "Journal"
        LAnsicht.GroupAktion4 = True : LAnsicht.TextAktion4 = "Info"
        LAnsicht.Assistent = True
        Hauptmenue_MDIForm.SetMode(LAnsicht)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strKontoauszug, Modul.KONTOAUSZUG_Modul, True, pForm, tp)
    End Sub

    Public Sub Auflisten()
        If GEnu_KontoArt = KontoArt.Monatsabschluss Then
            Monatsabschluss_Auflisten()
            Exit Sub
        End If
        Dim LStr_Konto As String = KontoDB(KontenZeile, KontenKlasse).Nummer
        Dim LDou_Saldo As Double = 0
        OKON()
        Try
            LblKonto.Text = LStr_Konto & " " & KontoDB(KontenZeile, KontenKlasse).Namen1 & " (" & GStr_BuchungsJahr & ")"
            LvKontoauszug.BeginUpdate()
            LvKontoauszug.Items.Clear()
            For Each LKo As FIMANKontoauszug In FIMANKontoauszug.ReadlisteJahrKonto(GStr_BuchungsJahr, LStr_Konto, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                Dim LStr_Text As String = Trim(LKo.Text1 & " " & LKo.Text2 & " " & LKo.Text3)
                If TxtSuchen.Text = "" OrElse InStr(LStr_Text & " " & LKo.Beleg, TxtSuchen.Text, CompareMethod.Text) > 0 Then
                    LDou_Saldo = LDou_Saldo + LKo.BetragSEinzelbuchung - LKo.BetragHEinzelbuchung
                    Zeile_hinzufuegen(LKo.Datum, LKo.JournalID, LKo.Beleg, LKo.Gegenkonto, LStr_Text, LKo.BetragSEinzelbuchung, LKo.BetragHEinzelbuchung, LDou_Saldo)
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontoauszug_Auflisten:Auflisten", ex, ex.Message, True, True, False)
        Finally
            LvKontoauszug.EndUpdate()
            OKOFF()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the stored closing that Monatsabschluss_laden hands over in GStr_Konto: a month's name,
    ''' a quarter's name or "GuV" for the year, one row per account type.
    ''' </summary>
    Private Sub Monatsabschluss_Auflisten()
        Dim LLst_Summen As List(Of FIMANMonatsabschlussSummen)
        OKON()
        Try
            LblKonto.Text = GStr_Konto & " (" & GStr_BuchungsJahr & ")"
            If Array.IndexOf(GStrF_Quartal, GStr_Konto) > 0 Then
                LLst_Summen = FIMANMonatsabschlussSummen.ReadListeQuartal(GStr_BuchungsJahr, Array.IndexOf(GStrF_Quartal, GStr_Konto), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            ElseIf GStr_Konto = "GuV" Then
                LLst_Summen = FIMANMonatsabschlussSummen.ReadListeGuV(GStr_BuchungsJahr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).FindAll(Function(LSu) LSu.GuV = 1)
            Else
                LLst_Summen = FIMANMonatsabschlussSummen.ReadListeMonat(GStr_BuchungsJahr, Array.IndexOf(GStrF_Monate, GStr_Konto), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            End If
            LvKontoauszug.BeginUpdate()
            LvKontoauszug.Items.Clear()
            For Each LSu As FIMANMonatsabschlussSummen In LLst_Summen
                If TxtSuchen.Text = "" OrElse InStr(LSu.Kontenart, TxtSuchen.Text, CompareMethod.Text) > 0 Then
                    Zeile_hinzufuegen(LSu.Datum, 0, "", LSu.Nummer, LSu.Kontenart, LSu.SummeSoll, LSu.SummeHaben, LSu.SaldoSoll - LSu.SaldoHaben)
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontoauszug_Auflisten:Monatsabschluss_Auflisten", ex, ex.Message, True, True, False)
        Finally
            LvKontoauszug.EndUpdate()
            OKOFF()
        End Try
    End Sub

    Private Sub Zeile_hinzufuegen(LDat_Datum As Date, LInt_JournalID As Integer, LStr_Beleg As String, LStr_Gegenkonto As String, LStr_Text As String, LDou_Soll As Double, LDou_Haben As Double, LDou_Saldo As Double)
        Dim LItem As New ListViewItem(LDat_Datum.ToString("dd.MM.yyyy"))
        LItem.Tag = LInt_JournalID
        LItem.SubItems.Add(LStr_Beleg)
        LItem.SubItems.Add(LStr_Gegenkonto)
        LItem.SubItems.Add(LStr_Text)
        For Each LDou_Betrag As Double In {LDou_Soll, LDou_Haben, LDou_Saldo}
            LItem.SubItems.Add(Zahlformat(LDou_Betrag, ZAHLFORMAT_ART.Standard, False, True, 2))
        Next
        LvKontoauszug.Items.Add(LItem)
    End Sub

    Public Sub Kontoauszug_Close()
        FIBU_Modul.GBoo_Offen_Kontoauszug_Auflisten = False
        Me.Close()
    End Sub

    Public Sub Modul_beenden()
        Kontoauszug_Close()
    End Sub

    ''' <summary>
    ''' Opens the selected posting in Aendern_Buchung, as the journal does.
    ''' </summary>
    Public Sub Aendern()
        If LvKontoauszug.SelectedItems.Count > 0 AndAlso CInt(LvKontoauszug.SelectedItems(0).Tag) > 0 Then
            Aendern_Buchung.ID = CInt(LvKontoauszug.SelectedItems(0).Tag)
            Aendern_Buchung.Show()
            Aendern_Buchung.TopMost = True
        Else
            HelperModul.Agenten_Speak("Änderung", "Sie müssen erst eine Buchung auswählen, die geändert werden soll.")
        End If
    End Sub

    Public Sub Suchen()
        TxtSuchen.Focus()
    End Sub

    ''' <summary>Opens the Statistik charts on this account, as the bank accounts' Grafik does; an
    ''' open Statistik is closed first, as it reads the account only when it loads.</summary>
    Public Sub Grafik_anzeigen()
        GStr_Konto = KontoDB(KontenZeile, KontenKlasse).Nummer
        GEnu_KontoArt = KontoArt.AnzeigeGrafik
        Statistik_Grafik.Close()
        FIBU_Modul.Statistik_aufrufen()
    End Sub

    Public Sub ShowInfo()
        MsgBox(LblKonto.Text & vbCrLf & LvKontoauszug.Items.Count & " Buchungen", MsgBoxStyle.Information, Text)
    End Sub

    Public Sub Standard_Breiten()
        For Each LSpalte As ColumnHeader In LvKontoauszug.Columns
            LSpalte.Width = If(LSpalte.Index = 3, 300, 100)
        Next
    End Sub

    Public Sub CopyZwischenablage()
        Dim LStr_Text As New System.Text.StringBuilder
        For Each LItem As ListViewItem In LvKontoauszug.SelectedItems
            For Each LSub As ListViewItem.ListViewSubItem In LItem.SubItems
                LStr_Text.Append(LSub.Text & vbTab)
            Next
            LStr_Text.AppendLine()
        Next
        If LStr_Text.Length > 0 Then Clipboard.SetText(LStr_Text.ToString)
    End Sub

    Public Sub Drucken()
        Einstellungen_Drucker.Ueberschrift = "Kontoauszug " & LblKonto.Text
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.OPTIMAL
        Einstellungen_Drucker.ShowDialog()
        HelperModul.OKON()
        PrintListView = New PrintListView(LvKontoauszug)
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
        LFor_Hilfe.ModulName = "Assistent für 'Kontoauszug'"
        LFor_Hilfe.ModulVerwendung = "'Kontoauszug' verwenden"
        LFor_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Kontoauszug'"
        LFor_Hilfe.Info = "Der Kontoauszug listet alle Buchungen eines Kontos im Buchungsjahr mit dem laufenden Saldo."
        LFor_Hilfe.Show()
        HelperModul.Vordergrund(LFor_Hilfe, HelperModul.VordergrundArt.BringToFront)
    End Sub

    Private Sub TxtSuchen_TextChanged(sender As Object, e As EventArgs) Handles TxtSuchen.TextChanged
        Auflisten()
    End Sub

    Private Sub Kontoauszug_Auflisten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        FIBU_Modul.GBoo_Offen_Kontoauszug_Auflisten = False
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

End Class
