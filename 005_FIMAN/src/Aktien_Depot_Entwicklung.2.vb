Imports FIMAN.Aktien_Modul

Partial Public Class Aktien_Depot_Entwicklung
    Inherits System.Windows.Forms.Form

    Dim MGT_Depotbestand(1500, 150) As TYPE_DEF_Kurs_DepotWert_Entwicklung


    Dim PrintListView As New PrintListView

    ''' <summary>
    ''' Field initializer: runs when the form object is constructed, before the constructor body and
    ''' InitializeComponent. It therefore reads from the database even if the window is never shown.
    ''' </summary>
    Dim MStr_WaehrungsListe As List(Of String) = FIMANAktienName.Waehrungen_ermitteln(GSQLServer, GMandant)

    Public Sub Texte_Anzeigen_AktienDepot_Entwicklung()
        Label2.Text = "max. Zeitraum"
    End Sub


    Public Sub FarbenFestlegen()
        DoubleBuffered = True

        Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Neutral)
        SchriftanpassungenComboBoxen(Me, FormArt.Neutral)
        SchriftanpassungenLabel(Me, FormArt.Neutral)
        ButtonAnpassung(roCommand1, FormArt.Neutral)
        ButtonAnpassung(roCommand2, FormArt.Neutral)
        ButtonAnpassung(roCommand3, FormArt.Neutral)
        ButtonAnpassung(roCommand4, FormArt.Neutral)
        ButtonAnpassung(roCommand5, FormArt.Neutral)
        ButtonAnpassung(btnGrafischeWertentwicklung, FormArt.Neutral)
        ButtonAnpassung(btnWertentwicklungDatum, FormArt.Neutral)
        ListViewAnpassung(LvDatumsliste,, FormArt.Neutral)
        ListViewAnpassung(ListView2,, FormArt.Neutral)

        Schriftanpassung(dtpWertentwicklungDatum)
        ListViewAnpassung(LvAktien, True, FormArt.Neutral)
        ButtonAnpassung(btnWertentwicklungDatumAbfrageZurueck, FormArt.Neutral)
        ButtonAnpassung(btnWertentwicklungDatumAbfrageWeiter, FormArt.Neutral)
        ButtonAnpassung(btnWertentwicklungTabelleZurueck, FormArt.Neutral)
        ButtonAnpassung(btnWertentwicklungTabelleFertig, FormArt.Neutral)

        Schriftanpassung(cboDepotNummerDatum)
        Schriftanpassung(cboAktienArt)

        ChartsAnpassung(chaWertentwicklung, FormArt.Neutral, False)

        RibbonAnpassung(Ribbon1)
    End Sub

    Private Sub AktienDepot_Entwicklung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Without a stored position the window opens 740 x 980, wide and tall enough for its
            ' steps' panels. A failure to restore the window position only shows an error; loading
            ' continues.
            Fenster_Koordinaten_laden("DepotEntwicklung", Me, 740, 980)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_AktienKurseImport", ex, ex.Message, True, True, False)
        End Try

        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strEntwicklungDesBörsendepots)
        Helper.SpaltenBreite_laden_Tabelle("DepotEntwicklung", LvDatumsliste)

        Me.BringToFront()
        Me.Text = FIMANMandant.GMandant.ProgrammName & " " & FIMANMandant.GMandant.ProgrammNameVersionZusatz & " Wertentwicklung"
        chaWertentwicklung.Visible = True

        Texte_Anzeigen_AktienDepot_Entwicklung()
        AktienArten()
        Grafik_Zeitraum_auflisten(cboZeitraum)
        Deportarten_auflisten()
        Intervalle_auflisten()

        dtpWertentwicklungDatum.Value = Now
        Panels_ausblenden(panStartseite)

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Depotverwaltung")
    End Sub

    ''' <summary>
    ''' The item order defines the depot number: index 0 is Hauptdepot, index n is Depot n. Both
    ''' combos list the same entries in the same order.
    ''' </summary>
    Private Sub Deportarten_auflisten()
        cboDepotNummer.Items.Clear()
        cboDepotNummer.Items.Add("Hauptdepot")
        cboDepotNummer.Items.Add("Depot 1")
        cboDepotNummer.Items.Add("Depot 2")
        cboDepotNummer.Items.Add("Depot 3")
        cboDepotNummer.Items.Add("Depot 4")
        ' Preselecting index 0 keeps SelectedIndex from being -1 when a calculation starts.
        cboDepotNummer.SelectedIndex = 0

        cboDepotNummerDatum.Items.Clear()
        cboDepotNummerDatum.Items.Add("Hauptdepot")
        cboDepotNummerDatum.Items.Add("Depot 1")
        cboDepotNummerDatum.Items.Add("Depot 2")
        cboDepotNummerDatum.Items.Add("Depot 3")
        cboDepotNummerDatum.Items.Add("Depot 4")
        cboDepotNummerDatum.SelectedIndex = 0
    End Sub

    Public Sub Hilfe_Assistent()
        Dim hilfe As New AssistentAllgemein

        hilfe.ModulName = "Assistent für 'Depotverwaltung'"
        hilfe.ModulVerwendung = "'Depotverwaltung' verwenden"
        hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Depotverwaltung'"
        hilfe.Info = "Sie können hier die Entwicklung für ein Depot für einen bestimmten Zeitraum grafisch darstellen lassen. " &
            "Wenn für einen Tag kein Wert ermittelt werden kann (Wochenende), dann wird der Vortageskurs übernommen. " &
            "Wenn für einen Tag nur einzelne Kurse vorliegen, dann werden die einzelnen Kurse übernommen. " &
            "Sollten dann Kurse für einen Tag fehlen, dann muß dieser manuell nachgepflegt werden."

        hilfe.OfflineHilfe = "OFFLINE_HILFE_Depotverwaltung"

        hilfe.Show()
        Vordergrund(hilfe, VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub


    Private Sub roCommand3_Click(sender As Object, e As EventArgs) Handles roCommand3.Click
        Modul_beenden()
    End Sub

    Private Sub roCommand7_Click(sender As Object, e As EventArgs) Handles btnGrafischeWertentwicklung.Click
        Panels_ausblenden(panGrafischeEntwicklungAbfrage)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)
        Modul_beenden()
    End Sub

    ''' <summary>
    ''' Closing is refused while MBoo_Berechnung_laeuft is set. Modul_Ende applies the same rule.
    ''' </summary>
    Private Sub Modul_beenden()
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Berechnung", "Es laufen noch Berechnungen. Daher ist kein Beenden möglich.", True, True, AgentenSpeakIcons.Right)
        End If
    End Sub
    Private Sub drucken()
        Einstellungen_Drucker.Ueberschrift = "Depot-Entwicklung"
        Einstellungen_Drucker.Landscape = False
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.Klein
        Einstellungen_Drucker.ShowDialog()

        ' A new PrintListView is created for every print run, replacing the field's instance, and
        ' takes the settings chosen in the dialog.
        PrintListView = New PrintListView(LvDatumsliste)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)
    End Sub

    ''' <summary>
    ''' Maps the cboZeitraum index to a number of days. Years count as 365 days, e.g. index 9 gives
    ''' 1825. An index outside 0 to 12, including -1 for no selection, returns 0, and the date loop
    ''' then samples only today.
    ''' </summary>
    Public Function Zeitraum_ermitteln(LInt_Auswahl As Integer) As Integer
        Dim LInt_Zeitraum As Integer = 0
        Select Case LInt_Auswahl
            Case 0
                LInt_Zeitraum = 30
            Case 1
                LInt_Zeitraum = 60
            Case 2
                LInt_Zeitraum = 90
            Case 3
                LInt_Zeitraum = 100
            Case 4
                LInt_Zeitraum = 180
            Case 5
                LInt_Zeitraum = 270
            Case 6
                LInt_Zeitraum = 365
            Case 7
                LInt_Zeitraum = 365 * 2
            Case 8
                LInt_Zeitraum = 365 * 3
            Case 9
                LInt_Zeitraum = 365 * 5
            Case 10
                LInt_Zeitraum = 365 * 10
            Case 11
                LInt_Zeitraum = 365 * 15
            Case 12
                LInt_Zeitraum = 365 * 20
        End Select
        Return LInt_Zeitraum
    End Function

    Public Sub Wertentwicklung_berechnen()
        Try
            ' Start time as an OADate so the duration can be computed by subtraction at the end.
            Dim LDou_Startzeit As Double = Now.ToOADate
            MBoo_Berechnung_laeuft = True

            Dim LInt_Zeitraum As Integer = Zeitraum_ermitteln(cboZeitraum.SelectedIndex)

            PbFortschrittsbalken.Visible = True
            PbFortschrittsbalken.Value = 0
            Dim LInt_DepotNummer As Integer = cboDepotNummer.SelectedIndex

            'Wartecursor einschalten
            OKON()

            Dim LLst_Depotbestand As List(Of FIMANAktienDepot)
            LLst_Depotbestand = New List(Of FIMANAktienDepot)

            Dim LBoo_AlleWerte As Boolean = False
            Dim LStr_sortierung As String = DepotSortierung_Standard()

            LLst_Depotbestand = FIMANAktienDepot.ReadListe(LInt_DepotNummer, LBoo_AlleWerte, GSQLServer, Waehrung_Nr, GMandant, LStr_sortierung)

            ' With no holdings nothing is recalculated: table and chart keep their previous
            ' content.
            If LLst_Depotbestand.Count > 0 Then

                Info_Zeile("INFO", "Die Grafik wird aufgebaut")

                Dim MDatumsliste As List(Of FIMANDatumsliste)
                MDatumsliste = New List(Of FIMANDatumsliste)

                Try
                    Dim LInt_Zeile As Integer = 0
                    ' Walks backwards from today over Zeitraum + 1 days, so the list is ordered
                    ' newest first and Zeile 0 is today. Each date is Now minus i days and keeps
                    ' the current time of day. Every Zeile must equal the item's position, because
                    ' the sum list and the rows of LvDatumsliste are indexed by it.
                    For i = 0 To LInt_Zeitraum
                        'Tag für Kurserfassung in Tabelle bestimmen (Aktien-/Finanzmarktkurs)                            
                        Dim LDat_Datum As Date = Now.AddDays(-i)
                        If i = LInt_Zeitraum Or i = 0 Then 'Start- und Zielpunkt werden unabhängig vom Intervall immer aufgenommen
                            ' With Zeitraum 0 the start and end point are the same i, so only one
                            ' date is added.
                            Dim LSLI_Tag_Datum As New FIMANDatumsliste
                            LSLI_Tag_Datum.Tag = LDat_Datum
                            LSLI_Tag_Datum.Zeile = LInt_Zeile

                            MDatumsliste.Add(LSLI_Tag_Datum)
                            LInt_Zeile = LInt_Zeile + 1
                        Else

                            Dim LBoo_Ergebnis As Boolean = Berechnen_wegen_Intervall(LDat_Datum, LInt_Zeitraum)

                            If LBoo_Ergebnis = True Then
                                Dim LSLI_Tag_Datum As New FIMANDatumsliste
                                LSLI_Tag_Datum.Tag = LDat_Datum
                                LSLI_Tag_Datum.Zeile = LInt_Zeile

                                MDatumsliste.Add(LSLI_Tag_Datum)
                                LInt_Zeile = LInt_Zeile + 1
                            End If
                        End If
                    Next
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Aktien_Depot_Entwicklung/Wertentwicklung_berechnen5", ex, ex.Message, True, True, False)
                End Try

                'Zugriff auf die Kursdtails allgemein ermitteln, matrix ist in horizontaler Richtung die Datumswerte und vertikal der Kurs aktien anzahl
                'hier werden ALLE Kurse erstmal ermittelt und die entwicklung zw. zwei werten dargestellt
                Dim MGT_Depotbestand(MDatumsliste.Count, LLst_Depotbestand.Count) As TYPE_DEF_DepotEntwicklung_Position 'hier wird die deklarierung definiert

                'Summen zeile ermitteln, Zeitpunkt aufräumen und Summen kursdaten
                'hier werden die einzelnen datumswert besser markiert und zugeordnet
                Dim MLst_DepotbestandEntwicklungSumme As List(Of FIMANAktienKurs)
                MLst_DepotbestandEntwicklungSumme = New List(Of FIMANAktienKurs)

                ' Runs up to Count - 1, so exactly one entry exists for every Zeile of the date list.
                For i = 0 To MDatumsliste.Count - 1
                    Dim LGT_KursSumme As New FIMANAktienKurs

                    MLst_DepotbestandEntwicklungSumme.Add(LGT_KursSumme)
                Next

                Try
                    LvDatumsliste.Items.Clear()
                    ListView2.Items.Clear()
                    ListView2.Visible = False

                    For Each DtmlistenEinzelwert In MDatumsliste
                        Dim STR_DatumformatitemKurs As String = Format(DtmlistenEinzelwert.Tag, "dd.MM.yyyy")

                        'Anzeige in der Tabelle  (ListView = LvDatumsliste)
                        Dim ItemKurse As New ListViewItem(STR_DatumformatitemKurs)
                        'Summe Depotbestand ListView item mit 0 werten erstmalig anzeigen
                        ItemKurse.SubItems.Add(Helper.Zahlformat(0))
                        ItemKurse.ToolTipText = STR_DatumformatitemKurs
                        ' Rows are added in date-list order, so a row's index equals its Zeile.
                        ' The update of the sum column further down depends on that.
                        LvDatumsliste.Items.Add(ItemKurse)

                        'Datum auf 0 für die linie ohne einzelkurse malen
                        MLst_DepotbestandEntwicklungSumme(DtmlistenEinzelwert.Zeile).DATUM = DtmlistenEinzelwert.Tag.ToOADate
                    Next
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Aktien_Depot_Entwicklung/Wertentwicklung_berechnen2", ex, ex.Message, True, True, False)
                End Try

                'Dann für jede Aktie den entsprechend Kurs finden... mit array vorarbeiten in horizontales array wurde aufgebaut...
                'Es wird zu jede Aktie für jeden Tag der Kurswert gesucht, Checken ob die Aktie den auch gekauft wurde und dann die anzahl mal Kurs 
                'und dann in DepotBestand speicher
                Try
                    Dim LInt_Items As Integer = 0
                    For Each DepotEinzelWert In LLst_Depotbestand
                        LblInfo.Text = "prüfe " & DepotEinzelWert.Aktienfirma
                        ' Counted before use, so the first holding fills column 1 and the last
                        ' fills column Count of the local position array, whose upper bound is
                        ' Count. Column 0 is never written.
                        LInt_Items = LInt_Items + 1
                        ' Share of holdings done, e.g. 3 of 8 gives 37.5, which VB rounds to 38
                        ' when it is assigned to the Integer Value. The last holding reaches
                        ' exactly 100.
                        PbFortschrittsbalken.Value = (LInt_Items / LLst_Depotbestand.Count) * 100

                        Try
                            For Each DtmlistenEinzelwert In MDatumsliste
                                'Hat Aktie den jeweiligen Datumswert? ...wenn ja weitermachen
                                Dim LInt_Intervall As Integer = cboIntervallDatum.SelectedIndex
                                Dim aktuelleZeile As Double = DtmlistenEinzelwert.Tag.ToOADate
                                ' A Verkaufsdatum of 0 counts as still held, so the holding enters
                                ' every sampled date from its purchase on. Both sides are OADate
                                ' values, compared with the sampled date including its time of
                                ' day.
                                If aktuelleZeile >= DepotEinzelWert.Kaufdatum And (aktuelleZeile <= DepotEinzelWert.Verkaufsdatum Or DepotEinzelWert.Verkaufsdatum = 0) Then
                                    ' Only holdings whose DEPOT_NUMMER equals the combo index are
                                    ' added, so the combo order must match the depot numbering.
                                    If DepotEinzelWert.DEPOT_NUMMER = cboDepotNummer.SelectedIndex Then
                                        'Depotnummer stimmt überein, dann die Kurse Anzahl der Aktie bis zu den Datum mit dem jeweiligen Kurs miteinrechnen
                                        Dim MDou_Tageskurs As Double = 0 'hier ist auch nachher eigentlich der wert drin
                                        Dim MDou_Summe As Double = 0 'hier wird der Summewert ermittelt

                                        MGT_Depotbestand(DtmlistenEinzelwert.Zeile, LInt_Items).Anzahl = DepotEinzelWert.Anzahl

                                        ' AktienkursTag_ermitteln returns a freshly created
                                        ' FIMANAktienKurs when Read fails or throws. The holding
                                        ' then contributes whatever KursClose that object starts
                                        ' with. According to the help text, missing prices have to
                                        ' be entered by hand.
                                        MDou_Tageskurs = AktienkursTag_ermitteln(DepotEinzelWert, DtmlistenEinzelwert.Tag, aktuelleZeile, DepotEinzelWert.Splittingfaktor).KursClose

                                        ' Value of the position on that date, e.g. close 12.50
                                        ' times 40 shares gives 500.
                                        MDou_Summe = MDou_Tageskurs * DepotEinzelWert.Anzahl


                                        'Wert in die Gesamttabelle für die Grafik aufnehmen
                                        MGT_Depotbestand(DtmlistenEinzelwert.Zeile, LInt_Items).Kurs = MDou_Tageskurs
                                        MGT_Depotbestand(DtmlistenEinzelwert.Zeile, LInt_Items).Summe = MDou_Summe

                                        ' Running total per date across all holdings. The table
                                        ' cell is rewritten after each addition, so the sums grow
                                        ' visibly while holdings are processed.
                                        MLst_DepotbestandEntwicklungSumme(DtmlistenEinzelwert.Zeile).KursClose = MLst_DepotbestandEntwicklungSumme(DtmlistenEinzelwert.Zeile).KursClose + MGT_Depotbestand(DtmlistenEinzelwert.Zeile, LInt_Items).Summe
                                        LvDatumsliste.Items(DtmlistenEinzelwert.Zeile).SubItems(1).Text = Helper.Zahlformat(MLst_DepotbestandEntwicklungSumme(DtmlistenEinzelwert.Zeile).KursClose)
                                    End If
                                End If
                                Wait(1)
                            Next
                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "Aktien_Depot_Entwicklung/Wertentwicklung_berechnen7", ex, ex.Message, True, True, False)
                        End Try

                        ' Redrawn after every holding, so the chart shows partial totals while
                        ' later holdings are still missing. The draw after the loop shows the
                        ' final totals.
                        Try
                            'Charte darstellen
                            Aktien_Modul.Chart_darstellen(MLst_DepotbestandEntwicklungSumme, chaWertentwicklung, "Wertentwicklung", True, Aktien_Modul.ZeitAnzeige.Tag)

                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "Aktien_Depot_Entwicklung/Wertentwicklung_berechnen8", ex, ex.Message, True, True, False)
                        End Try

                    Next
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Aktien_Depot_Entwicklung/Wertentwicklung_berechnen3", ex, ex.Message, True, True, False)
                End Try

                Try
                    ListView2.Visible = False

                    'Charte darstellen
                    Aktien_Modul.Chart_darstellen(MLst_DepotbestandEntwicklungSumme, chaWertentwicklung, "Wertentwicklung", True, Aktien_Modul.ZeitAnzeige.Tag)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Aktien_Depot_Entwicklung/Wertentwicklung_berechnen4", ex, ex.Message, True, True, False)
                End Try

                chaWertentwicklung.Visible = True
                PbFortschrittsbalken.Visible = False

                Me.Refresh()

                'Endzeit festlegen und Importdauer berechnen
                Dim LDou_Endzeit As Double = Now.ToOADate
                Dim LDou_Importdauer As Double = LDou_Endzeit - LDou_Startzeit

                ' The difference of two OADate values is in days, and FromOADate turns it into a
                ' time of day, e.g. 0.0125 days shows as 0:18:00. The "H" pattern wraps after 24
                ' hours.
                LblInfo.Text = "Ende der Berechnung. Importdauer: " & Format(Date.FromOADate(LDou_Importdauer), "H:mm:ss")

            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Depot_Entwicklung/Wertentwicklung_berechnen", ex, ex.Message, True, True, False)
        End Try

        ' Reset outside the Try so an exception or an empty depot never leaves the flag set. A
        ' flag left set would make Modul_beenden and Modul_Ende refuse to close the window.
        MBoo_Berechnung_laeuft = False

        'Wartecursor wieder ausschalten
        OKOFF()
    End Sub
    ''' <summary>
    ''' Decides, by the selected cboIntervallDatum entry, whether a date between the two endpoints
    ''' is sampled. With no entry selected, only start and end point remain.
    ''' </summary>
    Public Function Berechnen_wegen_Intervall(LDat_Datum As DateTime, LInt_Zeitraum As Integer) As Boolean
        Dim LBoo_Ergebnis As Boolean = False
        Select Case cboIntervallDatum.SelectedIndex
            Case 0 'Jahresanfang
                ' Compared as short date strings, so the time of day carried by LDat_Datum does
                ' not matter.
                Dim LDat_Datum_Ergebnis As String = Convert.ToDateTime("01/01/" & LDat_Datum.Year.ToString()).ToShortDateString
                If LDat_Datum.ToShortDateString = LDat_Datum_Ergebnis Then
                    LBoo_Ergebnis = True
                End If
            Case 1 'Monatsanfang
                ' The string is parsed with the current culture, so "01" is read as the day only
                ' where that culture puts the day first.
                Dim LDat_Datum_Ergebnis As String = Convert.ToDateTime("01/" & LDat_Datum.Month.ToString() & "/" & LDat_Datum.Year.ToString()).ToShortDateString
                If LDat_Datum.ToShortDateString = LDat_Datum_Ergebnis Then
                    LBoo_Ergebnis = True
                End If
            Case 2 'Wochenanfang (Montag)
                ' With weekly sampling only Mondays are kept, plus the two endpoints whatever
                ' weekday they fall on.
                If LDat_Datum.DayOfWeek = DayOfWeek.Monday Then
                    LBoo_Ergebnis = True
                End If
            Case 3 'alle Tage
                ' Ten years are 3650 days and pass. The 15- and 20-year periods (5475 and 7300
                ' days) get no daily points, only start and end.
                If LInt_Zeitraum <= 3651 Then 'nicht mehr als 10 Jahre
                    LBoo_Ergebnis = True
                End If
        End Select

        Return LBoo_Ergebnis

    End Function

    'Gibt den Kurs zu einem Datum zurück
    Private Function AktienkursTag_ermitteln(DepotEinzelWert As FIMANAktienDepot, LDat_Tag As Date, LDou_Tag As Double, AktieSPLITTINGFAKTOR As Double) As FIMANAktienKurs
        Dim LGT_Kurs As New FIMANAktienKurs
        Try
            If LGT_Kurs.Read(DepotEinzelWert.Aktienfirma, Helper.Trim(DepotEinzelWert.WKN), Helper.Trim(DepotEinzelWert.ISIN), Helper.Trim(DepotEinzelWert.Kuerzel), LDou_Tag, LDat_Tag, DepotEinzelWert.WAEHRUNG, GSQLServer, AktieSPLITTINGFAKTOR, DepotEinzelWert.AKTIEN_ART, GMandant) = True Then
                Return LGT_Kurs
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Depot_Entwicklung/AktienkursTag_ermitteln", ex, ex.Message, True, True, False)
        End Try

        Return LGT_Kurs
    End Function

