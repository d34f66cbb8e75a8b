Imports System.Windows.Forms.DataVisualization.Charting
Imports ObteNix
Public Class Aktien_Kursliste
    Dim tp As New TabPage(My.Resources.SpracheRessource.strKursListen)
    'PrintListview
    Dim PrintListView As New PrintListView
    Dim pForm As Hauptmenue_MDIForm

    ''' <summary>
    ''' 0 means nothing listed yet, 1 a market segment, 2 a favourites category. Aktualisieren does
    ''' nothing while this is 0.
    ''' </summary>
    Dim MInt_Listenart As Integer = 0 '1=Marktsegment
    Dim lastsortColumn As Integer = -1

    Private Sub Aktien_Kursliste_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        SetMode()
    End Sub
    Public Sub SetMode()
        Dim const_Ansicht As New FIMANAnsicht
        With const_Ansicht
            .TabStart = True
            .GroupAktualisieren = True
            .TextAktualisieren = "aktualisieren"
            .Titel = "Kurslisten"
            .GroupModul = True
            .GroupAnsichtDrucken = True
            .GroupAktionen = True
            .GroupAktion1 = True
            .TextAktion1 = "Favoriten verwalten"
            .GroupHilfe = True
            .Hilfe = True
            .Assistent = True
            .TextExit = My.Resources.SpracheRessource.strModulBeenden
        End With
        Hauptmenue_MDIForm.SetMode(const_Ansicht)
        ' Runs on every activation so the main menu shows this module's buttons again after
        ' switching windows.
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige("Kurslisten", Modul.const_Modul_Kurslisten, True, pForm, tp)
    End Sub
    Private Sub Aktien_Kursliste_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Spaltenbreite speichern
        Helper.SpaltenBreite_speichern_Tabelle("Kursliste", LvEntwicklungen)
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Fenster)
        ' Listview Anpassung()
        FIMANFarben.ListViewAnpassung(LvEntwicklungen, True, FormArt.Fenster, False, False, FormName.Keine)
        FIMANFarben.ListBoxAnpassung(LbMarkt, True, FormArt.Fenster, BorderStyle.None, FormName.Aktien_Kursliste)
        FIMANFarben.ListBoxAnpassung(LbFavoritenKategorien, True, FormArt.Fenster, BorderStyle.None, FormName.Aktien_Kursliste)
        ' The captions and choices take the window's colours too: their light designer colours can't be read on its white.
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Fenster)
        FIMANFarben.LabelAnpassung(CbNullwerte, FormArt.Fenster)
        FIMANFarben.LabelAnpassung(CbInaktiveAusblenden, FormArt.Fenster)
    End Sub

    Sub Zeitraum_festlegen()
        CbZeitraum.Items.Clear()
        CbZeitraum.Items.Add("seit Vortag")
        CbZeitraum.Items.Add("seit Monatsanfang")
        CbZeitraum.Items.Add("seit Jahresanfang")
        CbZeitraum.Items.Add("seit Jahrenanfang vor 1 Jahr")
        CbZeitraum.Items.Add("seit Jahrenanfang vor 2 Jahren")
        CbZeitraum.Items.Add("seit Jahrenanfang vor 3 Jahren")
        CbZeitraum.Items.Add("seit Jahrenanfang vor 4 Jahren")
        CbZeitraum.Items.Add("seit Jahrenanfang vor 5 Jahren")
        CbZeitraum.Items.Add("seit Jahrenanfang vor 6 Jahren")
        CbZeitraum.Items.Add("seit 1 Monat")
        CbZeitraum.Items.Add("seit 2 Monaten")
        CbZeitraum.Items.Add("seit 3 Monaten")
        CbZeitraum.Items.Add("seit 6 Monaten")
        CbZeitraum.Items.Add("seit 9 Monaten")
        CbZeitraum.Items.Add("seit 1 Jahr")
        ' Item positions are the case numbers in Aktien_auflisten. Reordering or inserting here
        ' shifts every period.
        CbZeitraum.SelectedIndex = 2 'Jahresanfang
    End Sub

    Sub Drucken()
        Einstellungen_Drucker.Ueberschrift = My.Resources.SpracheRessource.strJournal
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.AutoSize
        'Drucken
        Einstellungen_Drucker.ShowDialog()
        ' A fresh PrintListView is built for each print so it holds the current rows. The preview
        ' runs whatever the dialog returns.
        PrintListView = New PrintListView(LvEntwicklungen)
        OKON()
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen

        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        OKOFF()
    End Sub

    Private Sub Aktien_Kursliste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' pForm and tp are set here and used by SetMode on each activation and by the tab removal
        ' on closing.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        FIMANFarben.Schriftanpassung(LbMarkt, FormName.Aktien_Kursliste)
        FIMANFarben.Schriftanpassung(LbFavoritenKategorien, FormName.Aktien_Kursliste)
        FIMANFarben.Schriftanpassung(LvEntwicklungen, FormName.Aktien_Kursliste)
        'Spalten Listview
        Spalten_Beschriftung()
        'Spaltenbreite laden
        Helper.SpaltenBreite_laden_Tabelle("Kursliste", LvEntwicklungen)
        'Zeitraum laden
        Zeitraum_festlegen()
        'Favoriten auflisten
        Favoriten_auflisten()
        '
        'Bankinfo anzeigen
        Info_Zeile("Info", "Bitte aus der Liste auswählen.", "", False)
    End Sub
    Sub Favoriten_auflisten()
        '------------------------------
        'Märkte anzeigen
        '------------------------------
        'Liste
        LbMarkt.Items.Clear()
        'Märkte
        Dim const_Märkte = Aktien_Modul.AktienMärkte_laden()
        '
        For Each Markt As FIMANAktienMarkt In const_Märkte
            ' Markets without a name still get a blank row. Selecting that row lists all stocks.
            If Markt.Name <> "" Then
                LbMarkt.Items.Add(Markt.Name)
            Else
                LbMarkt.Items.Add("")
            End If
        Next
        '--------------------------------
        'Favoriten Kategorien anzeigen
        '--------------------------------
        'Liste
        LbFavoritenKategorien.Items.Clear()
        'Favoriten Kategorien laden
        Dim LListe_FavotritenKategorien As List(Of FIMANKursKategorien) = FIMANKursKategorien.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If LListe_FavotritenKategorien.Count > 0 Then
            For Each Kategorie As FIMANKursKategorien In LListe_FavotritenKategorien
                LbFavoritenKategorien.Items.Add(New ListBoxItem(Kategorie.Name, Kategorie.Nr))
            Next
        End If
    End Sub

    Sub Hilfe_Assistent()
        Dim const_Assi As New AssistentAllgemein
        'Parameter setzen
        Dim ModulName As String = "Kursliste"
        With const_Assi
            .ModulName = "Assistent für '" & ModulName & "'"
            .ModulVerwendung = "'" & ModulName & "' verwenden"
            .Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & ModulName & "'"
            .Info = "Eine umfangreiche Kursliste für die verschiedenen Märkte. Die Werte werden aus der Datenbank ausgelesen."
            .OfflineHilfe = "ONLINE_HILFE_Kursliste"
            .Show()
            Vordergrund(const_Assi, VordergrundArt.BringToFront)
        End With
    End Sub
    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Kursliste")
    End Sub

    Private Sub lbMarkt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbMarkt.SelectedIndexChanged
        ' Kind 1 takes the segment from the market list's text.
        Aktien_auflisten(LbMarkt, 1)
    End Sub
    Public Sub Modul_beenden()
        Me.Close()
    End Sub
    Public Sub Aktualisieren()
        Select Case MInt_Listenart
            Case 1
                Aktien_auflisten(LbMarkt, MInt_Listenart)
            Case 2
                Aktien_auflisten(LbFavoritenKategorien, MInt_Listenart)
        End Select
    End Sub
    Sub Aktien_auflisten(Liste As ListBox, LInt_Listenart As Integer)
        Dim LDou_Datum_von As Date

        ' Stored before loading so Aktualisieren repeats the same kind of list.
        MInt_Listenart = LInt_Listenart

        ' Now includes the time of day, so the end price is looked up for this moment, not for
        ' midnight.
        Dim LDat_Datum_heute As Date = Now
        'Zeitraum festlegen
        Select Case CbZeitraum.SelectedIndex
            Case 0
                'Anzahl der Tage
                Dim LInt_Tage As Integer = 1
                ' Days back to the prior price: Saturday 2, Sunday 3, Monday 4, any other day 1.
                Select Case Helper.GetWochentag(Now.ToShortDateString)
                    Case "Samstag"
                        LInt_Tage = 2
                    Case "Sonntag"
                        LInt_Tage = 3
                    Case "Montag"
                        LInt_Tage = 4
                End Select
                LDou_Datum_von = Now.AddDays(-LInt_Tage)
            Case 1
                'eingestellter Monatsanfang
                Dim LInt_Monat As Integer = Now.Month
                Dim LInt_Jahr As Integer = Now.Year
                ' DateValue parses this text with the current culture's date order, so the culture
                ' must read day.month.year. For month 3 the text is "01.3." followed by the year.
                LDou_Datum_von = DateValue("01." & LInt_Monat.ToString & "." & LInt_Jahr.ToString)
            Case 2
                'eingestellter Jahresanfang
                Dim LInt_Jahr As Integer = Now.Year
                LDou_Datum_von = DateValue("01.01." & LInt_Jahr.ToString)
            Case 3
                'eingestellter Jahresanfang vor 1 Jahr
                Dim LInt_Jahr As Integer = Now.Year - 1
                LDou_Datum_von = DateValue("01.01." & LInt_Jahr.ToString)
            Case 4
                'eingestellter Jahresanfang vor 2 Jahren
                Dim LInt_Jahr As Integer = Now.Year - 2
                LDou_Datum_von = DateValue("01.01." & LInt_Jahr.ToString)
            Case 5
                'eingestellter Jahresanfang vor 3 Jahren
                Dim LInt_Jahr As Integer = Now.Year - 3
                LDou_Datum_von = DateValue("01.01." & LInt_Jahr.ToString)
            Case 6
                'eingestellter Jahresanfang vor 4 Jahren
                Dim LInt_Jahr As Integer = Now.Year - 4
                LDou_Datum_von = DateValue("01.01." & LInt_Jahr.ToString)
            Case 7
                'eingestellter Jahresanfang vor 5 Jahren
                Dim LInt_Jahr As Integer = Now.Year - 5
                LDou_Datum_von = DateValue("01.01." & LInt_Jahr.ToString)
            Case 8
                'eingestellter Jahresanfang vor 6 Jahren
                Dim LInt_Jahr As Integer = Now.Year - 6
                LDou_Datum_von = DateValue("01.01." & LInt_Jahr.ToString)
            Case 9
                'seit 1 Monat
                LDou_Datum_von = Now.AddMonths(-1)
            Case 10
                'seit 2 Monaten
                LDou_Datum_von = Now.AddMonths(-2)
            Case 11
                'seit 3 Monaten
                LDou_Datum_von = Now.AddMonths(-3)
            Case 12
                'seit 6 Monaten
                LDou_Datum_von = Now.AddMonths(-6)
            Case 13
                'seit 9 Monaten
                LDou_Datum_von = Now.AddMonths(-9)
            Case 14
                'seit 1 Jahr
                LDou_Datum_von = Now.AddYears(-1)
        End Select

        'aufrufen
        Select Case LInt_Listenart
            Case 1
                MarktSegment_auflisten(Liste, LDou_Datum_von, LDat_Datum_heute)
            Case 2
                Favoriten_auflisten(Liste, LDou_Datum_von, LDat_Datum_heute)
        End Select
    End Sub

    Sub Favoriten_auflisten(Liste As ListBox, LDat_Datum_von As Date, LDat_Datum_heute As Date)
        Try
            OKON()

            'Sperren
            LbMarkt.Enabled = False
            LbFavoritenKategorien.Enabled = False


            'Entsprechenden Favoriten Kategorie abrufen
            Dim LListe_Kursfavoriten_Charts As New List(Of FIMANKursCharts)
            ' Needs a selected category. SelectedIndex -1 throws here, and the Catch below shows
            ' the error.
            Dim LItem_Favorit As ListBoxItem = LbFavoritenKategorien.Items(LbFavoritenKategorien.SelectedIndex)
            Dim FavoritenNr As Integer = CInt(LItem_Favorit.ItemID)
            LListe_Kursfavoriten_Charts = Aktien_Modul.KursFavoriten_laden(FavoritenNr, 1, LListe_Kursfavoriten_Charts)
            'Aktien Name zugehörig laden
            Dim LListe_Aktien_Name As New List(Of FIMANAktienName)
            For Each Chart As FIMANKursCharts In LListe_Kursfavoriten_Charts
                'Laden
                Dim LAktie_Name As New FIMANAktienName
                ' One stock record is read per favourite entry, by the entry's name.
                LAktie_Name.ReadAktie(Chart.Name, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                LListe_Aktien_Name.Add(LAktie_Name)
            Next

            'Anzeigen
            CreateDataTable_AKTIEN(LDat_Datum_von, LDat_Datum_heute, FIMANDatenbank.GSQLServer, LListe_Aktien_Name)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Favoriten_auflisten", ex.Message, True, True, False)
        End Try
        'Freigeben
        LbMarkt.Enabled = True
        LbFavoritenKategorien.Enabled = True
        'Page umschalten, falls komplette Liste gedruckt werden soll
        Info_Zeile("", "", "", False)
        'Fortschritt ausschalten
        OKOFF()
    End Sub

    Sub MarktSegment_auflisten(Liste As ListBox, LDat_Datum_von As Date, LDat_Datum_heute As Date)
        Try
            OKON()
            'Anzeigen
            'Sperren
            LbMarkt.Enabled = False
            LbFavoritenKategorien.Enabled = False

            'Daten auslesen
            Dim const_Sql As String
            Dim SSql_Suchbedingung As String
            Dim LStr_Text = Trim(Liste.Text)
            If LStr_Text <> "" Then
                ' Single quotes are doubled so the list text stays inside the SQL string literal.
                Dim LStr_Sql_Text As String = LStr_Text.Replace("'", "''")
                ' Substring match against any of the three segment columns.
                SSql_Suchbedingung = " where SEGMENT like '%" & LStr_Sql_Text & "%' or SEGMENT2 like '%" & LStr_Sql_Text & "%' or SEGMENT3 like '%" & LStr_Sql_Text & "%'" '3-Spalten abfragen
            Else
                ' An empty or blank entry lists every stock in AKTIEN.
                SSql_Suchbedingung = ""
            End If
            const_Sql = "Select * from AKTIEN " & SSql_Suchbedingung & " order by AKTIE"
            Try
                Dim LListeAktien As List(Of FIMANAktienName) = FIMANAktienName.ReadListe(const_Sql, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                'Anzeigen
                CreateDataTable_AKTIEN(LDat_Datum_von, LDat_Datum_heute, FIMANDatenbank.GSQLServer, LListeAktien)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex.Message, True, True, False)
            End Try
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "MarktSegment_auflisten", ex.Message, True, True, False)
        End Try
        'Freigeben
        LbMarkt.Enabled = True
        LbFavoritenKategorien.Enabled = True
        'Page umschalten, falls komplette Liste gedruckt werden soll

        Info_Zeile("", "", "", False)
        'Fortschritt ausschalten
        OKOFF()
    End Sub

    Sub CreateDataTable_AKTIEN(LDou_Datum_von As Date, LDou_Datum_bis As Date, LSQLServer As SQLDatenbank, AktienListe As List(Of FIMANAktienName))
        Try
            'Liste löschen
            LvEntwicklungen.Items.Clear()
            '
            If AktienListe.Count > 0 Then
                ' These are declared outside the loop, but both branches of each read assign price
                ' and date on every pass, so no value carries over from the previous stock.
                Dim LDou_Kurs_von As Double
                Dim LDou_Kurs_bis As Double
                Dim LDat_Kurs_von_datum As Date
                Dim LDat_Kurs_bis_datum As Date
                For intKennung As Integer = 0 To AktienListe.Count - 1
                    'Fortschritt anzeigen
                    Dim Fortschritt As Integer = CInt((intKennung / AktienListe.Count) * 100)
                    FortschrittsAnzeige(Fortschritt)

                    'Daten auslesen
                    Dim AktieName As FIMANAktienName = AktienListe(intKennung)
                    Info_Zeile("INFO", "lese Werte für " & AktieName.AKTIE, "", False)
                    ' The info line is already shown before a stock without a name is skipped.
                    If AktieName.AKTIE = "" Then Continue For

                    'Währung Prüfen, bei EURO Faktor anwenden
                    Dim bolWaehrung As Boolean = True

                    'Erster Kurs Close ermitteln
                    Dim AktieKurs As New FIMANAktienKurs
                    ' The end price is read first, then the start price. Each read fills its own
                    ' price and date.
                    If AktieKurs.ReadIsinWknKuerzelDatum(AktieName.ISIN, AktieName.WKN, AktieName.IntradayYahoo, AktieName.WAEHRUNG, LDou_Datum_bis, 1, LSQLServer, AktieName.SPLITTINGFAKTOR, AktieName.AKTIENART, FIMANMandant.GMandant) Then
                        LDou_Kurs_bis = AktieKurs.KursClose

                        LDat_Kurs_bis_datum = AktieKurs.KursDatum

                        'Indize immer mit Euro Faktor berechnen
                        If AktieName.AKTIENART <> 8 Then
                            If Not AktieKurs.Eurofaktor = 0 Then LDou_Kurs_bis *= AktieKurs.Eurofaktor
                            bolWaehrung = True
                        Else
                            bolWaehrung = False
                        End If
                    Else
                        LDou_Kurs_bis = 0
                        LDat_Kurs_bis_datum = Date.MinValue
                    End If
                    'zweiter Kurs
                    Dim AktieKurs2 As New FIMANAktienKurs
                    If AktieKurs2.ReadIsinWknKuerzelDatum(AktieName.ISIN, AktieName.WKN, AktieName.IntradayYahoo, AktieName.WAEHRUNG, LDou_Datum_von, 1, LSQLServer, AktieName.SPLITTINGFAKTOR, AktieName.AKTIENART, FIMANMandant.GMandant) Then
                        LDou_Kurs_von = AktieKurs2.KursClose
                        LDat_Kurs_von_datum = AktieKurs2.KursDatum
                        'Indize immer mit Euro Faktor berechnen
                        If AktieName.AKTIENART <> 8 Then
                            If Not AktieKurs2.Eurofaktor = 0 Then LDou_Kurs_von *= AktieKurs2.Eurofaktor
                            bolWaehrung = True
                        Else
                            bolWaehrung = False
                        End If
                    Else
                        LDou_Kurs_von = 0
                        LDat_Kurs_von_datum = Date.MinValue
                    End If
                    'Prüfen ob inaktive anzeigen
                    Dim bolAnzeigen As Boolean = False
                    If CbInaktiveAusblenden.Checked = True Then
                        'Daten vorhanden?
                        If LDat_Kurs_von_datum.ToOADate = 0 Or LDat_Kurs_bis_datum.ToOADate = 0 Then
                            bolAnzeigen = False
                        Else
                            bolAnzeigen = True
                            'Nullwerte anzeigen?
                            If CbNullwerte.Checked = True Then
                                ' With both boxes checked, a stock whose price did not change is
                                ' hidden. CbNullwerte is read only inside the inactive filter.
                                If LDou_Kurs_bis - LDou_Kurs_von = 0 Then
                                    bolAnzeigen = False
                                Else
                                    bolAnzeigen = True
                                End If
                            Else
                                bolAnzeigen = True
                            End If
                        End If
                    Else
                        bolAnzeigen = True
                    End If
                    ' Anzeigen
                    If bolAnzeigen = True Then
                        ' Subitem order must match the column headers and the sort types in
                        ' LvEntwicklungen_ColumnClick.
                        Dim li As New ListViewItem(AktieName.AKTIE)
                        li.SubItems.Add(AktieName.ISIN)
                        li.SubItems.Add(Helper.Zahlformat(LDou_Kurs_von, ZAHLFORMAT_ART.ZAHL, False, bolWaehrung, 4))
                        li.SubItems.Add(Format(LDat_Kurs_von_datum, "dd.MM.yyyy"))
                        li.SubItems.Add(Helper.Zahlformat(LDou_Kurs_bis, ZAHLFORMAT_ART.ZAHL, False, bolWaehrung, 4))
                        li.SubItems.Add(Format(LDat_Kurs_bis_datum, "dd.MM.yyyy"))
                        ' Change and percent stay blank when the prices are equal or the start
                        ' price is 0, which also keeps the percent division below from dividing by
                        ' zero. Example: 80 to 100 gives +20 and 25.00 %.
                        If LDou_Kurs_bis <> LDou_Kurs_von And LDou_Kurs_von <> 0 Then
                            li.SubItems.Add(Helper.Zahlformat(LDou_Kurs_bis - LDou_Kurs_von, ZAHLFORMAT_ART.ZAHL, False, bolWaehrung, 4))
                        Else
                            li.SubItems.Add("")
                        End If
                        If LDou_Kurs_bis <> LDou_Kurs_von And LDou_Kurs_von <> 0 Then
                            ' Percent uses two decimals and never a currency sign.
                            li.SubItems.Add(Helper.Zahlformat((LDou_Kurs_bis - LDou_Kurs_von) * 100 / LDou_Kurs_von, ZAHLFORMAT_ART.ZAHL, False, False, 2))
                        Else
                            li.SubItems.Add("")
                        End If
                        li.SubItems.Add(AktieName.WAEHRUNG)
                        'Farbe
                        li.ForeColor = Color.Black
                        ' Equal prices count as a rise. An end price of 0 overrides either colour
                        ' with white.
                        If LDou_Kurs_bis >= LDou_Kurs_von Then
                            li.BackColor = Color.LightGreen
                        Else
                            li.BackColor = Color.Red
                        End If
                        If LDou_Kurs_bis = 0 Then
                            li.BackColor = Color.White
                        End If
                        ' The stock name in Tag is what Helper.Get_TagString passes to the price
                        ' manager on double-click.
                        li.Tag = AktieName.AKTIE
                        li.ToolTipText = AktieName.AKTIE
                        LvEntwicklungen.Items.Add(li)
                    End If
                Next
            End If

        Catch ex As Exception
            ' An error stops the remaining stocks; rows added before it stay in the list.
            Fehler.Anzeige("ERROR", "CreateDataTable_AKTIEN/OLEDB", ex.Message, True, True, False)
        End Try
    End Sub

    Sub Spalten_Beschriftung()
        'Benutzerdefinierten Layout in Spalte 0 ablegen
        LvEntwicklungen.Columns(0).Text = "Name"
        ' Keys must match those written by Spaltenbreite_speichern.
        LvEntwicklungen.Columns(0).Width = Auslesen("Fenster", "AKTIENKURSLISTE_TAB_SPALTE00", 230, 0)
        LvEntwicklungen.Columns(1).Text = "ISIN"
        LvEntwicklungen.Columns(1).Width = Auslesen("Fenster", "AKTIENKURSLISTE_TAB_SPALTE01", 130, 0)
        LvEntwicklungen.Columns(2).Text = "Kurs"
        LvEntwicklungen.Columns(2).Width = Auslesen("Fenster", "AKTIENKURSLISTE_TAB_SPALTE02", 110, 0)
        LvEntwicklungen.Columns(3).Text = "Datum"
        LvEntwicklungen.Columns(3).Width = Auslesen("Fenster", "AKTIENKURSLISTE_TAB_SPALTE03", 92, 0)
        LvEntwicklungen.Columns(4).Text = "Kurs"
        LvEntwicklungen.Columns(4).Width = Auslesen("Fenster", "AKTIENKURSLISTE_TAB_SPALTE04", 110, 0)
        LvEntwicklungen.Columns(5).Text = "Datum"
        LvEntwicklungen.Columns(5).Width = Auslesen("Fenster", "AKTIENKURSLISTE_TAB_SPALTE05", 92, 0)
        LvEntwicklungen.Columns(6).Text = "+/-"
        LvEntwicklungen.Columns(6).Width = Auslesen("Fenster", "AKTIENKURSLISTE_TAB_SPALTE06", 95, 0)
        LvEntwicklungen.Columns(7).Text = "%"
        LvEntwicklungen.Columns(7).Width = Auslesen("Fenster", "AKTIENKURSLISTE_TAB_SPALTE07", 80, 0)
    End Sub
    Sub Spaltenbreite_speichern()
        Dim i As Integer
        With LvEntwicklungen
            ' Only the first eight columns are written, so the currency column's width is not
            ' kept. The key suffix is two digits: i = 3 gives "03", matching the keys read in
            ' Spalten_Beschriftung.
            For i = 0 To 7
                Dim LInt_Status As Integer = Schreiben("Fenster", "AKTIENKURSLISTE_TAB_SPALTE" & Helper.RightS("00" & Helper.Trim(i.ToString), 2), .Columns(i).Width, 0)
            Next
        End With
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub
    Private Sub LbFavoriten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbFavoritenKategorien.SelectedIndexChanged

        ' Kind 2 takes the category number from the selected item's ItemID.
        Aktien_auflisten(LbFavoritenKategorien, 2)
    End Sub

    Private Sub CbInaktiveAusblenden_Click(sender As Object, e As EventArgs) Handles CbInaktiveAusblenden.Click

        ' The zero filter only acts while inactive stocks are hidden, so unchecking this box also
        ' clears and locks it.
        If CbInaktiveAusblenden.Checked = False Then
            CbNullwerte.Checked = False
            CbNullwerte.Enabled = False
        Else
            CbNullwerte.Enabled = True
        End If
    End Sub

    Sub AktienKursverwaltung_aufrufen()
        Try
            Aktien_Kurseverwaltung.TxtSuchen.Text = Helper.Get_TagString(LvEntwicklungen)
            KI.Chat_Eingabe("kursverwaltung")
            Aktien_Kurseverwaltung.Aktie_suchen()
            Aktien_Kurseverwaltung.auflisten(FIMANDatenbank.GSQLServer)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "lvwKursliste_DoubleClick", ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub LvEntwicklungen_DoubleClick(sender As Object, e As EventArgs) Handles LvEntwicklungen.DoubleClick
        AktienKursverwaltung_aufrufen()
    End Sub

    Private Sub LvEntwicklungen_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LvEntwicklungen.ColumnClick
        'Datentyp der Spalten festlegen(lv, Text, Zahl, Datum, ZahlHG)
        Dim ListSortType As New ArrayList(New String() _
                                     {"Text", "Text", "Zahl", "Datum", "Zahl", "Datum", "Zahl", "Zahl", "Text"})
        'Sort
        Helper.ListviewSorter(LvEntwicklungen, sender, e, ListSortType(e.Column).ToString())
    End Sub

End Class
