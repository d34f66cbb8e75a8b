Public Class Mandanten_Profil

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdresseZurueck.Click

        ' Going back keeps the typed fields and the usage flag. Choosing again overwrites the
        ' flag.
        Me.Picture2.Visible = False
        Me.Picture1.Visible = True
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFertig.Click

        Übernehmen()
        ' Saving runs before closing, so the closing handlers only have to store the window
        ' position.
        Me.Close()

    End Sub
    Public Sub FarbenFestlegen()
        ' Doppelbuffering einstellen
        Me.DoubleBuffered = True
        'Farben Transparenz festlegen
        Me.Opacity = FIMANFarben.Opacity_auslesen()

        'Hintergrundfarbe der Form anpassen
        FIMANFarben.HintergrundAnpassungForm(Me, 0)

        'Schriftanpassungen durchführen (erstmal Anzeige 0)
        FIMANFarben.SchriftanpassungenAlle(Me, 0)

        'ButtonAnpassung
        FIMANFarben.ButtonAnpassung(Me.btnWeiter, 0, True)
        FIMANFarben.ButtonAnpassung(Me.btnFertig, 0, True)
        FIMANFarben.ButtonAnpassung(Me.btnAdresseZurueck, 0, True)

        Farben_Modul.ButtonAnpassung(Me.btnPrivatAnwender)
        Farben_Modul.ButtonAnpassung(Me.btnKleinunternehmen)


        'Radiosbuttons einfärben
        FIMANFarben.Schriftanpassung(Me.Option10, 0)
        FIMANFarben.Schriftanpassung(Me.Option11, 0)


    End Sub

    Private Sub Mandanten_Profil_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        HelperModul.Info_Zeile("INFO", "Mandanten-Profil festlegen", "", False)

        Try
            ' If loading the position fails, the error is shown but the form still opens and loads
            ' its data.
            FIMANKoordinaten.Fenster_Koordinaten_laden("Mandanten_Profil", Me, Me.Width, Me.Height)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Mandanten_Profil_Load", ex, ex.Message, True, True, False)
        End Try


        'Einstellungen einlesen
        FIMANStammdaten.Parameter_laden_Stamm(Hauptmenue_MDIForm.NotifyIcon1)

        FIMANParameter.Menue_Anzeige_Option_Parameter_laden(Hauptmenue_MDIForm.NotifyIcon1)

        'Stammdaten eintragen 
        Text1.Text = Trim(FIMANStammdaten.T_STAMMDATEN.name1)
        Text2.Text = Trim(FIMANStammdaten.T_STAMMDATEN.NAME2)
        Text3.Text = Trim(FIMANStammdaten.T_STAMMDATEN.STRAßE)
        Text4.Text = Trim(FIMANStammdaten.T_STAMMDATEN.POSTFACH)
        Text5.Text = Trim(FIMANStammdaten.T_STAMMDATEN.PLZ)
        Text6.Text = Trim(FIMANStammdaten.T_STAMMDATEN.Ort)
        Text32.Text = Trim(FIMANStammdaten.T_STAMMDATEN.GEGENSTAND)

        Dim blntest As Boolean = False
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_MandantenProfil")

    End Sub
    Public Sub Übernehmen()

        ' The fields are stored exactly as typed. Only the load path trims them.
        FIMANStammdaten.T_STAMMDATEN.name1 = Me.Text1.Text
        FIMANStammdaten.T_STAMMDATEN.NAME2 = Me.Text2.Text
        FIMANStammdaten.T_STAMMDATEN.STRAßE = Me.Text3.Text
        FIMANStammdaten.T_STAMMDATEN.POSTFACH = Me.Text4.Text
        FIMANStammdaten.T_STAMMDATEN.PLZ = Me.Text5.Text
        FIMANStammdaten.T_STAMMDATEN.Ort = Me.Text6.Text
        FIMANStammdaten.T_STAMMDATEN.GEGENSTAND = Me.Text32.Text

        ' This saves the display options together with the 0/1 usage flag set in step one, then
        ' saves the master data.
        FIMANParameter.Menue_Anzeige_Option_Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1)

        'Stammdaten speichern
        FIMANStammdaten.Parameter_speichern_Stammdaten(Hauptmenue_MDIForm.NotifyIcon1)

    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeiter.Click

        Me.Picture1.Visible = False
        Me.Picture2.Visible = True
    End Sub

    Private Sub Option11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option11.CheckedChanged

        GInt_Menues_anzeigen_FIBU_Nutzung = 1
        Label10.Visible = False
        Text32.Visible = False

        Me.btnWeiter.Enabled = True
    End Sub

    Private Sub Option10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option10.CheckedChanged

        GInt_Menues_anzeigen_FIBU_Nutzung = 0
        Label10.Visible = True
        Text32.Visible = True

        Me.btnWeiter.Enabled = True
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_MandantenProfil")
    End Sub

    Public Sub New()
        ' Runs before InitializeComponent, so its language setting is in place when the resource
        ' texts are applied to the controls.
        FIMANSprache.SpracheUmschalten(GInt_Sprache, Hauptmenue_MDIForm.NotifyIcon1)
        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()

        ' Must follow InitializeComponent, because the colour setup works on controls that only
        ' exist after it.
        FarbenFestlegen()

    End Sub

    Private Sub CommandLink1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrivatAnwender.Click
        ' 0 shows the business-purpose field. This matches Option10_CheckedChanged.
        GInt_Menues_anzeigen_FIBU_Nutzung = 0
        Label10.Visible = True
        Text32.Visible = True
        Me.Picture1.Visible = False
        Me.Picture2.Visible = True
    End Sub

    Private Sub CommandLink2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKleinunternehmen.Click
        ' 1 hides the business-purpose field and its label. The radio-button handlers use the same
        ' 1/0 pairing, so change both places together.
        GInt_Menues_anzeigen_FIBU_Nutzung = 1
        Label10.Visible = False
        Text32.Visible = False
        Me.Picture1.Visible = False
        Me.Picture2.Visible = True
    End Sub

    Private Sub Mandanten_Profil_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FIMANKoordinaten.Fenster_Koordinaten_speichern("Mandanten_Profil", Me)


    End Sub

    Private Sub Mandanten_Profil_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The position is saved here and again in FormClosed.
        FIMANKoordinaten.Fenster_Koordinaten_speichern("Mandanten_Profil", Me)


    End Sub
End Class
