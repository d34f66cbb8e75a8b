''' <summary>
''' Tips page in an embedded browser, shown as a tab of the main window, with a list of the last ten
''' pages.
''' </summary>
Public Class BWL_Tipps_News_Fom
    Private tp As New TabPage(My.Resources.SpracheRessource.strTippsUndNews) ' Tab
    Private pForm As Hauptmenue_MDIForm
    Private _hist As New Queue

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

#Region "Suchfeld"
    Public Sub CreateSuchenTextBox()
        Dim ButtonCount = 5376
        ButtonCount = ButtonCount + 1
    End Sub

#End Region

#Region "Zurück Button"
    Public Sub CreateTravelButton()
        ' Stays disabled until the browser reports history through CanGoBackChanged. Its context menu
        ' lists the last pages, which brwWebBrowser_Navigated fills.
        LblPfeilZurueck.Enabled = False
        LblPfeilZurueck.ContextMenuStrip = ContextMenuStrip1
    End Sub
#End Region

    ''' <summary>
    ''' Runs every time the form gets focus, so the main window's mode and tab title are set again
    ''' on each switch back.
    ''' </summary>
    Private Sub BWL_Tipps_News_Fom_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim FAnsicht As New FIMANAnsicht()
        FAnsicht.Titel = "Tipps und Tricks"
        FAnsicht.TabStart = True
        FAnsicht.GroupModul = True
        FAnsicht.Assistent = True
        FAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden

        With Hauptmenue_MDIForm
            .SetMode(FAnsicht)
            'Titel der Registerkarte festlegen.
            .HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strTippsUndNews, Modul.TippsUndNews, True, pForm, tp)
        End With
    End Sub

    Private Sub BWL_Tipps_News_Fom_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Uses the pForm and tp set up in Load to remove this form's tab.
        TabSteuerungRemove(pForm, tp)
    End Sub
    Public Sub FarbenFestlegen()
        DoubleBuffered = True       ' 30.08.2012
        HintergrundAnpassungForm(Me, FormArt.BWL)
        ButtonAnpassung(Me.SuchenRefresh, FormArt.BWL, True)
        ButtonAnpassung(Me.SuchenStop, FormArt.BWL, True)
    End Sub

    Private Sub BWL_Tipps_News_Fom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' pForm is only set here; Activated and FormClosing rely on it.
        pForm = TabSteuerung(pForm, Me, tp)


        Info_Zeile("DEBUG", "--- Tipps&Tricks wurde aufgerufen ---", "", False)
        ' The path is joined without a separator, so Boot_EigeneDateien must end with one.
        brwWebBrowser.Navigate(GMandant.Boot_EigeneDateien & "IInfos.htm")
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Tipps_und_tricks")  '11.02.2011
        CreateSuchenTextBox()
        CreateTravelButton()
    End Sub

    Public Sub Hilfe_Assistent(ByVal LBoo_Assistent_unterdruecken As Boolean)
        Dim LFom_Assistent As New AssistentAllgemein   ' Assistent

        Dim LStr_Modulname As String = "Tipps"

        LFom_Assistent.ModulName = "Assistent für '" & LStr_Modulname & "'"
        LFom_Assistent.ModulVerwendung = "'" & LStr_Modulname & "' verwenden"

        'Assistenten das Modul Bezeichnung zuordnen
        LFom_Assistent.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & LStr_Modulname & "'"
        LFom_Assistent.Info = "Sie finden hier eine kleine Tipp-Sammlung rund um das Finanzthema."  ' 11.02.2011
        LFom_Assistent.OfflineHilfe = "OFFLINE_HILFE_BWL"
        LFom_Assistent.Show()
        'BringToFront
        Vordergrund(LFom_Assistent, VordergrundArt.BringToFront)
    End Sub

    Public Sub Modul_beenden()
        Close()
    End Sub

    Private Sub browserBackButton_Click(sender As Object, e As EventArgs)
        brwWebBrowser.GoBack()
    End Sub

    Private Sub browserForwardButton_Click(sender As Object, e As EventArgs)
        brwWebBrowser.GoForward()
    End Sub

    Private Sub browserStopButton_Click(sender As Object, e As EventArgs)
        brwWebBrowser.Stop()
    End Sub

    Private Sub browserRefreshButton_Click(sender As Object, e As EventArgs)
        ' Blank or whitespace-only text does not navigate.
        If Helper.Trim(SuchenTextBox.Text).Length <> 0 Then
            brwWebBrowser.Navigate(SuchenTextBox.Text, False)
        End If
    End Sub

    Private Sub SuchenStop_Click(sender As Object, e As EventArgs) Handles SuchenStop.Click
        browserStopButton_Click(sender, e)
    End Sub

    Private Sub SuchenRefresh_Click(sender As Object, e As EventArgs) Handles SuchenRefresh.Click
        browserRefreshButton_Click(sender, e)
    End Sub

    Private Sub brwWebBrowser_CanGoBackChanged(sender As Object, e As EventArgs) Handles brwWebBrowser.CanGoBackChanged
        LblPfeilZurueck.Enabled = brwWebBrowser.CanGoBack
    End Sub

    Private Sub brwWebBrowser_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs) Handles brwWebBrowser.Navigated
        SuchenTextBox.Text = e.Url.ToString

        ' Drops the oldest entry first, so the list holds at most ten; for example, the eleventh
        ' page pushes out the first.
        If _hist.Count > 9 Then
            _hist.Dequeue()
        End If

        _hist.Enqueue(New String() {brwWebBrowser.DocumentTitle, e.Url.ToString})
        ' The menu is rebuilt from the whole list, oldest page on top.
        ContextMenuStrip1.Items.Clear()

        For Each o As Object In _hist
            ' Only this method fills _hist, so every entry is a title and address pair.
            Dim t As String() = TryCast(o, String())

            Dim s As New ToolStripMenuItem(t(0))
            ' The address is kept in Tag for MenuItem_Click.
            s.Tag = t(1)
            AddHandler s.Click, AddressOf MenuItem_Click
            ContextMenuStrip1.Items.Add(s)
        Next
    End Sub

    Private Sub MenuItem_Click(sender As Object, e As EventArgs)
        Dim m As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If m IsNot Nothing Then
            brwWebBrowser.Navigate(m.Tag.ToString())
        End If
    End Sub

    Private Sub SuchenTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SuchenTextBox.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub LblPfeilZurueck_Click(sender As Object, e As EventArgs) Handles LblPfeilZurueck.Click
        browserBackButton_Click(sender, e)
    End Sub
End Class
