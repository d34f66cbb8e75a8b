Public Class Bitte_Warten_Anzeige
    Private Sub Bitte_Warten_Anzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.DoubleBuffered = True
        ' Replaces the designer's white caption colour.
        Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung()
    End Sub
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Normal)
    End Sub

    ''' <summary>
    ''' Applies colours after InitializeComponent so they replace the designer's background.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()

    End Sub


End Class
