Partial Public Class Eröffnungsbilanz_Buchen
    Inherits System.Windows.Forms.Form

    Private tp As New TabPage("Eröffnungsbilanz erstellen")
    Dim MBoo_Berechnung_laeuft As Boolean = False

    Private Sub Combo2_TextChanged(sender As System.Object, e As System.EventArgs) Handles cboKontoHaben.TextChanged
        Dim M_Str_Konto As String = Me.cboKontoHaben.Text
        ' The currency comes only from the advanced list, even when the beginner list is shown.
        Dim M_Str_Waehrung As String = Me.cboWaehrungFortgeschrittene.Text
        ' The search row and class globals used below are read only after this check succeeds, so
        ' keep the check ahead of them.
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, M_Str_Konto) Then
            Me.LblKontoHaben.Text = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1
            Me.ToolTip1.SetToolTip(Me.LblKontoHaben, FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1)
            If FIBU_Modul.SaldenListe_Summen_ermitteln(FIMANParameter.GStr_BuchungsJahr, FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse) Then
                ' Balance is debit minus credit, shown with 2 decimals; for example debit 500 and
                ' credit 1200 give -700. If the totals lookup fails, this label keeps its previous
                ' text.
                Me.LblKontoHabenStand.Text = Helper.Zahlformat(FIBU_Modul.T_SaldenListe_Saldo.SUMME_SOLL - FIBU_Modul.T_SaldenListe_Saldo.SUMME_HABEN, ZAHLFORMAT_ART.S, True, M_Str_Waehrung, 2)
            End If
        Else
            ' An unknown account clears the balance too, so no old figure stays visible.
            Me.LblKontoHaben.Text = "?"
            Me.ToolTip1.SetToolTip(Me.LblKontoHaben, "?")
            Me.LblKontoHabenStand.Text = ""
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the controls already exist.
        FarbenFestlegen()
    End Sub

    Private Sub Command4_Click_1(sender As System.Object, e As System.EventArgs) Handles btnHilfeBilanzgliederungAnpassen.Click
        KI.Chat_Eingabe("bilanzgliederung")
    End Sub


    Public Sub Aktualisieren()
        Konten_listen()
        KontenPlan_EBK_auflisten()
    End Sub


    Public Sub Waehrungen_auflisten()
        Call FIBU_Global.Waehrung_Standard_DM_EUR(Me.cboWaehrungEinsteiger)
        Call FIBU_Global.Waehrung_Standard_DM_EUR(Me.cboWaehrungFortgeschrittene)
    End Sub

    Private Sub LvLetzteBuchungen_DrawColumnHeader(sender As Object, e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles LvLetzteBuchungen.DrawColumnHeader
    End Sub

    Private Sub LvLetzteBuchungen_DrawItem(sender As Object, e As System.Windows.Forms.DrawListViewItemEventArgs) Handles LvLetzteBuchungen.DrawItem
    End Sub

    Private Sub LvLetzteBuchungen_DrawSubItem(sender As Object, e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles LvLetzteBuchungen.DrawSubItem
    End Sub

End Class
