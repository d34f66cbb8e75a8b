''' <summary>
''' Browser module window; it registers its tab page with the main menu on load and removes it again
''' on closing.
''' </summary>
Public Class InternetBrowser

    ' Das Tabpage initalisieren
    Dim tp As New TabPage(My.Resources.SpracheRessource.strInternet)
    ' Die Masterpage erstellen
    Dim pForm As Hauptmenue_MDIForm

    ' Update-Zeit
    Dim MInt_aendern As Integer
    Dim MInt_Update_Zaehler As Integer

    Public Sub CreateSuchenTextBox()
        Dim STextBoxID As Integer = 5376
        Dim SearchTextBoxID As Integer = STextBoxID + 1

    End Sub

    Public Sub CreateTravelButton()
        ' The back arrow stays disabled until CanGoBackChanged reports a history entry.
        LblPfeilZurueck.Enabled = False
    End Sub

    Private Sub InternetBrowser_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        ' Wird das Form aktiviert, muss es seine Menüzuordnung reaktivieren.
        InternetBrowser_SetMode()
        ' Runs on every activation, so switching back to this window restores its own menu and tab
        ' assignment.
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strInternet, Modul.INTERNETAPP, True, pForm, tp)

    End Sub

#Region "Menüsteuerung"

    Public Sub InternetBrowser_SetMode()

        Dim pAnsicht As New FIMANAnsicht

        pAnsicht.Titel = My.Resources.SpracheRessource.strInternet ' Überschrift des Modules
        pAnsicht.TabStart = True                                            ' Ist die Modulgruppe die erste auf dem Tabpanel
        pAnsicht.GroupModul = True                                          ' Existiert eine eigene Modulgruppe?
        pAnsicht.Assistent = True                                           ' Existiert eine Hilfs- bzw. Assistentenmenü?
        pAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden                  ' Text für den Beenden-Button links unten

        Hauptmenue_MDIForm.SetMode(pAnsicht)

    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

#End Region

    Private Sub InternetBrowser_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Uses the same pForm and tp pair that TabSteuerung was given on load.
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Public Sub FarbenFestlegen()
        DoubleBuffered = True ' damit flackert das Form beim Resizen nicht

        FIMANFarben.HintergrundAnpassungForm(Me)
        FIMANFarben.ListBoxAnpassung(LbFavoriten, True)
        FIMANFarben.ButtonAnpassung(BtnGo)
        FIMANFarben.ButtonAnpassung(BtnStop)
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem Aufruf InitializeComponent() hinzu.
        FarbenFestlegen()

    End Sub

#Region "Ladevorgang des Formulares"

    Private Sub InternetBrowser_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Form dem Steuerungsmodul übergeben
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        HelperModul.Info_Zeile("DEBUG", "--- Der Browser wurde aufgerufen ---", "", False)

        ' Schrift festlegen
        FIMANFarben.Schriftanpassung(LbFavoriten)

        setupBrowser1() ' Browser initialisieren
        Internet_Modul.Internet_Offline_Seiten_laden()
        Internet_Offline_Seiten_auflisten()

        ' The Tick handler checks the same setting again, so clearing it later stops refreshes
        ' while the timer keeps running.
        TimerUpdate_Darstellung.Enabled = FIMANParameter.GBoo_Update_Internet

        CreateSuchenTextBox()
        CreateTravelButton()

    End Sub

#End Region

#Region "Assistenten & Hilfe"
    Public Sub Hilfe_Assistent()
        Dim pForm As New AssistentAllgemein

        Dim pModulName As String = "Internet"
        pForm.ModulName = "Assistent für '" & pModulName & "'"
        pForm.ModulVerwendung = "'" & pModulName & "' verwenden"
        pForm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & pModulName & "'"

        pForm.Info = "Im integrierten Browser werden Verlinkungen aus den div. Datenbanken dargestellt. " & _
                     "In der Kursverwaltung und bei den Nachrichten gibt es div. Links. Diese werden hier " & _
                     "dargestellt. Alternative Browser könnten ggf. weitere Funktionen enthalten."

        pForm.OfflineHilfe = "OFFLINE_HILFE_Internet"
        pForm.Show()
        HelperModul.Vordergrund(pForm, HelperModul.VordergrundArt.BringToFront)
    End Sub

#End Region

