''' <summary>
''' Login dialog: asks for user name and password. The callers set the title and text, show it
''' modally and then read UserName and UserKennwort (empty after Abbrechen).
''' </summary>
Public Class Zugangs_Berechtigung_abfragen
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblText As New Label
    Friend WithEvents TxtUserName As New TextBox
    Friend WithEvents TxtKennwort As New TextBox
    Friend WithEvents BtnOK As New Button
    Friend WithEvents BtnAbbrechen As New Button

    Public Property UserName As String = ""
    Public Property UserKennwort As String = ""
    Public Property Pool As String = ""

    Public Property ÜbergabeTitel As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    Public Property ÜbergabeText As String
        Get
            Return LblText.Text
        End Get
        Set(value As String)
            LblText.Text = value
        End Set
    End Property

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(360, 170)
        LblText.SetBounds(12, 10, 336, 40)
        Dim LblName As New Label With {.Text = "Benutzername:", .Left = 12, .Top = 60, .Width = 100}
        Dim LblKennwort As New Label With {.Text = "Kennwort:", .Left = 12, .Top = 92, .Width = 100}
        TxtUserName.SetBounds(120, 58, 228, 22)
        TxtKennwort.SetBounds(120, 90, 228, 22)
        TxtKennwort.UseSystemPasswordChar = True
        BtnOK.Text = "OK"
        BtnOK.SetBounds(192, 130, 75, 26)
        BtnAbbrechen.Text = "Abbrechen"
        BtnAbbrechen.SetBounds(273, 130, 75, 26)
        AcceptButton = BtnOK
        CancelButton = BtnAbbrechen
        Controls.AddRange(New Control() {LblText, LblName, LblKennwort, TxtUserName, TxtKennwort, BtnOK, BtnAbbrechen})
    End Sub

    Private Sub Zugangs_Berechtigung_abfragen_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtUserName.Text = UserName
        TxtKennwort.Text = UserKennwort
        TxtUserName.Focus()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        UserName = TxtUserName.Text
        UserKennwort = TxtKennwort.Text
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub BtnAbbrechen_Click(sender As Object, e As EventArgs) Handles BtnAbbrechen.Click
        UserName = ""
        UserKennwort = ""
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
