Imports FIMAN
Namespace Global.FENROLOR
''' <summary>
''' Settings panel for the securities module; fields are filled from globals on Load and written
''' back to globals and storage only on OK or Apply.
''' </summary>
Public Class Einstellungen_Aktienverwaltung

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' OK runs the same steps as Apply, so both save identically.
        Befehl1_Click(sender, e)
    End Sub
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
    End Sub
    Private Sub Befehl1_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Dim sqlDB As SQLDatenbank
        Dim dMaxDarstellung, dTage, dSatz As Double
        If Not Double.TryParse(Text22.Text, dMaxDarstellung) OrElse Not Double.TryParse(Text28.Text, dTage) OrElse Not Double.TryParse(Text1.Text, dSatz) Then Exit Sub
        ' Pfad auslesen
        '-------------------
        GStr_AktienDatenbank_Standard_Pfad = Text30.Text

        ' SqlDB Objekt übernehmen
        '----------------------------
        sqlDB = GSQLServer

        ' max Anzahl darstellen
        '------------------------
        GDou_max_Darstellung_Aktien = dMaxDarstellung

        'Spekulationsfrist
        '---------------------------
        GDou_Tage_Spekulationsfrist = dTage
        GDou_Spekulationsteuer_Satz = dSatz

        ' Kurslisten nicht löschen, Kursanzeigen beim Start oder bei der Chartansicht
        '----------------------------
        GBoo_KursListen_Nicht_Loeschen = CbKurslistenNichtLoeschen.Checked

        ' Kurse starten beim Start bei Ansicht der Grafik
        '-----------------------------
        FIMANAktienName.Kursverwaltung_Schnellanzeige_Chart = CbSchnellChart.Checked

        ' News starten beim Start bei Ansicht der Grafik
        '-----------------------------
        FIMANAktienName.Kursverwaltung_Schnellanzeige_News = CbSchnellNachrichten.Checked

        ' Datenbank überprüfen
        ' ------------------------------
        GBoo_AktienDatenbank_beiStart_geprueft_Datenfelder1 = CbDatenbankBeiStartNichtPruefen.Checked

        ' News Uhrzeit darstellen
        GBoo_AktienNews_UhrzeitDarstellen = chkUhrzeitNews.Checked



        GBoo_Intraday_alte_Kurse_loeschen = chkIntraday_alte_Kurse_loeschen.Checked


        ' max Anzahl darstellen
        '------------------------
        GInt_max_Anzahl_Schnellchart = cboZeitraumSchnellChart.SelectedIndex

        ' max Anzahl darstellen
        '------------------------
        GInt_max_Anzahl_AktienZeitRaum = cboZeitraumAktien.SelectedIndex

        ' Durchschnitt
        '---------------------
        GInt_Durchschnitts_Zeiträume_Auswahl = Combo2.SelectedIndex

        ' Menü eventuell aktualisieren
        '------------------------------------
        Menue_Update()

        ' The globals must be assigned before these save calls, which take the values from them.
        Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1, sqlDB)

        Parameter_Aktien_speichern(Hauptmenue_MDIForm.NotifyIcon1)
        '
        Parameter_AktienDB_Check_speichern()
        Parameter_Intraday_Kurse_speichern()

        Parameter_Speichern_Boerse(Hauptmenue_MDIForm.NotifyIcon1)

    End Sub

    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungControl(Me, FormArt.Einstellungsform)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Einstellungsform)
        FIMANFarben.ButtonAnpassung(Me.btnAbbrechen, FormArt.Einstellungsform, True)
        FIMANFarben.ButtonAnpassung(Me.btnOK, FormArt.Einstellungsform, True)
        FIMANFarben.ButtonAnpassung(Me.btnUebernehmen, FormArt.Einstellungsform, True)
        FIMANFarben.ButtonAnpassung(Me.BtnPfad, FormArt.Einstellungsform, True)


    End Sub

    Private Sub Einstellungen_Aktienverwaltung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Call Info_Zeile("DEBUG", "--- Einstellungen für Kursverwaltung wurde aufgerufen ---", "", False)

            ' Aktien Kommandos laden - immer neu holen !!!
            '------------------------------------
            Parameter_Aktien_laden(INI.INI_Mandanten_Namen(), Hauptmenue_MDIForm.NotifyIcon1)

            Parameter_Intraday_Kurse_laden()

            ' Aktien Datenbanken Speicherpfad
            '-----------------
            Text30.Text = GStr_AktienDatenbank_Standard_Pfad

            ' Spekulationsfrist
            '----------------------
            Text22.Text = Zahlformat(GDou_max_Darstellung_Aktien, ZAHLFORMAT_ART.Dezimal_0_Stellen, True, False, 0)
            Text28.Text = Zahlformat(GDou_Tage_Spekulationsfrist, ZAHLFORMAT_ART.Dezimal_0_Stellen, True, False, 0)
            Text1.Text = GDou_Spekulationsteuer_Satz.ToString()

            CbKurslistenNichtLoeschen.Checked = GBoo_KursListen_Nicht_Loeschen
            CbSchnellChart.Checked = FIMANAktienName.Kursverwaltung_Schnellanzeige_Chart
            CbSchnellNachrichten.Checked = FIMANAktienName.Kursverwaltung_Schnellanzeige_News
            CbDatenbankBeiStartNichtPruefen.Checked = GBoo_AktienDatenbank_beiStart_geprueft_Datenfelder1

            chkUhrzeitNews.Checked = GBoo_AktienNews_UhrzeitDarstellen
            chkIntraday_alte_Kurse_loeschen.Checked = GBoo_Intraday_alte_Kurse_loeschen

            ' Zeitraum soll Kursliste unter Kurswerte
            '------------------------------------------
            Grafik_Zeitraum_auflisten(cboZeitraumAktien, GInt_max_Anzahl_AktienZeitRaum)

            Grafik_Zeitraum_auflisten(cboZeitraumSchnellChart, GInt_max_Anzahl_Schnellchart)

            ' Durchschnitt
            '---------------------
            Combo2.Items.Clear()
            For i As Integer = 0 To 4
                Combo2.Items.Add(GFInt_Durchschnitts_Zeiträume(i))
            Next
            ' The stored choice must lie in 0 to 4. Otherwise an exception is raised and the Catch
            ' below reports it.
            Combo2.SelectedIndex = GInt_Durchschnitts_Zeiträume_Auswahl

        Catch ex As Exception

            ' Any failure ends the load early, so later fields stay unfilled.
            Fehler.Anzeige("ERROR", "Einstellungen_Aktienverwaltung_Load", ex, ex.Message, True, True, False)

        End Try

    End Sub


    Public Sub Offline_Hilfe_anzeigen()

        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Aktien")


    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnPfad.Click


        Einstellungen_Pfadauswahl.ShowDialog()

        ' The path is only shown here and is kept once Apply or OK is pressed.
        Text30.Text = Einstellungen_Pfadauswahl.Pfadname
    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    Private Sub chkIntraday_alte_Kurse_loeschen_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub chkUhrzeitNews_CheckedChanged(sender As Object, e As EventArgs)

    End Sub
End Class
End Namespace
