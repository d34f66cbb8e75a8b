''' <summary>
''' Budget-Gesamtübersicht: the planned amounts of every budget account for the twelve months of
''' the booking year (and the next year, if chosen in Budget_GesamtÜbersicht_Jahre), with the
''' year's sum. Opened by Budget_Modul.BudgetGesamtÜbersicht_aufrufen.
''' </summary>
Public Class Budget_GesamtÜbersicht
    Inherits System.Windows.Forms.Form

    Friend WithEvents LvUebersicht As New ListView
    Dim PrintListView As New PrintListView()

    Public Sub New()
        Text = "Budget - Gesamtübersicht"
        LvUebersicht.Dock = DockStyle.Fill
        LvUebersicht.View = View.Details
        LvUebersicht.FullRowSelect = True
        LvUebersicht.GridLines = True
        LvUebersicht.Columns.Add("Jahr", 60)
        LvUebersicht.Columns.Add("Konto", 100)
        For LInt_Monat As Integer = 1 To MonateProJahr
            LvUebersicht.Columns.Add(MonthName(LInt_Monat, True), 80)
        Next
        LvUebersicht.Columns.Add("Summe", 100)
        Controls.Add(LvUebersicht)
    End Sub

    Private Sub Budget_GesamtÜbersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Werte_laden()
    End Sub

    ''' <summary>
    ''' Asks for one or two years and lists the plan of every account of T_BudgetPlanung (the
    ''' accounts of the budget screen; all accounts with a stored plan otherwise).
    ''' </summary>
    Public Sub Werte_laden()
        Dim LInt_Jahr As Integer = CInt(GStr_BuchungsJahr)
        Dim LFor_Jahre As New Budget_GesamtÜbersicht_Jahre
        LFor_Jahre.StrJahrAnzeige1 = LInt_Jahr.ToString
        LFor_Jahre.StrJahrAnzeige2 = (LInt_Jahr + 1).ToString
        LFor_Jahre.ShowDialog()
        OKON()
        Try
            LvUebersicht.BeginUpdate()
            LvUebersicht.Items.Clear()
            For LInt_J As Integer = LInt_Jahr To LInt_Jahr + LFor_Jahre.IntMaxJahre
                For I As Integer = 1 To GInt_Budget_Anzahl
                    Dim LItem As New ListViewItem(LInt_J.ToString)
                    Dim LDou_Summe As Double = 0
                    LItem.SubItems.Add(T_BudgetPlanung(I).Konto)
                    For LInt_Monat As Integer = 1 To MonateProJahr
                        Dim LBudget As New FIMANBudget
                        Dim LDou_Wert As Double = If(LBudget.Read(LInt_J, LInt_Monat, T_BudgetPlanung(I).Konto, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant), LBudget.BETRAG_PLANUNG, 0)
                        LDou_Summe += LDou_Wert
                        LItem.SubItems.Add(Zahlformat(LDou_Wert, ZAHLFORMAT_ART.Standard, False, True, 2))
                    Next
                    LItem.SubItems.Add(Zahlformat(LDou_Summe, ZAHLFORMAT_ART.Standard, False, True, 2))
                    LvUebersicht.Items.Add(LItem)
                Next
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Budget_GesamtÜbersicht:Werte_laden", ex, ex.Message, True, True, False)
        Finally
            LvUebersicht.EndUpdate()
            OKOFF()
        End Try
    End Sub

    Public Sub Budget_Info(LSQLServer As SQLDatenbank)
        MsgBox(GInt_Budget_Anzahl & " Budgetkonten, " & LvUebersicht.Items.Count & " Zeilen", MsgBoxStyle.Information, Text)
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    Public Sub Liste_drucken()
        Einstellungen_Drucker.Ueberschrift = "Budget-Gesamtübersicht " & GStr_BuchungsJahr
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.OPTIMAL
        Einstellungen_Drucker.ShowDialog()
        HelperModul.OKON()
        PrintListView = New PrintListView(LvUebersicht)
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
        LFor_Hilfe.ModulName = "Assistent für 'Budget-Gesamtübersicht'"
        LFor_Hilfe.ModulVerwendung = "'Budget-Gesamtübersicht' verwenden"
        LFor_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Budget-Gesamtübersicht'"
        LFor_Hilfe.Info = "Die Übersicht zeigt die geplanten Beträge jedes Budgetkontos für alle Monate des Jahres."
        LFor_Hilfe.Show()
        HelperModul.Vordergrund(LFor_Hilfe, HelperModul.VordergrundArt.BringToFront)
    End Sub

End Class
