''' <summary>
''' Nummernkreise: shows the last document number (Beleg-Nummer) handed out in the booking year and
''' lets the user set the counter to another value. Opened modally by FIBU_Modul.NummernKreis_aufrufen.
''' </summary>
Public Class Nummern_Kreis_Vergabe
    Inherits System.Windows.Forms.Form

    Friend WithEvents NudBeleg As New NumericUpDown
    Friend WithEvents BtnSpeichern As New Button
    Friend WithEvents BtnAbbrechen As New Button

    Public Sub New()
        Text = "Nummernkreise"
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(360, 110)
        Controls.Add(New Label With {.Text = "letzte Belegnummer", .Location = New Point(10, 14), .AutoSize = True})
        NudBeleg.Location = New Point(160, 10)
        NudBeleg.Maximum = Integer.MaxValue
        BtnSpeichern.Text = "Speichern"
        BtnSpeichern.Location = New Point(160, 60)
        BtnAbbrechen.Text = "Abbrechen"
        BtnAbbrechen.Location = New Point(260, 60)
        BtnAbbrechen.DialogResult = DialogResult.Cancel
        Controls.AddRange({NudBeleg, BtnSpeichern, BtnAbbrechen})
        CancelButton = BtnAbbrechen
    End Sub

    Private Sub Nummern_Kreis_Vergabe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without immediate saving Get_Beleg_Nummer only returns the next number, one above the last.
        NudBeleg.Value = Math.Max(0, FENROLORSettings.Get_Beleg_Nummer(GStr_BuchungsJahr, False, GSQLServer, FIMANMandant.GMandant) - 1)
    End Sub

    Private Sub BtnSpeichern_Click(sender As Object, e As EventArgs) Handles BtnSpeichern.Click
        FENROLORSettings.Set_Beleg_Nummer(CInt(NudBeleg.Value), GStr_BuchungsJahr, GSQLServer, FIMANMandant.GMandant)
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