#Region "Grafische Anzeige"

    Private Sub roCommand5_Click(sender As Object, e As EventArgs) Handles roCommand5.Click
        Panels_ausblenden(panGrafischeEntwicklungAbfrage)
    End Sub

    Private Sub roCommand4_Click(sender As Object, e As EventArgs) Handles roCommand4.Click
        Modul_Ende()
    End Sub

    Private Sub roCommand2_Click(sender As Object, e As EventArgs) Handles roCommand2.Click
        Panels_ausblenden(panStartseite)
    End Sub

    ''' <summary>
    ''' The chart panel is shown before the calculation starts, so the progress bar and the growing
    ''' chart are visible while it runs.
    ''' </summary>
    Private Sub roCommand1_Click(sender As Object, e As EventArgs) Handles roCommand1.Click
        Panels_ausblenden(panGrafischeEntwicklungChart)
        roCommand4.Enabled = False
        roCommand5.Enabled = False
        Zeitraeume_ermitteln()
        Wertentwicklung_berechnen()
        roCommand4.Enabled = True
        roCommand5.Enabled = True
    End Sub

    Private Sub Zeitraeume_ermitteln()
        OKON()

        MBoo_Berechnung_laeuft = True
        LblInfo.Text = "bitte warten ..."
        chaWertentwicklung.Visible = True
        PbFortschrittsbalken.Visible = True
        PbFortschrittsbalken.Value = 0

        Dim LDou_Importdauer As Double = 0.0
        Dim LDou_VorgabeGesamtwert As Double = 0.0
        Dim LDou_Gesamtwert As Double = 0.0

        'ermittel start und endekurs!!!
        Dim LDou_Startkurs As Double = 0
        Dim LDou_Endkurs As Double = 0
        Dim LDou_Intervall As Double = 0

        LDou_Intervall = Zeitraum_ermitteln(cboZeitraum.SelectedIndex)
        Me.Refresh()
        MBoo_Berechnung_laeuft = False
        LblInfo.Text = ""
        OKOFF()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Depotverwaltung")
    End Sub
