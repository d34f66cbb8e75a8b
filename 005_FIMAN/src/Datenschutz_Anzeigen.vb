Public Class Datenschutz_Anzeigen
    Private Sub roCommand2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAblehnen.Click
        ' Closing via the title bar runs neither button handler; the flag then keeps the False
        ' that Datenschutz_Pruefung sets before showing the dialog.
        GBoo_Datenschutz_akzeptiert = False
        Me.Close()
    End Sub

    Private Sub roCommand1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEinverstanden.Click
        GBoo_Datenschutz_akzeptiert = True
        Me.Close()
    End Sub

    Private Sub Datenschutz_Anzeigen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Info_Zeile("INFO", "Datenschutzerklärung anzeigen", "", False)
    End Sub
    ''' <summary>
    ''' Needs the controls created by InitializeComponent, so it runs from the constructor after
    ''' that call.
    ''' </summary>
    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Standard)

        LabelAnpassung(Label1, FormArt.Standard)
        LabelAnpassung(Label2, FormArt.Standard)

        ButtonAnpassung(btnEinverstanden, FormArt.Standard, True)
        ButtonAnpassung(btnAblehnen, FormArt.Standard, True)
    End Sub
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub
End Class
