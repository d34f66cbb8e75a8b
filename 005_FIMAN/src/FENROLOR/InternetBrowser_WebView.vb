Imports FIMAN
Namespace Global.FENROLOR
''' <summary>
''' Browser module shown as a tab of the main MDI form, with favourites from
''' GT_Internet_Offline_Seiten and an optional timed reload.
''' </summary>
Public Class InternetBrowser_WebView
    ''' <summary>
    ''' One tab page per form instance; Load registers it and FormClosing removes it again.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strInternetWebView)
    Dim pForm As Hauptmenue_MDIForm

    Private MInt_aendern As Integer
    Private MInt_Update_Zaehler As Integer
    Private _hist As New Queue

    Private Sub BtnGo_Click(sender As Object, e As EventArgs) Handles BtnGo.Click
        GoLink(TxtLink.Text, WvBrowser)
    End Sub

    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    Public Sub Hilfe_Assistent()
        Dim pFormular As AssistentAllgemein
        pFormular = New AssistentAllgemein
        Dim LStr_Name As String
        LStr_Name = "Internet"
        pFormular.ModulName = "Assistent für '" & LStr_Name & "'"
        pFormular.ModulVerwendung = "'" & LStr_Name & "' verwenden"
        pFormular.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & LStr_Name & "'"
        pFormular.Info = "Im integrierten Browser werden Verlinkungen aus den div. Datenbanken dargestellt. In der Kursverwaltung und bei den Nachrichten gibt es div. Links. Diese werden hier dargestellt. Alternative Browser könnten ggf. weitere Funktionen enthalten."
        pFormular.OfflineHilfe = "OFFLINE_HILFE_Internet"
        pFormular.Show()
        Vordergrund(pFormular, VordergrundArt.BringToFront)
    End Sub

    Public Sub Internet_Offline_Seiten_auflisten()

        Try
            LbFavoriten.Items.Clear()
            ' The upper bound is inclusive, so GInt_Internet_Seiten_Anzahl + 1 entries are
            ' checked.
            For LInt_Zaehler As Integer = 0 To GInt_Internet_Seiten_Anzahl
                ' In Visual Basic a string compared with Nothing is compared as empty, so entries
                ' with a Nothing or an empty name are both skipped.
                If GT_Internet_Offline_Seiten(LInt_Zaehler).NAME <> Nothing Then
                    LbFavoriten.Items.Add(GT_Internet_Offline_Seiten(LInt_Zaehler).NAME)
                End If
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_WebView_Internet_Offline_Seiten_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub InternetBrowser_WebView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' TabSteuerung returns the parent form; pForm is set here and later passed on by
            ' Activated and FormClosing.
            pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
            Info_Zeile("DEBUG", "--- Der Browser wurde aufgerufen ---", "", False)
            FIMANFarben.Schriftanpassung(LbFavoriten, FormName.Keine)

            'Einstellungen für WebBrowser
            setupBrowser1()

            'Alle Internet-Seiten lesen
            Internet_Offline_Seiten_laden()
            ' The page table has to be filled by the call above before it can be listed.
            Internet_Offline_Seiten_auflisten()

            'Update-Zeiten sind variabel und können über Parameter festgelegt werden.
            TimerUpdate_Darstellung.Enabled = FIMANParameter.GBoo_Update_Internet

            CreateSuchenTextBox()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_WebView_Load", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub CreateSuchenTextBox()
        Dim x As Integer = 5376
        Dim y As Integer = x + 1
    End Sub

    Private Sub setupBrowser1()
    End Sub

    ''' <summary>
    ''' Each tick is one minute (Interval 60000), and MInt_Update_Zaehler counts these minutes.
    ''' </summary>
    Private Sub TimerUpdate_Darstellung_Tick(sender As Object, e As EventArgs) Handles TimerUpdate_Darstellung.Tick
        Try
            ' The parameter is checked on every tick as well as when Load enables the timer.
            If FIMANParameter.GBoo_Update_Internet = True Then
                MInt_Update_Zaehler = MInt_Update_Zaehler + 1
                If MInt_Update_Zaehler >= FIMANParameter.GInt_Update_Zeit Then
                    Info_Zeile("INFO", "Die Internet-Seite wird aktualisiert.", "", False)
                    GoLink(TxtLink.Text, WvBrowser)
                    ' Resetting to 0 keeps every reload at the same interval:
                    ' with GInt_Update_Zeit = 5 the page reloads every 5 minutes.
                    MInt_Update_Zaehler = 0
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_WebView_TimerUpdate_Darstellung_Tick", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)
        FIMANFarben.ListBoxAnpassung(LbFavoriten, True, FormArt.Standard, BorderStyle.None, FormName.Keine)
        FIMANFarben.ButtonAnpassung(BtnGo, FormArt.Standard, True)
        FIMANFarben.ButtonAnpassung(BtnStop, FormArt.Standard, True)
    End Sub

    Private Sub LbFavoriten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbFavoriten.SelectedIndexChanged
        Try
            MInt_aendern = LbFavoriten.SelectedIndex
            If MInt_aendern < 0 Then Exit Sub
            ' SelectedIndex is mapped to the matching index in GT_Internet_Offline_Seiten.
            MInt_aendern = Seitenindex(MInt_aendern)
            TxtLink.Text = GT_Internet_Offline_Seiten(MInt_aendern).URL
            GoLink(TxtLink.Text, WvBrowser)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_WebView:LbFavoriten_SelectedIndexChanged", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Function Seitenindex(LInt_Listenindex As Integer) As Integer
        Dim LInt_Treffer As Integer = -1
        For LInt_Zaehler As Integer = 0 To GInt_Internet_Seiten_Anzahl
            If GT_Internet_Offline_Seiten(LInt_Zaehler).NAME <> Nothing Then
                LInt_Treffer += 1
                If LInt_Treffer = LInt_Listenindex Then Return LInt_Zaehler
            End If
        Next
        Return LInt_Listenindex
    End Function

    Private Sub InternetBrowser_WebView_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        InternetBrowser_SetMode()
        ' Runs on every activation, so the ribbon and title are switched to this module whenever
        ' the form is activated.
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strInternetWebView, Modul.Internet, True, pForm, tp)
    End Sub

    Public Sub InternetBrowser_SetMode()
        Dim wF As FIMANAnsicht = New FIMANAnsicht
        wF.Titel = My.Resources.SpracheRessource.strInternetWebView
        wF.TabStart = True
        wF.GroupModul = True
        wF.GroupAktionen = True
        wF.GroupAktion1 = True
        wF.TextAktion1 = "Favoriten verwalten"
        wF.Assistent = True
        wF.TextExit = My.Resources.SpracheRessource.strModulBeenden
        Hauptmenue_MDIForm.SetMode(wF)
    End Sub

    Private Sub GradientNavigationButton2_Click(sender As Object, e As EventArgs) Handles GradientNavigationButton2.Click
        Favoriten_aufrufen()
    End Sub

    Public Sub Favoriten_aufrufen()
        InternetFavoriten_Form.ShowDialog()
        ' ShowDialog blocks until the favourites dialog closes, so the list is rebuilt only
        ' afterwards and shows any changes.
        Internet_Offline_Seiten_auflisten()
    End Sub

    Private Sub InternetBrowser_WebView_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Private Sub LblPfeilZurueck_Click(sender As Object, e As EventArgs) Handles LblPfeilZurueck.Click
        Try
            WvBrowser.GoBack()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_WebView:LblPfeilZurueck_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub
End Class
End Namespace
