''' <summary>
''' Login dialog: the caller sets title and text, shows it modally and then reads UserName and
''' UserKennwort (both empty when cancelled).
''' </summary>
Public Class Zugangs_Berechtigung_abfragen
    Inherits Form

    Public Property ÜbergabeTitel As String = ""
    Public Property ÜbergabeText As String = ""
    Public Property UserName As String = ""
    Public Property UserKennwort As String = ""
    Public Property Pool As String = ""

    Private ReadOnly lblText As New Label With {.Location = New Point(12, 12), .Size = New Size(360, 40)}
    Private ReadOnly txtName As New TextBox With {.Location = New Point(110, 60), .Width = 260}
    Private ReadOnly txtKennwort As New TextBox With {.Location = New Point(110, 90), .Width = 260, .UseSystemPasswordChar = True}
    Private WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(214, 125), .DialogResult = DialogResult.OK}
    Private WithEvents btnAbbrechen As New Button With {.Text = "Abbrechen", .Location = New Point(295, 125), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(384, 160)
        Controls.AddRange(New Control() {lblText, New Label With {.Text = "Benutzername", .Location = New Point(12, 63), .AutoSize = True}, txtName,
                                         New Label With {.Text = "Kennwort", .Location = New Point(12, 93), .AutoSize = True}, txtKennwort, btnOK, btnAbbrechen})
        AcceptButton = btnOK
        CancelButton = btnAbbrechen
    End Sub

    Private Sub Zugangs_Berechtigung_abfragen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = ÜbergabeTitel
        lblText.Text = ÜbergabeText
        txtName.Text = UserName
        txtKennwort.Text = UserKennwort
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        UserName = txtName.Text
        UserKennwort = txtKennwort.Text
        Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        UserName = ""
        UserKennwort = ""
        Close()
    End Sub

End Class
