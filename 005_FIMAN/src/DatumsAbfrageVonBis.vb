''' <summary>
''' Asks for a date range (start and end date) for Aktien_Kurseverwaltung (Kurse eines Zeitraums
''' löschen/exportieren). Like DatumsAbfrage the values are Shared, so the
''' caller reads them after the dialog is closed.
''' </summary>
Public Class DatumsAbfrageVonBis
    Inherits System.Windows.Forms.Form

    Public Shared Property Beschreibung As String = ""
    Public Shared Property DatumVon As Date = Now
    Public Shared Property DatumBis As Date = Now
    Public Shared Property AbfrageOk As Boolean = False

    Private ReadOnly LblBeschreibung As New Label With {.Left = 12, .Top = 12, .Width = 300, .Height = 36}
    Private ReadOnly DtpVon As New DateTimePicker With {.Left = 12, .Top = 52, .Width = 140, .Format = DateTimePickerFormat.Short}
    Private ReadOnly DtpBis As New DateTimePicker With {.Left = 172, .Top = 52, .Width = 140, .Format = DateTimePickerFormat.Short}
    Private WithEvents BtnOK As New Button With {.Left = 136, .Top = 90, .Width = 84, .Text = "OK"}
    Private WithEvents BtnAbbrechen As New Button With {.Left = 228, .Top = 90, .Width = 84, .Text = "Abbrechen"}

    Public Sub New()
        Me.Text = "Datumseingabe"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(326, 124)
        Me.Controls.AddRange(New Control() {LblBeschreibung, DtpVon, DtpBis, BtnOK, BtnAbbrechen})
        Me.AcceptButton = BtnOK
        Me.CancelButton = BtnAbbrechen
    End Sub

    Private Sub DatumsAbfrageVonBis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AbfrageOk = False
    End Sub

    Public Sub TextAnzeige()
        LblBeschreibung.Text = Beschreibung
        DtpVon.Value = DatumVon
        DtpBis.Value = DatumBis
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        AbfrageOk = True
        DatumVon = DtpVon.Value
        DatumBis = DtpBis.Value
        Me.Close()
    End Sub

    Private Sub BtnAbbrechen_Click(sender As Object, e As EventArgs) Handles BtnAbbrechen.Click
        AbfrageOk = False
        Me.Close()
    End Sub
End Class
