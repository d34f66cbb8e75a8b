Imports System.Drawing.Printing


Imports System.ComponentModel
Imports System.Text
Imports System.IO


Imports FIMAN.INIFile
Imports FIMAN.Aktien_Modul


''' <summary>
''' Compares the closing prices of up to MCInt_GewaehlteAktienMax selected securities in one line
''' chart. It runs either as a tab of the main MDI window or as a standalone window, chosen by
''' GBoo_FensterMDIDarstellung_Kursvergleich.
''' </summary>
Public Class AktienKurse_Doppel_Charts

    ''' <summary>
    ''' Tab page handed to the main window in MDI mode and removed again in FormClosing.
    ''' </summary>
    Private tp As New TabPage(My.Resources.SpracheRessource.strChartVergleich)

    Private pForm As Hauptmenue_MDIForm

    Private MInt_Anfangswert As Integer
    Private MInt_Aktien_Art As Integer

    Const MCInt_AktienNamen_Max = 5000
    Dim MT_AktienNamen(MCInt_AktienNamen_Max) As Aktien_Modul.TYPE_DEF_AKTIENNAMEN
    Dim MInt_AktienNamen_Anzahl As Integer

    Dim MBoo_Berechnung_laeuft As Boolean = False

    Const MCInt_GewaehlteAktienMax = 30
    Dim MInt_GewaehlteAktienAnzahl As Integer
    ''' <summary>
    ''' Slots 1 to MCInt_GewaehlteAktienMax hold the selection in order. Slot 0 is never used, and
    ''' slots above the count may keep stale names.
    ''' </summary>
    Dim MStr_GewaehlterAktienname(MCInt_GewaehlteAktienMax + 2) As String


    Private Sub AktienKurse_Doppel_Charts_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If FIMANParameter.GBoo_FensterMDIDarstellung_Kursvergleich = True Then

            Me.SetMode()

            Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strChartVergleich, Modul.ModulChart_Kursvergleich, True, Me.pForm, Me.tp)

        End If

    End Sub


    ''' <summary>
    ''' Standalone mode labels the form's own ribbon. MDI mode instead hands the main window a
    ''' description of the groups to show.
    ''' </summary>
    Public Sub SetMode()
        If FIMANParameter.GBoo_FensterMDIDarstellung_Kursvergleich = False Then
            ' S e t t i n g       M o d u S  
            Me.RtChartvergleich.Text = "Chartvergleich"

            Me.RbChartBerechnen.Text = "Chart berechnen"

            Me.RbFavoritenLaden.Text = "Favoriten vergleichen"

        Else

            Dim werte As New FIMANAnsicht

            werte.Titel = "Chartvergleich"
            werte.TabStart = True

            werte.GroupModul = True
            werte.TextExit = My.Resources.SpracheRessource.strModulBeenden

            werte.GroupAnsichtDrucken = True

            werte.GroupAktionen = True
            werte.GroupAktion1 = True
            werte.GroupAktion2 = True

            werte.TextAktion1 = "Favoriten vergleichen"
            werte.TextAktion2 = "Chart berechnen"

            'Hilfe
            werte.GroupHilfe = True
            werte.Hilfe = True
            werte.Assistent = True

            Hauptmenue_MDIForm.SetMode(werte)

        End If
    End Sub


    Private Sub AktienKurse_Doppel_Charts_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dim LInt_SplitterPosition As Integer
        LInt_SplitterPosition = SplitContainer1.SplitterDistance
        ' Stored under the same section and key that Load reads back through
        ' Helper.SplittingCheck.
        Dim rc As Integer = Schreiben("ChartVergleich", "SplitterDistanz1", LInt_SplitterPosition, 4)
    End Sub


    Private Sub AktienKurse_Doppel_Charts_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' In MDI mode the tab created in Load is removed. Window coordinates are saved only in
        ' standalone mode, under the key "DoppelChart" that Load reads.
        If FIMANParameter.GBoo_FensterMDIDarstellung_Kursvergleich = True Then

            Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)

        Else
            FIMANKoordinaten.Fenster_Koordinaten_speichern("DoppelChart", Me)

        End If


    End Sub

    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)

        FIMANFarben.SchriftanpassungenComboBoxen(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Standard)

        FIMANFarben.ListBoxAnpassung(Me.lbAusgewaehlteAktien, True, FormArt.Standard, BorderStyle.None, FormName.Standard)
        FIMANFarben.ListBoxAnpassung(Me.lbVerfuegbareAktien, True, FormArt.Standard, BorderStyle.None, FormName.Standard)

        Me.SplitContainer1.Panel1.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        ' The chart's side as well: its captions get the window's dim grey above, which can't be read on
        ' the black that shows through it, and so does the index check box beside them.
        Me.SplitContainer1.Panel2.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        FIMANFarben.LabelAnpassung(Me.chkIndexvergleich, FormArt.Standard)

        FIMANFarben.ButtonAnpassung(Me.btnHinzufuegen, FormArt.Standard, True)
        FIMANFarben.ButtonAnpassung(Me.btnLaden, FormArt.Standard, True)
        FIMANFarben.ButtonAnpassung(Me.btnLoeschen, FormArt.Standard, True)
        FIMANFarben.ButtonAnpassung(Me.btnSpeichern, FormArt.Standard, True)

        FIMANFarben.RibbonAnpassung(Me.Ribbon1, False, False, 200)


        FIMANFarben.ChartsAnpassung(Me.ChVergleich, FormArt.Standard, False)
        ' The legend naming each line lies on the chart's window colour, where its yellow can't be read.
        Me.ChVergleich.Legends(0).ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)

    End Sub


    Private Sub AktienKurse_Doppel_Charts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In MDI mode the form lives in a tab of the main window and hides its own ribbon.
        ' Otherwise it is a standalone window using stored coordinates.
        If FIMANParameter.GBoo_FensterMDIDarstellung_Kursvergleich = True Then

            pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)


            Me.Ribbon1.Visible = False

            Me.SplitContainer1.Dock = DockStyle.Fill

            Me.WindowState = FormWindowState.Maximized

        Else
            Me.Ribbon1.Visible = True
            Me.SplitContainer1.Width = Me.Width - 20
            Me.SplitContainer1.Height = Me.Height - Me.Ribbon1.Height - 50

            Me.WindowState = FormWindowState.Normal

            FIMANKoordinaten.Fenster_Koordinaten_laden("DoppelChart", Me, 1024, 768)


        End If

        Me.Update()

        ' Index comparison is on by default.
        chkIndexvergleich.Checked = True

        Dim LInt_Splitting_Distance As Integer

        LInt_Splitting_Distance = Helper.SplittingCheck(150, "ChartVergleich", "SplitterDistanz1")

        SplitContainer1.SplitterDistance = LInt_Splitting_Distance

        Info_Zeile("DEBUG", "--- Grafikvergleich wurde aufgerufen ---", "", False)

        If Aktien_Modul.GBoo_Aktien_Anzeige = False Then
            Info_Zeile("DEBUG", "--- AktienKurse_Doppel_Charts:AKTIEN_Datenbank_oeffnen/Load ---", "", False)

            FIMANDatenbank.GSQLServer = Aktien_Modul.AKTIEN_Datenbank_oeffnen(False, False, Aktien_Modul.ENU_FORMMODULE.AktienKurse_verwalten4, False)
        End If

        Me.Text_anzeigen_AktienKurse_Doppel_Charts()

        Me.DtpDatum.Value = DateTime.Now.AddDays(-30)

        Help.Grafik_Zeitraum_auflisten(Me.cboZeitraum, 2)

        Me.cboGrafikmoeglichkeit.Items.Clear()
        Me.cboGrafikmoeglichkeit.Items.Add("0   3D Balken")
        Me.cboGrafikmoeglichkeit.Items.Add("1   2D Balken")
        Me.cboGrafikmoeglichkeit.Items.Add("2   3D Linien")
        Me.cboGrafikmoeglichkeit.Items.Add("3   2D Linien")
        Me.cboGrafikmoeglichkeit.Items.Add("4   3D Flächen")
        Me.cboGrafikmoeglichkeit.Items.Add("5   2D Flächen")
        Me.cboGrafikmoeglichkeit.Items.Add("6   3D Stufen")
        Me.cboGrafikmoeglichkeit.Items.Add("7   2D Stufen")
        Me.cboGrafikmoeglichkeit.Items.Add("8   3D Kombination")
        Me.cboGrafikmoeglichkeit.Items.Add("9   2D Kombination")

        Me.WaehrungAuflisten()

        Me.cboGrafikmoeglichkeit.SelectedIndex = 3

        Me.Liste_füllen_AKTIEN()

        Me.GewaehlteAktien_auflisten()

        Me.CreateSuchenTextBox()

        ' Neu Hilfe
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Kurse_vergleichen")

        Me.Refresh()


    End Sub

    Public Sub WaehrungAuflisten()
        ' Währung der Daten
        FIBU_Global.Waehrung_Standard(Me.cboWaehrung)
    End Sub

    Public Sub CreateSuchenTextBox()
        Dim LInt_x1 As Integer
        Dim LInt_x2 As Integer
        LInt_x1 = 192 * 28
        LInt_x2 = LInt_x1 + 1
    End Sub

    Sub Text_anzeigen_AktienKurse_Doppel_Charts()

        ' Übernahme aus der Sprachdatei, falls vorhanden!
        ' Label
        Me.chkIndexvergleich.Text = "Indexvergleich"
    End Sub

    Private Sub Liste_füllen_AKTIEN()

        HelperModul.OKON()

        MBoo_Berechnung_laeuft = True

        Try
            Me.CreateDataTable_AKTIEN()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_füllen_AKTIEN", ex.Message, True, True, False)
        End Try


        Me.List_Aktien()

        MBoo_Berechnung_laeuft = False

        HelperModul.OKOFF()

    End Sub


    Public Sub CreateDataTable_AKTIEN()
        ' siehe Aktien_Modul
        FIMANAktienName.CreateDataTable_AKTIEN(lbVerfuegbareAktien, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

    End Sub

    Public Sub CreateDataTable_AKTIEN(ByVal LStr_SQL As String)
        ' siehe Aktien_Modul
        FIMANAktienName.CreateDataTable_AKTIEN(LStr_SQL, lbVerfuegbareAktien, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

    End Sub

    Public Sub List_Aktien()

    End Sub

    Private Sub Text3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSuche.TextChanged
        ' Suche nach Aktien
        Dim LSTR_SQL As String
        Dim LstrKriterium1, LstrKriterium2 As String

        ' Quotes are doubled so the text stays inside the SQL string literal. Percent signs and
        ' underscores typed by the user still act as LIKE wildcards. Each keystroke runs a new
        ' query, and an empty box matches every row.
        LstrKriterium1 = TxtSuche.Text.Replace("'", "''")

        LstrKriterium2 = " (AKTIE like '%" + LstrKriterium1 + "%' or INFO like '%" + LstrKriterium1 + "%' or " +
                    "KENNNR like '%" + LstrKriterium1 + "%' or " +
                    "ISIN like '%" + LstrKriterium1 + "%' or " +
                    "TICKER2 like '%" + LstrKriterium1 + "%' or " +
                    "SUCHNAME like '%" + LstrKriterium1 + "%' or " +
                    "TICKER like '%" + LstrKriterium1 + "%') "

        LSTR_SQL = "Select * from AKTIEN where" + LstrKriterium2 + " order by AKTIE"

        Try
            Me.CreateDataTable_AKTIEN(LSTR_SQL)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "CHARTVERGLEICH_SUCHEN", ex.Message, True, True, False)
        End Try


    End Sub

    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command6.Click
        ' Suchrest löschen
        TxtSuche.Text = ""
    End Sub

    Public Sub Modul_beenden()
        ' Closing is refused while the chart is being built or the stock list is being filled.
        If MBoo_Berechnung_laeuft = True Then
            Agenten_Speak("Grafikvergleich", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Information)
            Exit Sub
        End If

        Me.Close()
    End Sub

    Public Sub DoppelCharts_drucken()

        Einstellungen_Drucker.Ueberschrift = ""
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.Middle
        Einstellungen_Drucker.ShowDialog()


        Dim rptPageSetups As New PrintDocument()
        Dim rPreview As New PrintPreviewDialog()

        ' Only the orientation from the print settings dialog is passed on to the document.
        rptPageSetups.DefaultPageSettings.Landscape = Einstellungen_Drucker.Landscape
        AddHandler rptPageSetups.PrintPage, AddressOf DoppelCharts_PrintPage

        rPreview.Document = rptPageSetups
        PrintListView.Vorschau_einrichten(rPreview, rptPageSetups)
        rPreview.ShowDialog()

    End Sub

    Private Sub DoppelCharts_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Me.ChVergleich.Printing.PrintPaint(e.Graphics, e.MarginBounds)
        e.HasMorePages = False
    End Sub

    Public Sub FavoritenBerechnen()

        Dim LaFAN As New List(Of FIMANAktienName)


        ' Favorites are appended to the current selection, not replacing it. Beyond thirty
        ' entries, each extra one triggers the maximum warning.
        LaFAN = FIMANAktienName.ReadListe_Favoriten(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        If (LaFAN.Count > 0) Then
            For Each LFANTemp In LaFAN
                Me.Add(LFANTemp.AKTIE)
            Next
        End If

        Me.Berechnen()

    End Sub

    Public Sub Berechnen()
        ' Routine erstellt ein Chart

        Label2.Visible = False
        Label1.Visible = True

        Try
            Me.Label1.Refresh()


            Info_Zeile("Info", "Bitte Geduld, der Chart wird erstellt.", "", False)
            AKTIE_Charts2_anzeigen(Me.DtpDatum.Value)


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienKurse_Doppel_Charts_Berechnen", ex.Message, True, True, False)
        End Try
        Label1.Visible = False

    End Sub

    Public Sub Image3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Berechnen()
    End Sub


    Public Sub AKTIE_Charts2_anzeigen(ByVal LDat_Anfangsdatum As DateTime)

        ' Blocks Modul_beenden while the chart is built. Every step below is inside a Try, so the
        ' flag is reset after any caught failure.
        MBoo_Berechnung_laeuft = True


        ' Rows are days back from now, with row 0 being today. Columns are the selected securities
        ' numbered from 1, and column 0 is not used.
        Dim LDBL_DF(,) As Double

        Dim LDBL_KURSStart As Double
        Dim LDBL_MAX As Double
        Dim LDBL_MIN1 As Double

        Dim LINT_A As Integer
        Dim LInt_Anz_Werte As Integer
        Dim LINT_SPLITTINGFAKTOR As Double
        Dim LStr_Datum_bis As String
        Dim LInt_Aktienart As Integer
        Dim LStr_Aktiename(30) As String

        Dim LDBL_StartWert As Double
        Dim LDBl_Index As Integer


        Dim LDBL_KURSX As Double
        Dim LDbl_i As Integer


        Dim Lint_Datendiff As Integer
        ' Whole days between the start date and now, rounded to the nearest day. This is the
        ' oldest row used below. LDBL_DF has at least 7400 rows and more for older start dates.
        Lint_Datendiff = Convert.ToInt32(Now.ToOADate - LDat_Anfangsdatum.ToOADate)
        ReDim LDBL_DF(Math.Max(7400, Lint_Datendiff + 1), 30)


        Try
            Try
                OKON()

                ChVergleich.Visible = False ' Chart wird vorher unsichtbar gemacht, um das Hin und her ueberblenden zu unterbinden

                Info_Zeile("Info", "Grafikwerte aus Datenbank berechnen", "", False)

                For Each Zeile As String In lbAusgewaehlteAktien.Items

                    ' The selection holds at most MCInt_GewaehlteAktienMax entries, enforced in
                    ' Add and Laden, so the column index stays within the bounds of LStr_Aktiename
                    ' and LDBL_DF.
                    If LInt_Anz_Werte <= MCInt_GewaehlteAktienMax Then
                        LInt_Anz_Werte += 1
                    End If

                    LStr_Aktiename(LInt_Anz_Werte) = Zeile

                    ' Lesen der Namensinfos Zeile

                    Dim LTw_Aktie As New FIMANAktienName

                    Info_Zeile("Info", "lese Daten für " + Zeile, "", False)

                    LTw_Aktie = Aktien_Modul.Aktienname_readAktie(Helper.Trim(Zeile), FIMANDatenbank.GSQLServer)

                    If LTw_Aktie Is Nothing = False Then

                        If LTw_Aktie.AKTIENART <> 0 Then ' falls AKTIENART leer
                            LInt_Aktienart = ConvertToInteger(LTw_Aktie.AKTIENART.ToString())
                        Else
                            LInt_Aktienart = 0
                        End If

                        LStr_Datum_bis = Str(LTw_Aktie.NR)

                        Dim LAktie As New Aktie
                        Dim ldbl_Tag_Anfang As Double
                        Dim ldbl_Tag_Ende As Double

                        ldbl_Tag_Anfang = LDat_Anfangsdatum.ToOADate
                        ldbl_Tag_Ende = Now.ToOADate

                        Info_Zeile("Info", "lese Kurse für " + LTw_Aktie.AKTIE, "", False)
                        Dim fk As List(Of FIMANAktienKurs) = FIMANAktienKurs.ReadListe(FIMANDatenbank.GSQLServer, Me.cboWaehrung.Text, LTw_Aktie, ldbl_Tag_Anfang, ldbl_Tag_Ende, False, FIMANMandant.GMandant)

                        If fk.Count > 0 Then
                            For LINT_A = 0 To fk.Count - 1

                                LINT_SPLITTINGFAKTOR = CDbl(fk(LINT_A).SPLITTINGFAKTOR)

                                If fk(LINT_A).DATUM > 0 Then
                                    ' Bei Grafikwerte muss der SQL Wert rückwärts gedreht werden!
                                    LDBl_Index = CInt(Now.ToOADate - fk(LINT_A).DATUM)

                                    If (LInt_Aktienart = 8) Then

                                        ' Wenn Berechnungswert ermittelt wurde: z.B. DAX über 1.000, dann nicht zuslätzlich mit 1.000 multiplizieren
                                        LDBL_KURSStart = CDbl(fk(LINT_A).KursCloseBereinigt * LINT_SPLITTINGFAKTOR)

                                    Else
                                        LDBL_KURSStart = (CDbl(fk(LINT_A).KursCloseBereinigt) * LINT_SPLITTINGFAKTOR)

                                    End If

                                    LDBL_DF(LDBl_Index, LInt_Anz_Werte) = LDBL_KURSStart
                                End If


                            Next LINT_A

                        End If
                    Else
                        ' A security whose name lookup fails gives up its column. The name slot is
                        ' cleared and the counter drops back, so the next security takes this
                        ' column and no empty series is drawn.
                        LStr_Aktiename(LInt_Anz_Werte) = ""
                        LInt_Anz_Werte = LInt_Anz_Werte - 1
                    End If

                Next Zeile

            Catch exep As Exception
                Fehler.Anzeige("ERROR", "Aktie_Charts2_anzeigen2", exep.Message, True, True, False)
            End Try

            Info_Zeile("Info", "Grafikwerte auf 0-Werte prüfen und durch Vortageswerte ersetzen", "", False)


            Try
                For LDbl_i = 1 To LInt_Anz_Werte
                    For LDBl_Index = Lint_Datendiff To 0 Step -1
                        If LDBL_DF(LDBl_Index, LDbl_i) <= 0 Then
                            ' First pass, oldest day towards today: a day without a positive price
                            ' takes the next older day's value. Days before the first known price
                            ' find no older value and get -30, and that marker spreads towards
                            ' newer days until a real price appears.
                            LDBL_DF(LDBl_Index, LDbl_i) = LDBL_DF(LDBl_Index + 1, LDbl_i)

                            If LDBL_DF(LDBl_Index, LDbl_i) = 0 Then
                                LDBL_DF(LDBl_Index, LDbl_i) = -30
                            End If
                        End If

                    Next LDBl_Index

                    ' Second pass, today towards the oldest day: a value that is still not
                    ' positive takes the next newer day's value, so the -30 run before the first
                    ' price is replaced by that earliest price. A column with no positive price at
                    ' all stays -30 throughout, since row 0 has no newer neighbour.
                    For LDBl_Index = 0 To Lint_Datendiff
                        If LDBL_DF(LDBl_Index, LDbl_i) <= 0 Then
                            If LDBl_Index > 0 Then
                                LDBL_DF(LDBl_Index, LDbl_i) = LDBL_DF(LDBl_Index - 1, LDbl_i)
                            End If
                        End If

                    Next LDBl_Index
                Next
            Catch exep As Exception
                Fehler.Anzeige("ERROR", "Aktie_Charts2_anzeigen3", exep.Message, True, True, False)
            End Try

            Info_Zeile("Info", "Beginn gleichsetzen für Index-Vergleich", "", False)


            Try
                If chkIndexvergleich.Checked = True Then

                    ' In index mode each series is divided by its oldest-day value over 100, so
                    ' every line starts at 100. Example: an oldest close of 250 gives a factor of
                    ' 2.5, and a later close of 275 is drawn as 110.
                    LDBL_StartWert = 100 ' Vergleichbare Indizes können z.B. sein: Lufthansa/ Charterway / etc.

                Else
                    For LDbl_i = 1 To LInt_Anz_Werte
                        If LDBL_DF(Lint_Datendiff, LDbl_i) > LDBL_StartWert Then
                            LDBL_StartWert = LDBL_DF(Lint_Datendiff, LDbl_i)
                        End If
                    Next
                End If
            Catch exep As Exception
                Fehler.Anzeige("ERROR", "Aktie_Charts2_anzeigen4", exep.Message, True, True, False)
            End Try


            Info_Zeile("Info", "MAX/MIN berechnen", "", False)


            Dim LDBL_Vorfaktor As Double

            ' Startmin_Max max. festlegen

            Try
                For LDbl_i = 1 To LInt_Anz_Werte
                    If chkIndexvergleich.Checked Then
                        If LDBL_StartWert <> 0 Then
                            LDBL_Vorfaktor = LDBL_DF(Lint_Datendiff, LDbl_i) / LDBL_StartWert
                        End If
                    Else
                        LDBL_Vorfaktor = 1
                    End If

                    ' min max berechnen
                    For LDBl_Index = 1 To Lint_Datendiff
                        LDBL_KURSX = LDBL_DF(LDBl_Index, LDbl_i) / LDBL_Vorfaktor

                        If (LDBL_KURSX < LDBL_MIN1) Or LDBL_MIN1 = 0 Then
                            LDBL_MIN1 = LDBL_KURSX
                        End If

                        If LDBL_KURSX > LDBL_MAX Then
                            LDBL_MAX = LDBL_KURSX
                        End If
                    Next
                Next
            Catch exep As Exception
                Fehler.Anzeige("ERROR", "Aktie_Charts2_anzeigen5", exep.Message, True, True, False)
            End Try

            Info_Zeile("Info", "Die Grafik wird aufgebaut", "", False)

            Try

                Dim LArrTag_Startdatentag(Lint_Datendiff) As Double
                Dim LDbl_Datum As Double

                Dim Lkl_Color() As Color = {Color.Red, Color.Green, Color.Blue, Color.Yellow, Color.Orange,
                    Color.Cyan, Color.DarkGreen, Color.Green, Color.Magenta, Color.Orange,
                    Color.Purple, Color.Silver, Color.RoyalBlue, Color.Chocolate, Color.GreenYellow,
                    Color.Navy, Color.Violet}


                LDbl_Datum = 0

                ' Clearing also removes the two series defined in the designer, leaving one series
                ' per selected security.
                Me.ChVergleich.Series.Clear()

                For LDbl_i = 1 To LInt_Anz_Werte

                    ' Series names must be unique in the chart. A security that appears twice in
                    ' the selection is drawn only once.
                    If Me.ChVergleich.Series.FindByName(LStr_Aktiename(LDbl_i)) IsNot Nothing Then
                        Continue For
                    End If
                    Me.ChVergleich.Series.Add(LStr_Aktiename(LDbl_i))
                    Me.ChVergleich.Series(LStr_Aktiename(LDbl_i)).Points.Clear()
                    Me.ChVergleich.Series(LStr_Aktiename(LDbl_i)).AxisLabel = LStr_Aktiename(LDbl_i)

                    Me.ChVergleich.Series(LStr_Aktiename(LDbl_i)).ChartType = DataVisualization.Charting.SeriesChartType.Line

                    Dim LDbl_Close As Double
                    Dim Lint_AddXY As Integer = -1

                    ' Runs from the oldest row towards today and stops at row 1, so points are
                    ' added in date order and today's row is not drawn.
                    For LDBl_Index = Lint_Datendiff To 1 Step -1
                        LArrTag_Startdatentag(LDBl_Index) = Now.ToOADate - LDBl_Index

                        Dim LvDate As DateTime = Now.AddDays(-LDBl_Index)

                        If LDBL_DF(LDBl_Index, LDbl_i) <> 0 Then
                            Dim LStrFaktor As String

                            If chkIndexvergleich.Checked Then
                                ' Indexvergleich, Vergleichbar machen, d.h. mit Kurs von DEM vergleichen

                                If LDBL_StartWert <> 0 Then
                                    LDBL_Vorfaktor = LDBL_DF(Lint_Datendiff, LDbl_i) / LDBL_StartWert
                                End If
                                LStrFaktor = "Faktor"
                            Else
                                LDBL_Vorfaktor = 1
                                LStrFaktor = "Euro"
                            End If

                            If (LDBL_Vorfaktor) <> 0 Then


                                LDbl_Close = LDBL_DF(LDBl_Index, LDbl_i) / LDBL_Vorfaktor

                                Dim StrToolTip As String = "Datum: " &
                                                    Format(LvDate, "dd.MM.yyyy") &
                                                    vbCrLf & "Wert : " & LStr_Aktiename(LDbl_i) & vbCrLf &
                                                    "Close: " & LDbl_Close.ToString() & " " & LStrFaktor

                                ' The X value is a formatted date string, not a DateTime, so the
                                ' axis shows it as a label.
                                Me.ChVergleich.Series(LStr_Aktiename(LDbl_i)).Points.AddXY(Format(LvDate, "dd.MM.yy"), LDbl_Close)
                                ' Rows equal to 0 add no point, so the index of the point just
                                ' added is counted separately from LDBl_Index. Starting at -1
                                ' makes the first point index 0.
                                Lint_AddXY = Lint_AddXY + 1

                                ' Tooltip aufbauen
                                Me.ChVergleich.Series(LStr_Aktiename(LDbl_i)).Points(Lint_AddXY).ToolTip = StrToolTip

                            End If
                        End If
                    Next

                Next

            Catch exep As Exception
                Fehler.Anzeige("ERROR", "Aktie_Charts2_anzeigen6", exep.Message, True, True, False)
            End Try

            Try
                ChVergleich.Visible = True
            Catch exep As Exception
                Fehler.Anzeige("ERROR", "Aktie_Charts2_anzeigen", exep.Message, True, True, False)
            End Try

        Catch exep As Exception
            Fehler.Anzeige("ERROR", "Aktie_Charts2_anzeigen7", exep.Message, True, True, False)
        End Try

        Info_Zeile("", "", "", False)

        OKOFF()

        MyBase.Show()

        MBoo_Berechnung_laeuft = False

    End Sub


    Public Sub Offline_Hilfe_anzeigen()

        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Kurse_vergleichen")

    End Sub


    Private Sub AktienKurse_Doppel_Charts_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus

    End Sub

    Private Sub lbVerfuegbareAktien_Click(sender As Object, e As EventArgs) Handles lbVerfuegbareAktien.Click


        Me.btnHinzufuegen.Enabled = True
        Me.btnLoeschen.Enabled = False

    End Sub

    Private Sub lbAusgewaehlteAktien_Click(sender As Object, e As EventArgs) Handles lbAusgewaehlteAktien.Click


        Me.btnHinzufuegen.Enabled = False
        Me.btnLoeschen.Enabled = True

    End Sub

    Private Sub lbAusgewaehlteAktien_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbAusgewaehlteAktien.SelectedIndexChanged

    End Sub

    Public Sub Add(ByVal LStr_Aktienname As String)
        ' Only the count is checked. A name already in the selection is added again, and an empty
        ' name from lbVerfuegbareAktien.Text takes a slot but is not listed.
        If MInt_GewaehlteAktienAnzahl < MCInt_GewaehlteAktienMax Then

            ' Zwischen nicht gewählten und gewählten Aktien tauschen
            MInt_GewaehlteAktienAnzahl += 1

            MStr_GewaehlterAktienname(MInt_GewaehlteAktienAnzahl) = LStr_Aktienname

            ' Gewählte Aktien auflisten
            GewaehlteAktien_auflisten()

            Me.btnSpeichern.Enabled = True
        Else
            Agenten_Speak("Maximum erreicht", "Das Maximum wurde erreicht.", True, False, AgentenSpeakIcons.Warnung)

        End If

    End Sub

    Private Sub Hinzufuegen()
        Add(lbVerfuegbareAktien.Text)
    End Sub

    Public Sub Loeschen()
        ' Zwischen nicht gewählten und gewählten Aktien tauschen

        Dim LInt_Gewaehlt As Integer
        Dim LInt_i As Integer


        ' The array slot is found by counting listed names, because GewaehlteAktien_auflisten
        ' leaves blank names out of the list.
        Dim LInt_Sichtbar As Integer = -1
        LInt_Gewaehlt = 0
        For LInt_i = 1 To MInt_GewaehlteAktienAnzahl
            If MStr_GewaehlterAktienname(LInt_i) <> Nothing AndAlso Helper.Trim(MStr_GewaehlterAktienname(LInt_i)) <> "" Then
                LInt_Sichtbar += 1
                If LInt_Sichtbar = Me.lbAusgewaehlteAktien.SelectedIndex Then
                    LInt_Gewaehlt = LInt_i
                    Exit For
                End If
            End If
        Next

        If LInt_Gewaehlt < 1 Then
            Exit Sub
        End If

        ' Later names move down one slot. Example: with A, B, C and B selected, C moves to slot 2
        ' and the count drops to 2. Slot 3 still holds C but lies past the count.
        For LInt_i = LInt_Gewaehlt To MInt_GewaehlteAktienAnzahl - 1
            MStr_GewaehlterAktienname(LInt_i) = MStr_GewaehlterAktienname(LInt_i + 1)
        Next

        MInt_GewaehlteAktienAnzahl = MInt_GewaehlteAktienAnzahl - 1

        ' Gewählte Aktien auflisten
        GewaehlteAktien_auflisten()
    End Sub


    Public Sub Speichern()


        Dim LOFD As New SaveFileDialog

        Dim LStr_FName As String
        Dim LStr_InitialDirectory As String

        LStr_InitialDirectory = FIMANMandant.GMandant.Boot_EigeneDateien

        'DialogFilter anzeigen und wieder Ausgabedirectory
        With LOFD
            .Title = "Import-Datei laden ..."
            .InitialDirectory = LStr_InitialDirectory
            .Filter = "Kurslisten|*.kul|Alle Dateien|*.*"
            .SupportMultiDottedExtensions = True 'Für z.B. myzipfile.zip.exe
        End With

        Dim LOFDR As DialogResult

        LOFDR = LOFD.ShowDialog()

        If LOFDR = Windows.Forms.DialogResult.OK Then
            OKON()
            LStr_FName = LOFD.FileName

            Try
                ' Encoding.Default is the system ANSI code page, the same encoding Laden reads
                ' with. An existing file is overwritten.
                Dim LFileOut As New StreamWriter(LStr_FName, False, System.Text.Encoding.Default)

                For Each LTextZeile As String In Me.lbAusgewaehlteAktien.Items
                    ' Empty items compare equal to Nothing in Visual Basic and are not written.
                    If (LTextZeile <> Nothing) Then
                        LFileOut.Write(LTextZeile + Help.NewLine())

                    End If
                Next
                LFileOut.Close()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "AktienKurse_DoppelCharts_Speichern", ex.Message, True, True, False)
            End Try

            OKOFF()
        Else
        End If

    End Sub


    Public Sub Laden()
        Dim LOFD As New Windows.Forms.OpenFileDialog
        Dim LStr_FName As String
        Dim LStr_InitialDirectory As String
        Dim LStr_Speicher As String

        ' Import bzw. Austausch-Verzeichnis bestimmen
        LStr_InitialDirectory = FIMANMandant.GMandant.Boot_EigeneDateien

        'DialogFilter anzeigen und wieder Ausgabedirectory
        With LOFD
            .Title = "Import-Datei laden ..."
            .InitialDirectory = LStr_InitialDirectory
            .Filter = "Kurslisten|*.kul|Alle Dateien|*.*"
            .Multiselect = False
            .SupportMultiDottedExtensions = True 'Für z.B. myzipfile.zip.exe
        End With

        Dim LODR As DialogResult

        'Laden bestimmen
        LODR = LOFD.ShowDialog()

        If LODR = Windows.Forms.DialogResult.OK Then
            OKON()

            LStr_FName = LOFD.FileName


            Dim stw As System.IO.StreamReader

            'gewaehlte Aktien einlesen
            stw = New System.IO.StreamReader(LStr_FName, System.Text.Encoding.Default)

            ' MInt_GewaehlteAktienAnzahl auf 0 setzen
            MInt_GewaehlteAktienAnzahl = 0

            ' The count was reset before reading, so a loaded file replaces the selection. If
            ' reading fails midway, the names read so far are kept.
            Try
                Do
                    LStr_Speicher = stw.ReadLine

                    ' Bei leerer Zeile nicht weiterverarbeiten
                    If LStr_Speicher <> Nothing Then

                        ' An empty line compares equal to Nothing in Visual Basic, so blank lines
                        ' are skipped. Lines past the thirtieth are read and dropped.
                        If (MInt_GewaehlteAktienAnzahl < MCInt_GewaehlteAktienMax) Then
                            MInt_GewaehlteAktienAnzahl = MInt_GewaehlteAktienAnzahl + 1
                            MStr_GewaehlterAktienname(MInt_GewaehlteAktienAnzahl) = LStr_Speicher
                        End If
                    End If
                Loop While Not (LStr_Speicher Is Nothing)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "AktienKurse_DoppelCharts_Laden", ex.Message, True, True, False)
            End Try

            stw.Close()


            GewaehlteAktien_auflisten()
            OKOFF()

        Else
        End If
    End Sub


    Public Sub GewaehlteAktien_auflisten()

        Me.lbAusgewaehlteAktien.Items.Clear()

        For LInt_i = 1 To MInt_GewaehlteAktienAnzahl

            ' Bei leerer Zeile nicht weiterverarbeiten, kann eigentlich nicht vorkommen!
            If MStr_GewaehlterAktienname(LInt_i) <> Nothing Then

                ' Löschen der leeren Zeilen beim Listenaufbau
                If Helper.Trim(MStr_GewaehlterAktienname(LInt_i)) <> "" Then
                    Me.lbAusgewaehlteAktien.Items.Add(MStr_GewaehlterAktienname(LInt_i))
                End If

            End If

        Next


    End Sub


    Private Sub btnHinzufuegen_Click(sender As Object, e As EventArgs) Handles btnHinzufuegen.Click
        Me.Hinzufuegen()
    End Sub

    Private Sub btnLoeschen_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click
        Me.Loeschen()
    End Sub

    Private Sub btnLaden_Click(sender As Object, e As EventArgs) Handles btnLaden.Click
        Laden()
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        Speichern()
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        With Me
            ' Fügen Sie neue Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
            Me.FarbenFestlegen()

        End With

    End Sub

    Private Sub RbModul_Click(sender As Object, e As EventArgs) Handles RbModul.Click
        Me.Modul_beenden()
    End Sub

    Private Sub RbDrucken_Click(sender As Object, e As EventArgs) Handles RbDrucken.Click
        Me.DoppelCharts_drucken()
    End Sub

    Private Sub RbChartBerechnen_Click(sender As Object, e As EventArgs) Handles RbChartBerechnen.Click
        Me.Berechnen()
    End Sub

    Private Sub cboZeitraum_Click(sender As Object, e As EventArgs) Handles cboZeitraum.Click

    End Sub

    Private Sub cboZeitraum_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboZeitraum.SelectedValueChanged

        ' Maps the list index to days back, from 0 = 7 days up to 13 = 7300 days. The list is
        ' filled by Help.Grafik_Zeitraum_auflisten, and its order must match these cases.
        Select Case cboZeitraum.SelectedIndex

            Case 0
                Me.DtpDatum.Value = DateTime.Now.AddDays(-7)

            Case 1
                Me.DtpDatum.Value = DateTime.Now.AddDays(-30)

            Case 2
                Me.DtpDatum.Value = DateTime.Now.AddDays(-60)

            Case 3
                Me.DtpDatum.Value = DateTime.Now.AddDays(-90)

            Case 4
                Me.DtpDatum.Value = DateTime.Now.AddDays(-100)

            Case 5

                Me.DtpDatum.Value = DateTime.Now.AddDays(-180)

            Case 6

                Me.DtpDatum.Value = DateTime.Now.AddDays(-270)

            Case 7

                Me.DtpDatum.Value = DateTime.Now.AddDays(-365)

            Case 8

                Me.DtpDatum.Value = DateTime.Now.AddDays(-730)

            Case 9

                Me.DtpDatum.Value = DateTime.Now.AddDays(-1095)

            Case 10

                Me.DtpDatum.Value = DateTime.Now.AddDays(-1825)

            Case 11

                Me.DtpDatum.Value = DateTime.Now.AddDays(-3650)

            Case 12

                Me.DtpDatum.Value = DateTime.Now.AddDays(-5475)

            Case 13

                Me.DtpDatum.Value = DateTime.Now.AddDays(-7300)

        End Select


    End Sub
    '
    ' Assistent Wizard Hilfe
    '
    Public Sub Hilfe_Assistent()

        Dim LFAW As New AssistentAllgemein


        LFAW.ModulName = "Assistent für '" + "Chartvergleich" + "'"
        LFAW.ModulVerwendung = "'" + "Chartvergleich" + "' verwenden"

        LFAW.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'Chartvergleich'"


        LFAW.Info = "In diesem Modul werden div. Aktien/Fonds/Indexwerte, etc. miteinander charttechn. verglichen. " & "Der erste Wert wird indiziert gleich gesetzt und dann werden alle weiteren " & "Werte entsprechend berechnet. Somit sind viele Werte in der Entwicklung " & "leicht zu vergleichen."

        LFAW.OfflineHilfe = "ONLINE_HILFE_Chartvergleich"


        LFAW.Show()

        Vordergrund(LFAW, VordergrundArt.BringToFront)

    End Sub

End Class