#Region "Browser"

    Private Sub browserBackButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        webBrowser1.GoBack()
    End Sub

    Private Sub browserForwardButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        webBrowser1.GoForward()
    End Sub

    Private Sub browserStopButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        webBrowser1.[Stop]()
    End Sub

    Private Sub GoLink()
        Dim LStr_Link As String = TxtLink.Text
        GoLink(LStr_Link)
    End Sub

    Public Sub GoLink(LStr_Link As String)
        ' An address that is empty after Helper.Trim is ignored, and no navigation starts.
        If Helper.Trim(LStr_Link).Length = 0 Then
            Exit Sub
        End If
        ' Unlike Navigate(), this adds no scheme and opens in this control, not a new window.
        webBrowser1.Navigate(LStr_Link, False)

    End Sub

    Public Sub browserGoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Navigate()
    End Sub

    Public Sub BrowserNavigation()
        Navigate()
    End Sub

    Private Sub Navigate()
        If Not browserUrl.StartsWith("http://") AndAlso Not browserUrl.StartsWith("https://") Then
            browserUrl = "http://" + browserUrl
        End If

        Try
            ' New Uri throws on a malformed address; the Catch turns any failure into a message
            ' box.
            webBrowser1.Navigate(New Uri(browserUrl))
        Catch
            Windows.Forms.MessageBox.Show("Invalid Url.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reading trims the box text, while writing stores the value unchanged.
    ''' </summary>
    Private Property browserUrl() As [String]
        Get
            Return Helper.Trim(TxtLink.Text)
        End Get
        Set(ByVal value As [String])
            TxtLink.Text = value
        End Set
    End Property

    Private Sub setupBrowser1()

        webBrowser1.AllowNavigation = True
        webBrowser1.IsWebBrowserContextMenuEnabled = True
        webBrowser1.WebBrowserShortcutsEnabled = True

    End Sub
#End Region

    Public Sub Internet_Offline_Seiten_auflisten()
        Dim i As Integer

        ' Internet Seiten auflisten
        LbFavoriten.Items.Clear()

        ' The bound is inclusive, so the array needs GInt_Internet_Seiten_Anzahl + 1 elements. In
        ' VB an empty name equals Nothing, so empty names are skipped too.
        For i = 0 To Internet_Modul.GInt_Internet_Seiten_Anzahl
            If Internet_Modul.GT_Internet_Offline_Seiten(i).NAME <> Nothing Then
                LbFavoriten.Items.Add(Internet_Modul.GT_Internet_Offline_Seiten(i).NAME)
            End If
        Next
    End Sub

    Private Sub List1_Click(sender As Object, e As System.EventArgs) Handles LbFavoriten.Click
        ' Internet-Seite anzeigen
        MInt_aendern = LbFavoriten.SelectedIndex
        If MInt_aendern < 0 Then Exit Sub
        ' The list position is used directly as the array index, so this relies on named entries
        ' filling the array from index 0 without gaps.
        TxtLink.Text = Internet_Modul.GT_Internet_Offline_Seiten(MInt_aendern).URL
        browserGoButton_Click(sender, e)
    End Sub

    Private Sub GradientNavigationButton2_Click(sender As System.Object, e As System.EventArgs) Handles GradientNavigationButton2.Click
        ' Internet-Seiten konfigurieren
        InternetFavoriten_Form.ShowDialog()

        Internet_Offline_Seiten_auflisten()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Internet")
    End Sub

    Private Sub TimerUpdate_Darstellung_Tick(sender As Object, e As EventArgs) Handles TimerUpdate_Darstellung.Tick

        If FIMANParameter.GBoo_Update_Internet = True Then
            MInt_Update_Zaehler = MInt_Update_Zaehler + 1
            ' With the 60000 ms interval one tick is one minute. After the reset to 0, later
            ' refreshes also take GInt_Update_Zeit ticks; for example, with 5 the first comes after
            ' 5 minutes and later ones every 5.
            If MInt_Update_Zaehler >= FIMANParameter.GInt_Update_Zeit Then
                HelperModul.Info_Zeile("INFO", "Die Internet-Seite wird aktualisiert.", "", False)
                ' TxtLink holds the last loaded address from Navigated, so this reloads the
                ' current page.
                Navigate()
                MInt_Update_Zaehler = 0
            End If
        End If
    End Sub

    Private Sub SuchenStop_Click(sender As System.Object, e As System.EventArgs) Handles BtnStop.Click
        browserStopButton_Click(sender, e)
    End Sub

    Private Sub SuchenRefresh_Click(sender As Object, e As System.EventArgs) Handles BtnGo.Click
        GoLink()
    End Sub

    Private Sub webBrowser1_CanGoBackChanged(sender As Object, e As EventArgs) Handles webBrowser1.CanGoBackChanged
        LblPfeilZurueck.Enabled = webBrowser1.CanGoBack
    End Sub

    Private _hist As New Queue

    Private Sub webBrowser1_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs) Handles webBrowser1.Navigated

        ' Update the context menu to show the latest links
        ' Update Linkfeld
        TxtLink.Text = e.Url.ToString

        ' Drops the oldest entry before adding, which keeps at most ten {title, url} pairs.
        If _hist.Count > 9 Then _hist.Dequeue()
        _hist.Enqueue(New String() {webBrowser1.DocumentTitle, e.Url.ToString})
        ' The menu is rebuilt from the queue, oldest entry first.
        ContextMenuStrip1.Items.Clear()

        For Each s As Object In _hist

            Dim a As String() = TryCast(s, String())
            Dim mi As New ToolStripMenuItem(a(0))
            mi.Tag = a(1)
            AddHandler mi.Click, AddressOf MenuItem_Click
            ContextMenuStrip1.Items.Add(mi)

        Next


    End Sub

    Private Sub MenuItem_Click(sender As Object, e As EventArgs)
        Dim mi As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If mi IsNot Nothing Then
            ' Tag holds the URL string stored in Navigated.
            webBrowser1.Navigate(mi.Tag.ToString())
        End If
    End Sub

    Private Sub List1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LbFavoriten.SelectedIndexChanged

    End Sub

    Private Sub LblPfeilZurueck_Click(sender As Object, e As EventArgs) Handles LblPfeilZurueck.Click
        browserBackButton_Click(sender, e)
    End Sub
End Class