#End Region

    ''' <summary>
    ''' FarbenFestlegen works on the controls, so it must run after InitializeComponent.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        FarbenFestlegen()
    End Sub

    ''' <summary>
    ''' Saved under the same key "DepotEntwicklung" that the Load handler reads, so position, size
    ''' and column widths carry over to the next opening.
    ''' </summary>
    Private Sub Aktien_Depot_Entwicklung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Fenster_Koordinaten_speichern("DepotEntwicklung", Me)
        Helper.SpaltenBreite_speichern_Tabelle("DepotEntwicklung", LvDatumsliste)
    End Sub

    Private Sub btnWertentwicklungDatum_Click(sender As Object, e As EventArgs) Handles btnWertentwicklungDatum.Click
        Panels_ausblenden(panWertentwicklungDatumAbfrage)
    End Sub

    Private Sub btnWertentwicklungDatumAbfrageWeiter_Click(sender As Object, e As EventArgs) Handles btnWertentwicklungDatumAbfrageWeiter.Click
        OKON()

        'Depot Bestandteile holen
        Depot_Berechnung(GSQLServer, True, False)

        OKOFF()
        Panels_ausblenden(panWertentwicklungTabelle)
    End Sub

    Private Sub btnWertentwicklungDatumAbfrageZurueck_Click(sender As Object, e As EventArgs) Handles btnWertentwicklungDatumAbfrageZurueck.Click
        Panels_ausblenden(panStartseite)
    End Sub

    Private Sub btnWertentwicklungTabelleZurueck_Click(sender As Object, e As EventArgs) Handles btnWertentwicklungTabelleZurueck.Click
        Panels_ausblenden(panWertentwicklungDatumAbfrage)
    End Sub

    Private Sub btnWertentwicklungTabelleFertig_Click(sender As Object, e As EventArgs) Handles btnWertentwicklungTabelleFertig.Click
        Modul_Ende()
    End Sub

    Public Sub Modul_Ende()
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Berechnung", "Es laufen noch Berechnungen. Daher ist kein Beenden möglich.", True, True, AgentenSpeakIcons.Right)
        End If
    End Sub
End Class
