Option Explicit On


Public Class Einstellungen_Proxy

    Private Sub Befehl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUebernehmen.Click

        GStr_Internet_ProxyName = Text12.Text
        GStr_Internet_ProxyPort = Text15.Text

        GBoo_Internet_ProxyKennwort_benutzen = Check15.Checked

        GStr_Internet_ProxyKennwort = Text11.Text
        GStr_Internet_ProxyUserName = Text10.Text
        GStr_Internet_ProxyDomain = TextBox1.Text

        GBoo_Internet_Proxy_nutzen = Check1.Checked

        ' This call receives no values directly, so the globals must be set above first.
        Parameter_Proxy_speichern()

    End Sub

    Private Sub Command2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbbrechen.Click

        Close()

    End Sub

    Private Sub Command3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click

        ' OK saves first and only then closes, so the entries are stored before the form goes
        ' away.
        Befehl1_Click(sender, e)
        Command2_Click(sender, e)

    End Sub

    Public Sub FarbenFestlegen()

        DoubleBuffered = True

        Opacity = FIMANFarben.Opacity_auslesen()

        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Untergeordnet)

        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Untergeordnet)

        FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.Untergeordnet, True)
        FIMANFarben.ButtonAnpassung(btnOK, FormArt.Untergeordnet, True)
        FIMANFarben.ButtonAnpassung(btnUebernehmen, FormArt.Untergeordnet, True)



        ' Set after the shared color adjustments, so this color is the last one applied.
        Label61.ForeColor = Color.Blue

    End Sub

    Private Sub Einstellungen_Proxy_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try

            Info_Zeile("INFO", "Proxy-Einstellungen wurden aufgerufen", "", False)

            ' Loads the stored settings into the globals before they are copied into the fields
            ' below.
            Parameter_Proxy_laden()

            Text12.Text = GStr_Internet_ProxyName
            Text15.Text = GStr_Internet_ProxyPort

            Check15.Checked = GBoo_Internet_ProxyKennwort_benutzen

            Text11.Text = GStr_Internet_ProxyKennwort
            Text10.Text = GStr_Internet_ProxyUserName
            TextBox1.Text = GStr_Internet_ProxyDomain

            Check1.Checked = GBoo_Internet_Proxy_nutzen

            ' Setting Checked in code does not raise Click, so the enabled state is matched to the
            ' loaded flag here.
            Control_Anzeige()

            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Internetzugang")

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Proxy_Load", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Offline_Hilfe_anzeigen()

        Onlinehilfe_anzeigen("ONLINE_HILFE_Internetzugang")

    End Sub

    Private Sub Check1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Check1.Click

        Control_Anzeige()

    End Sub

    ''' <summary>
    ''' Disabling keeps the entered values, and the apply button still saves them while the proxy is
    ''' off.
    ''' </summary>
    Sub Control_Anzeige()
        If Check1.Checked = True Then
            Text12.Enabled = True
            Text15.Enabled = True
            Check15.Enabled = True
            Text10.Enabled = True
            Text11.Enabled = True
            TextBox1.Enabled = True
        Else
            Text12.Enabled = False
            Text15.Enabled = False
            Check15.Enabled = False
            Text10.Enabled = False
            Text11.Enabled = False
            TextBox1.Enabled = False
        End If

    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Needs the controls created by InitializeComponent.
        FarbenFestlegen()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

End Class
