Public Class WeltKarteForm

    ''' <summary>
    ''' The same TabPage instance must be used for registration in Load and for removal in
    ''' FormClosing.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strBoersenGlobus)
    Dim pForm As Hauptmenue_MDIForm
    Private Sub WeltKarteForm_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Dim Ansicht As New FIMANAnsicht
        Ansicht.Titel = My.Resources.SpracheRessource.strBoersenGlobus
        Ansicht.TabStart = True
        Ansicht.GroupModul = True
        Ansicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        Hauptmenue_MDIForm.SetMode(Ansicht)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strBoersenGlobus, Modul.Boersen_Globus, True, pForm, tp)
        lblNewYork.BackColor = Color.Transparent
        lblBrasilien.BackColor = Color.Transparent
        lblEuropa.BackColor = Color.Transparent
        lblMoskau.BackColor = Color.Transparent
        lblSuedafrika.BackColor = Color.Transparent
        lblSingapur.BackColor = Color.Transparent
        lblTokio.BackColor = Color.Transparent
        lblLondon.BackColor = Color.Transparent
    End Sub

    Public Sub Modul_beenden()
        ' Closing raises FormClosing, which removes this module's tab.
        Me.Close()
    End Sub

    Private Sub WeltKarteForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Listen wieder entfernen.
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
        ' Fills the labels right away, because the timer's first tick comes only after its 1000 ms
        ' interval.
        Uhrzeiten_darstellen()
    End Sub
    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
    End Sub

    Private Sub WeltKarteForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Activated and FormClosing both use the pForm returned here.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        OKON()
        Info_Zeile("DEBUG", "--- Die Weltkarte wurde aufgerufen ---", "", False)
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_BoersenGlobus")
        OKOFF()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Uhrzeiten_darstellen()
    End Sub
    Public Sub Uhrzeiten_darstellen()
        Dim d As String = ""
        Try
            ' Offsets are fixed hours added to the local clock, which is taken as German time. At
            ' 15:30 local, New York shows 09:30 and Tokio shows 22:30, in 24-hour format.
            d = Format(DateAdd("h", -6, Now), "HH:mm")
            lblNewYork.Text = d
            d = Format(DateAdd("h", -5, Now), "HH:mm")
            lblBrasilien.Text = d
            d = Format(DateAdd("h", -1, Now), "HH:mm")
            lblLondon.Text = d
            d = Format(Now, "HH:mm")
            lblEuropa.Text = d
            d = Format(DateAdd("h", 2, Now), "HH:mm")
            lblMoskau.Text = d
            d = Format(DateAdd("h", 6, Now), "HH:mm")
            lblSingapur.Text = d
            d = Format(DateAdd("h", 1, Now), "HH:mm")
            lblSuedafrika.Text = d
            d = Format(DateAdd("h", 7, Now), "HH:mm")
            lblTokio.Text = d
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "WeltKarte_Ticker", ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_BoersenGlobus")
    End Sub

    Public Sub Hilfe_Assistent()
        'Construct a new instance of the Wizard form
        Dim loForm As New AssistentAllgemein()
        Dim strModul = "Weltkarte"
        loForm.ModulName = "Assistent für '" & strModul & "'"
        loForm.ModulVerwendung = "'" & strModul & "' verwenden"
        loForm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & strModul & "'"
        loForm.Info = "In der Weltkarte werden die Zeiten div. Börsenplätze im Vergleich zu Deutschland angezeigt."
        loForm.OfflineHilfe = "OFFLINE_HILFE_Weltkarte"
        loForm.Show()
        Vordergrund(loForm, HelperModul.VordergrundArt.BringToFront)
    End Sub

End Class
