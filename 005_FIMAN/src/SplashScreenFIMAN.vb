''' <summary>Start picture shown while the program loads (HelperModul.SplashScreen_anzeigen / _schliessen).</summary>
Public Class SplashScreenFIMAN
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        ClientSize = New Size(420, 160)
        BackColor = Color.White
        Controls.Add(New Label With {.Text = Konstanten.Programmname() & vbCrLf & "wird gestartet ...", .Dock = DockStyle.Fill,
                                     .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(Font.FontFamily, 14)})
    End Sub

End Class
