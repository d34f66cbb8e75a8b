Imports FIMAN
Namespace Global.FENROLOR
Public Class LizenzHinweis
    ' *********************************************************************************************************
    ' *** FormClosed-Event
    ' *********************************************************************************************************
    Private Sub LizenzHinweis_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The flag takes the checkbox state, which Load sets from the stored flag. This runs
        ' whichever way the form closes.
        FIMANParameter.GBoo_Lizenz_Anzeige = CheckBox5.Checked
        FIMANParameter.Parameter_Einleitung_speichern(Hauptmenue_MDIForm.NotifyIcon1)

    End Sub

    ' *********************************************************************************************************
    ' *** Form_load
    ' *********************************************************************************************************
    Private Sub LizenzHinweis_Load(sender As Object, e As EventArgs) Handles Me.Load
        HelperModul.Info_Zeile("INFO", "Anzeige der Lizenzvereinbarungen", "", False)

        Me.DoubleBuffered = True

        Me.Opacity = FIMANFarben.Opacity_auslesen

        FIMANFarben.HintergrundAnpassungForm(Me)
        FIMANFarben.SchriftanpassungenAlle(Me)

        FIMANFarben.TitelAnpassung(lblTitel)
        FIMANFarben.ButtonAnpassung(btnAnnehmen)
        FIMANFarben.ButtonAnpassung(btnAblehnen)
        CheckBox5.Checked = FIMANParameter.GBoo_Lizenz_Anzeige

        ' Navigation zum gewünschten Dokument
        brwWebBrowser.Navigate(Helper.QualifyPath(Konstante.BootPfad()) + "Allgemein\Lizenz.html")

        ' Load runs after InitializeComponent, so these texts replace any designer resource text.
        Label2.Text = "Beispiel Software GmbH"
        Label3.Text = "Musterstraße 1"
        Label4.Text = "12345 Musterstadt"
        Label5.Text = "https://www.beispielsoftware.example"
        Label6.Text = "support@beispielsoftware.example"

    End Sub

    ' *********************************************************************************************************
    ' *** Lizenzbedingungen akzeptiert
    ' *********************************************************************************************************
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnAnnehmen.Click
        ' Accepting only closes the form. The FormClosed handler then saves the flag.
        Me.Close()
    End Sub

    ' *********************************************************************************************************
    ' *** Lizenzbedingungen nicht akzeptiert
    ' *********************************************************************************************************
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnAblehnen.Click
        ' After Close, End stops the program at once and runs no later event or Finally code.
        Me.Close()
        End
    End Sub

End Class
End Namespace
