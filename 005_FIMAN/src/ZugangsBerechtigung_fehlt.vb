Public Class ZugangsBerechtigung_fehlt
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        FarbenFestlegen()
    End Sub

    ''' <summary>
    ''' Called after InitializeComponent so these scheme colours replace the designer's values.
    ''' </summary>
    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Normal)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Normal)
        FIMANFarben.ButtonAnpassung(BtnOK, FormArt.Normal, True)
        ' Replaces the red that the designer gave Label1 with the scheme's title colour, readable on
        ' the background set above.
        Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Normal)
    End Sub

    Private Sub ZugangsBerechtigung_fehlt_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each time this notice opens, one error entry goes to the status line.
        Info_Zeile("ERROR", "fehlende Berechtigung", "", False)
    End Sub
End Class
