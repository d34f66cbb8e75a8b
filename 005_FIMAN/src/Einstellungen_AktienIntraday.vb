Public Class Einstellungen_AktienIntraday
    ''' <summary>
    ''' Apply and OK both run this; all globals are set before either save routine is called.
    ''' </summary>
    Private Sub Befehl1_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Internet_Import_fnet_Hinweis()
        ' Values are read from Text, not from the selected item, so a number typed by the user is
        ' taken as well as a picked one.
        GInt_IntradayNews_Maximum_Anzeige = ConvertToInteger(Me.cboNachrichtenTage.Text)
        GInt_autom_Update_aufEinenBlick_Zeit = ConvertToInteger(Me.cboAktualisierungszeitraumMinuten.Text)
        GBoo_autom_Update_aufEinenBlick_allgemein = Me.chkDarstellungenAutomAktualisieren.Checked
        GBoo_autom_Update_aufEinenBlick_Depotverwaltung = Me.chkDepotverwaltungAktualisieren.Checked
        GBoo_autom_Update_aufEinenBlick_Nachrichten = Me.chkNachrichtenAktualisieren.Checked
        GBoo_autom_Update_aufEinenBlick_Chart = Me.chkChartsAktualisieren.Checked

        GBoo_autom_Update_KursFavoriten_allgemein = Me.CbDarstellungenAutomAktualisieren.Checked
        GBoo_autom_Update_KursFavoriten_Kurslisten = Me.CbKurslistenAutomAktualisieren.Checked
        GBoo_autom_Update_KursFavoriten_Nachrichten = Me.CbNachrichtenAutomAktualisieren.Checked
        GBoo_autom_Update_KursFavoriten_Charts = Me.CbChartAutomAktualisieren.Checked

        Parameter_Intraday_speichern()
        Parameter_AktienNews_speichern()

    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click

    End Sub

    Private Sub Command3_Click(sender As Object, e As EventArgs)
        Call Befehl1_Click(sender, e)

    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Call HintergrundAnpassungControl((Me), FormArt.Inputbox)
        Call SchriftanpassungenAlle(Me, FormArt.Inputbox)
        Call ButtonAnpassung(btnAbbrechen, FormArt.Inputbox, True)
        Call ButtonAnpassung(btnOK, FormArt.Inputbox, True)
        Call ButtonAnpassung(btnUebernehmen, FormArt.Inputbox, True)
    End Sub

    Sub TageAuflisten()

        cboNachrichtenTage.Items.Clear()
        Dim Zähler As Integer
        ' News can be shown for 1 to 10 days.
        For Zähler = 1 To 10
            Call cboNachrichtenTage.Items.Add(Zähler.ToString)

        Next
        cboAktualisierungszeitraumMinuten.Items.Clear()
        ' Refresh interval choices in minutes, from 1 to 400.
        Call cboAktualisierungszeitraumMinuten.Items.Add("1")
        Call cboAktualisierungszeitraumMinuten.Items.Add("5")
        Call cboAktualisierungszeitraumMinuten.Items.Add("10")
        Call cboAktualisierungszeitraumMinuten.Items.Add("15")
        Call cboAktualisierungszeitraumMinuten.Items.Add("20")
        Call cboAktualisierungszeitraumMinuten.Items.Add("30")
        Call cboAktualisierungszeitraumMinuten.Items.Add("45")
        Call cboAktualisierungszeitraumMinuten.Items.Add("60")
        Call cboAktualisierungszeitraumMinuten.Items.Add("90")
        Call cboAktualisierungszeitraumMinuten.Items.Add("120")
        Call cboAktualisierungszeitraumMinuten.Items.Add("240")
        Call cboAktualisierungszeitraumMinuten.Items.Add("300")
        Call cboAktualisierungszeitraumMinuten.Items.Add("400")


    End Sub

    ''' <summary>
    ''' If loading throws, the error is shown and any controls not yet set keep their designer
    ''' defaults.
    ''' </summary>
    Private Sub Einstellungen_AktienIntraday_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Info_Zeile("INFO", "Einstellungen wurden aufgerufen", "", False)


            Parameter_Intraday_laden()
            Parameter_IntradayNews_laden()
            ' The lists are filled before the loaded values are written in, because TageAuflisten
            ' clears both lists every time it runs.
            TageAuflisten()
            ' Str puts a space before non-negative numbers, so 5 becomes " 5". Setting Text rather
            ' than SelectedIndex still shows a stored value that is not in the list.
            Me.cboNachrichtenTage.Text = Str(GInt_IntradayNews_Maximum_Anzeige)
            Me.cboAktualisierungszeitraumMinuten.Text = Str(GInt_autom_Update_aufEinenBlick_Zeit)
            Me.chkDarstellungenAutomAktualisieren.Checked = GBoo_autom_Update_aufEinenBlick_allgemein
            Me.chkDepotverwaltungAktualisieren.Checked = GBoo_autom_Update_aufEinenBlick_Depotverwaltung
            Me.chkNachrichtenAktualisieren.Checked = GBoo_autom_Update_aufEinenBlick_Nachrichten
            Me.chkChartsAktualisieren.Checked = GBoo_autom_Update_aufEinenBlick_Chart


            Me.CbDarstellungenAutomAktualisieren.Checked = GBoo_autom_Update_KursFavoriten_allgemein
            Me.CbKurslistenAutomAktualisieren.Checked = GBoo_autom_Update_KursFavoriten_Kurslisten
            Me.CbNachrichtenAutomAktualisieren.Checked = GBoo_autom_Update_KursFavoriten_Nachrichten
            Me.CbChartAutomAktualisieren.Checked = GBoo_autom_Update_KursFavoriten_Charts

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_AktienIntraday_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Kursfavoriten")
    End Sub

    Private Sub Check1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Styling must follow InitializeComponent, since it changes the buttons and controls
        ' created there.
        Call FarbenFestlegen()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Call Befehl1_Click(sender, e)
    End Sub
End Class
