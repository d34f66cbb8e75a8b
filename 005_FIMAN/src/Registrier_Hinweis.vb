''' <summary>Registration reminder of the demo version (KI "registrierung").</summary>
Public Class Registrier_Hinweis
    Inherits Form

    Private WithEvents btnLizenz As New Button With {.Text = "Lizenz eingeben", .Location = New Point(197, 125), .Width = 120}
    Private WithEvents btnSpaeter As New Button With {.Text = "Später", .Location = New Point(327, 125), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Registrierung"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(414, 160)
        Controls.Add(New Label With {.Location = New Point(12, 12), .Size = New Size(390, 100),
                                     .Text = "Sie arbeiten mit der Shareware-Version von " & Konstanten.Programmname() & "." & vbCrLf & vbCrLf &
                                             "Mit einem Lizenzcode schalten Sie die Vollversion frei."})
        Controls.AddRange(New Control() {btnLizenz, btnSpaeter})
        CancelButton = btnSpaeter
    End Sub

    Private Sub btnLizenz_Click(sender As Object, e As EventArgs) Handles btnLizenz.Click
        Close()
        KI.Chat_Eingabe("lizenz")
    End Sub

    Private Sub btnSpaeter_Click(sender As Object, e As EventArgs) Handles btnSpaeter.Click
        Close()
    End Sub

End Class
