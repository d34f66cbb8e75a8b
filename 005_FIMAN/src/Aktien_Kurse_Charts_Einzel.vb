Imports System.Windows.Forms.DataVisualization.Charting
Public Class Aktien_Kurse_Charts_Einzel
    Private MBoo_Berechnung_laeuft As Boolean

    Public Enum ChartLinieArt
        Linie = 0
        ThreeLineBreak = 1
        ChandleStick = 2
        ErrorBar = 3
        Stock = 4
    End Enum
    Public Property Aktie As FIMANAktienName
        Get
            Return MAktie
        End Get
        Set(ByVal value As FIMANAktienName)
            MAktie = value
        End Set
    End Property

    Private MEnu_Chart_Typ As ChartLinieArt
    Private MAktie As FIMANAktienName

    Public Sub MittelwerteAuflisten()
        Try
            CbMittelwert.Items.Clear()
            CbMittelwert.Items.Add("0")
            CbMittelwert.Items.Add("10")
            CbMittelwert.Items.Add("30")
            CbMittelwert.Items.Add("50")
            CbMittelwert.Items.Add("100")
            CbMittelwert.Items.Add("200")
            ' Selects "30" by default. The entry "0" switches the average off, since it is only
            ' computed for values above 0.
            CbMittelwert.SelectedIndex = 2
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienKurseChartsEinzel2:MittelwerteAuflisten", ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub ZeitraumAuflisten()
        Try
            Help.Grafik_Zeitraum_auflisten(CbZeitraum, FIMANParameter.GInt_max_Anzahl_AktienZeitRaum)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienKurseChartsEinzel2:ZeitraumAuflisten", ex.Message, True, True, False)
        End Try
    End Sub
    Private Sub Aktien_Kurse_Charts_Einzel2_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Call FIMANKoordinaten.Fenster_Koordinaten_laden("AktienKurse_Charts_Einzel2", Me, 1530, 870)
            Text = HelperModul.Jahresanzeige(My.Resources.SpracheRessource.strChart)
            ' Must run before berechnen, because the price query reads CbWaehrung.Text.
            Call Aktien_Modul.WaehrungenAuflisten(CbWaehrung, MAktie)
            Call berechnen(ChartLinieArt.Linie)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Aktien_Kurse_Charts_Einzel2_Load", ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Needs the controls from InitializeComponent, which is why the constructor calls it
    ''' afterwards.
    ''' </summary>
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Opacity = FIMANFarben.Opacity_auslesen()
        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.MDI_Form)
        Call FIMANFarben.SchriftanpassungenTextBoxen(Me, FormArt.MDI_Form)
        Call FIMANFarben.SchriftanpassungenComboBoxen(Me, FormArt.MDI_Form)
        Call FIMANFarben.SchriftanpassungenLabel(Me, FormArt.MDI_Form)
        Call FIMANFarben.ChartsAnpassung(Chart1, FormArt.MDI_Form, False)
        Call FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub

    ''' <summary>
    ''' Reads MAktie, so Aktie must be assigned before the form is loaded. Re-lists period and
    ''' average, which resets the average to 30.
    ''' </summary>
    Public Sub berechnen(ByVal LEnu_Chart_Typ As ChartLinieArt)
        Try
            Call HelperModul.Info_Zeile("DEBUG", "--- Profi-Chart wurde aufgerufen ---", "", False)
            AktieName.Text = MAktie.AKTIE
            AktieNummer.Text = MAktie.NR.ToString
            '+++ Zeitraum laden +++
            Call ZeitraumAuflisten()
            Call MittelwerteAuflisten()
            Call Chart_Wahl(LEnu_Chart_Typ)
            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Kursverwaltung")
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienKurseChartsEinzel2:berechnen", ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Liste_füllen_AKTIENKURSE(ByVal AktienNamen As FIMANAktienName, ByVal LEnu_Chart_Typ As ChartLinieArt)
        ' Set before loading, so Modul_beenden refuses to close while the chart is being built.
        MBoo_Berechnung_laeuft = True
        Call HelperModul.Info_Zeile("Info", "Chart wird berechnet", "", False)
        Try
            Dim LInt_Zaehler As Integer
            Dim LDbl_von, LDbl_bis As Double
            '**** Holen der Informationen über die gewählten Aktien ***
            Dim LInt_Mittelwert As Integer = HelperModul.ConvertToInteger(CbMittelwert.Text)
            ' AktieName is filled from MAktie in berechnen. If it is empty, nothing is loaded.
            If Trim(AktieName.Text) <> "" Then
                HelperModul.OKON()
                HelperModul.Info_Zeile("Info", "Die Kurse werden geladen", "", False)
                LDbl_von = dtpZeitraumVon.Value.ToOADate
                LDbl_bis = dtpZeitraumBis.Value.ToOADate
                ' The end date must be strictly later than the start date. Equal dates also get
                ' this message.
                If LDbl_bis > LDbl_von Then
                    '*** Aktienkurse holen ***'
                    Dim LLst_AktienkurseNEU As List(Of FIMANAktienKurs) = FIMANAktienKurs.ReadListe(FIMANDatenbank.GSQLServer, CbWaehrung.Text, AktienNamen, LDbl_von, LDbl_bis, False, FIMANMandant.GMandant)
                    ' With no prices in the range, the chart and Label1 stay as they were.
                    If LLst_AktienkurseNEU.Count > 0 Then
                        Label1.Visible = False
                        Dim LDbl_AktieMinimum As Double = 0,
                            LDbl_AktieMaximum As Double = 0
                        Call HelperModul.Info_Zeile("Info", "Die Kurse werden aufgelistet", "", False)
                        For LInt_Zaehler = 0 To LLst_AktienkurseNEU.Count - 1
                            Dim Kursdaten As FIMANAktienKurs = LLst_AktienkurseNEU(LInt_Zaehler)
                            If MAktie.AKTIENART <> 8 Then
                                If Kursdaten.KursCloseBereinigt < LDbl_AktieMinimum Then LDbl_AktieMinimum = Kursdaten.KursCloseBereinigt
                                If Kursdaten.KursCloseBereinigt > LDbl_AktieMaximum Then LDbl_AktieMaximum = Kursdaten.KursCloseBereinigt
                            Else
                                If Kursdaten.KursCloseBereinigt < LDbl_AktieMinimum Then LDbl_AktieMinimum = Kursdaten.KursCloseBereinigt
                                If Kursdaten.KursCloseBereinigt > LDbl_AktieMaximum Then LDbl_AktieMaximum = Kursdaten.KursCloseBereinigt
                            End If
                        Next LInt_Zaehler

                        Call HelperModul.Info_Zeile("Info", "Die Grafik wird aufgebaut", "", False)
                        'Mittelwert berechnen
                        If LInt_Mittelwert > 0 Then
                            For LInt_Zaehler = 0 To LLst_AktienkurseNEU.Count - 1
                                Dim Kursdaten As FIMANAktienKurs = LLst_AktienkurseNEU(LInt_Zaehler)
                                ' The average starts only at index Mittelwert + 1. Earlier points
                                ' keep whatever Kurs30 they already had. With Mittelwert 30, index
                                ' 31 is the first one set.
                                If LInt_Zaehler > LInt_Mittelwert Then
                                    Dim LSng_Add As Double = 0
                                    ' Sums the Mittelwert closes ending at the current point. For
                                    ' index 31 and Mittelwert 30, that is indices 2 to 31, divided
                                    ' by 30. The index never goes below zero because LInt_Zaehler
                                    ' > LInt_Mittelwert.
                                    For LInt_Count As Integer = LInt_Mittelwert - 1 To 0 Step -1
                                        LSng_Add += LLst_AktienkurseNEU(LInt_Zaehler - LInt_Count).KursCloseBereinigt
                                    Next
                                    ' Kurs30 holds the average for whichever window was chosen,
                                    ' not only a 30-day one.
                                    Kursdaten.Kurs30 = LSng_Add / LInt_Mittelwert
                                End If
                            Next
                        End If
                        Call Aktien_Modul.Chart_darstellen(LLst_AktienkurseNEU, Chart1, Aktien_Modul.ChartArt.Durchschnittskurse, 0, CInt(MAktie.AKTIENART), MAktie.AKTIE, True, False, True, True, Aktien_Modul.ZeitAnzeige.Tag, LInt_Mittelwert)

                    End If
                Else
                    Call HelperModul.Agenten_Speak("Chart zeichnen", "Kann kein Chart erstellen, da das Anfangsdatum über dem Endedatum ist.", True, True, AgentenSpeakIcons.Keine)
                End If
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienKurseChartsEinzel2:Liste_füllen_AKTIENKURSE", ex.Message, True, True, False)
        End Try
        Call HelperModul.Info_Zeile("", "", "", False)
        ' Repaints before the flag is cleared.
        Me.Refresh()
        ' The flag is cleared outside the Try, so it is reset even after an error was shown.
        ' Otherwise the window could no longer be closed through Modul_beenden.
        MBoo_Berechnung_laeuft = False
        OKOFF()
    End Sub
    Public Sub Chart_Wahl(ByVal LEnu_Chart_Typ As ChartLinieArt)
        Try
            ' Stored so that Aktualisieren redraws with the last chosen type. Before any choice it
            ' is 0, the line chart.
            MEnu_Chart_Typ = LEnu_Chart_Typ
            ' Chart anzeigen
            Call Liste_füllen_AKTIENKURSE(MAktie, LEnu_Chart_Typ)
            ' Typ des Charts ändern
            Select Case LEnu_Chart_Typ
                Case ChartLinieArt.Linie
                    Chart1.Series("Kurs").ChartType = SeriesChartType.Line
                Case ChartLinieArt.Stock
                    Chart1.Series("Kurs").ChartType = SeriesChartType.Stock
                Case ChartLinieArt.ThreeLineBreak
                    Chart1.Series("Kurs").ChartType = SeriesChartType.ThreeLineBreak
                Case ChartLinieArt.ChandleStick
                    Chart1.Series("Kurs").ChartType = SeriesChartType.Candlestick
                Case ChartLinieArt.ErrorBar
                    Chart1.Series("Kurs").ChartType = SeriesChartType.ErrorBar
            End Select
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienKurseChartsEinzel2:Chart_Wahl", ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Image1_Click(sender As Object, e As EventArgs)
        If Not MBoo_Berechnung_laeuft Then
            Close()
        Else
            Call HelperModul.Agenten_Speak("Charts", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine)
        End If
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Kursverwaltung")
    End Sub

    Private Sub rbtCandleStickChart_Click(sender As Object, e As EventArgs)
        Call Chart_Wahl(ChartLinieArt.ChandleStick)
    End Sub

    Private Sub rbtLinienChart_Click(sender As Object, e As EventArgs)
        Call Chart_Wahl(ChartLinieArt.Linie)
    End Sub

    Private Sub rbtOpenHighChart_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub rbtJapaneseChart_Click(sender As Object, e As EventArgs)

    End Sub

    Public Sub Modul_beenden()
        ' Closing is refused while Liste_füllen_AKTIENKURSE is running.
        If Not MBoo_Berechnung_laeuft Then
            Close()
        Else
            Call HelperModul.Agenten_Speak("Kursverwaltung", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine)
        End If
    End Sub
    Public Sub New()
        ' Set before InitializeComponent, so no handler fired during setup sees an undefined
        ' state.
        MBoo_Berechnung_laeuft = False
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FarbenFestlegen()
    End Sub

    Private Sub RbExit_Click(sender As Object, e As EventArgs) Handles RbExit.Click
        Call Modul_beenden()
    End Sub

    Private Sub RbLinienchart_Click(sender As Object, e As EventArgs) Handles RbLinienchart.Click
        Call Chart_Wahl(ChartLinieArt.Linie)
    End Sub

    Private Sub RbStock_Click(sender As Object, e As EventArgs) Handles RbStock.Click
        Call Chart_Wahl(ChartLinieArt.Stock)
    End Sub

    Private Sub RbCandleStick_Click(sender As Object, e As EventArgs) Handles RbCandleStick.Click
        Call Chart_Wahl(ChartLinieArt.ChandleStick)
    End Sub

    Private Sub RbErrorBar_Click(sender As Object, e As EventArgs) Handles RbErrorBar.Click
        Call Chart_Wahl(ChartLinieArt.ErrorBar)
    End Sub

    ''' <summary>
    ''' Reloads with the current dates, currency and average, and keeps the last chart type.
    ''' </summary>
    Private Sub RbAktualisieren_Click(sender As Object, e As EventArgs) Handles RbAktualisieren.Click
        Call Chart_Wahl(MEnu_Chart_Typ)
    End Sub

    Private Sub CbZeitraum_TextChanged(sender As Object, e As EventArgs) Handles CbZeitraum.TextChanged
        ' The start date follows the selected period entry. The end date is always the current
        ' moment.
        dtpZeitraumVon.Value = Help.Zeit_festlegen(CbZeitraum.SelectedIndex)
        dtpZeitraumBis.Value = Now
        dtpZeitraumVon.Refresh()
    End Sub

    Private Sub Aktien_Kurse_Charts_Einzel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Call FIMANKoordinaten.Fenster_Koordinaten_speichern("AktienKurse_Charts_Einzel2", Me)
    End Sub
End Class
