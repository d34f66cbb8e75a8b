''' <summary>Introduction to the program, shown from the start wizard and the settings.</summary>
Public Class Einleitung
    Inherits Form

    Public Sub New()
        Text = "Einleitung"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(424, 200)
        Dim btnOK As New Button With {.Text = "OK", .Location = New Point(337, 165), .DialogResult = DialogResult.OK}
        Controls.Add(New Label With {.Location = New Point(12, 12), .Size = New Size(400, 140),
                                     .Text = "Willkommen bei " & Konstanten.Programmname() & "." & vbCrLf & vbCrLf &
                                             "Legen Sie zuerst einen Benutzer an oder laden Sie einen vorhandenen. " &
                                             "Danach wählen Sie die Module (Haushaltsbuch, Börse, Banking, Anlagen) im Start-Assistenten. " &
                                             "Die Befehlszeile versteht Befehle wie ""hilfe""."})
        Controls.Add(btnOK)
        AcceptButton = btnOK
    End Sub

End Class
