''' <summary>
''' Start screen: the maximized MDI child behind the modules; shows "Bitte warten" while work runs
''' (HelperModul.OKON/OKOFF) and lblUpdate when a newer version was found.
''' </summary>
Public Class StartBildschirm
    Inherits Form

    Public ReadOnly lblUpdate As New Label With {.Text = "Eine neuere Version steht zum Download zur Verfügung.", .Dock = DockStyle.Bottom,
                                                  .Height = 24, .TextAlign = ContentAlignment.MiddleCenter, .Visible = False}
    Private ReadOnly lblBitteWarten As New Label With {.Text = "Bitte warten ...", .Dock = DockStyle.Top, .Height = 30,
                                                       .TextAlign = ContentAlignment.MiddleCenter, .Visible = False}

    Public Sub New()
        Text = "Start"
        FormBorderStyle = FormBorderStyle.None
        ControlBox = False
        BackColor = Color.White
        Controls.Add(New Label With {.Text = Konstanten.Programmname(), .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                     .Font = New Font(Font.FontFamily, 20)})
        Controls.Add(lblBitteWarten)
        Controls.Add(lblUpdate)
    End Sub

    Public Sub BitteWarten_Anzeige(ByVal LBoo_Anzeigen As Boolean)
        lblBitteWarten.Visible = LBoo_Anzeigen
        lblBitteWarten.Refresh()
    End Sub

End Class
