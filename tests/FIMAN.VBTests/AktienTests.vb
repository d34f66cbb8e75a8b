Imports System.Linq
Imports System.Reflection
Imports FIMAN

' Aktien / Börse: the licence and demo checks in front of the openers and the internet update
' (Online-Kurse, Schnell-Update, the timer's background update). No test reaches an outside host.
Public Class AktienTests

    ' In demo the update (NoFenster, as Schnell-Update and the timer call it) stops before any download.
    <Fact>
    Public Sub InternetUpdate_stoppt_im_Demo()
        Zugriffe_Modul.User_Grundanlage()
        Werbe_Modu.GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO
        Lizenz_Modul.GBoo_Lizenz_Börse = True
        Try
            FIMAN_Professional.InternetUpdate_aufrufen(FIMAN_Professional.AufrufArt.NoFenster, Nothing,
                New FIMANProtokoll With {.LvProtokoll = New ListView}, New ListView, False, False, New Button)
        Finally
            Lizenz_Modul.GBoo_Lizenz_Börse = False
        End Try
        Assert.EndsWith("Im Demo-Modus geht das nicht.", FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.tssInfo.Text)
    End Sub

    ' Without the stock licence the import window does not open.
    <Fact>
    Public Sub KursImport_ohne_Boersenlizenz_oeffnet_nichts()
        Zugriffe_Modul.User_Grundanlage()
        Lizenz_Modul.GBoo_Lizenz_Börse = False
        Aktien_Modul.Kursverwaltung_Import_aufrufen(New ListView, False)
        Assert.Empty(Application.OpenForms.OfType(Of Aktien_Import)())
    End Sub

End Class

' Aktien / Börse on a client: news entered by hand, the security picker, depot prices, price list,
' renaming and dividends.
Public Class AktienDatenTests
    Implements IClassFixture(Of TestMandant)

    Private ReadOnly M As TestMandant

    Public Sub New(Mandant As TestMandant)
        M = Mandant
        ' As the program runs here (LANG=de_DE): the news list reads today's date in German form.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Zugriffe_Modul.User_Grundanlage()
        GBoo_Datenbank_geoeffnet = True
    End Sub

    Private Function Anzahl(Sql As String) As Integer
        Return FIMANDatenbank.Read(Sql, "N", M.Server, M.Mandant)
    End Function

    ' News melden: every item entered by hand is stored (none has a link) and listed in News verwalten.
    <Fact>
    Public Sub Zwei_News_von_Hand_gespeichert_und_gelistet()
        Using Formular As New News_melden_Form
            Formular.Show()
            For Each Inhalt In {"Erste Nachricht", "Zweite Nachricht"}
                Formular.txtKennung.Text = "A1B2C3"
                Formular.RtbInhalt.Text = Inhalt
                Formular.btnSpeichern.PerformClick()
            Next
        End Using
        Assert.Equal(2, Anzahl("SELECT COUNT(*) AS N FROM NEWS"))
        Using Verwalten As New AktienNews_verwalten
            Verwalten.Show()
            Assert.Equal(2, Verwalten.Controls.OfType(Of ListView)().First().Items.Count)
        End Using
    End Sub

    ' Wertpapier auswählen (Depot): a list click and Übernehmen hand on name, WKN and ISIN.
    <Fact>
    Public Sub Aktien_Auswahl_gibt_Name_WKN_ISIN()
        Dim Aktie As New FIMANAktienName With {.AKTIE = "Auswahl AG", .WKN = "AUS123", .ISIN = "DE000AUS1234", .TICKER = "AUS", .SPLITTINGFAKTOR = 1}
        Assert.True(Aktie.Add(M.Server, M.Mandant))
        Dim Takt As New Timer With {.Interval = 500}
        AddHandler Takt.Tick, Sub()
                                  Takt.Stop()
                                  Dim Auswahl = FIMAN.My.MyProject.Forms.Aktien_Auswahl
                                  Auswahl.LbAktien.SelectedIndex = Auswahl.LbAktien.FindStringExact("Auswahl AG")
                                  Auswahl.Anzeigen()
                                  Auswahl.Uebernehmen()
                              End Sub
        Takt.Start()
        ' What the Depot's button takes over, and the identifiers its name box then looks up.
        Dim Gewaehlt = Aktien_Modul.Aktien_Auswahl_Show()
        Assert.Equal("Auswahl AG", Gewaehlt.AKTIE)
        Dim Kennungen = Aktien_Modul.AktienKennungen_ermitteln(Gewaehlt.AKTIE)
        Assert.Equal("AUS123", Kennungen.WKN)
        Assert.Equal("DE000AUS1234", Kennungen.ISIN)
    End Sub

    ' A security quoted in DM (factor 1,95583): price and fees come back as entered after Add, also
    ' after a read record is saved again with ChangeAktie.
    <Fact>
    Public Sub Aktie_in_DM_behaelt_Kurs_und_Gebuehr_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Try
                Assert.True(New FIMANAktienName With {.AKTIE = "DM AG", .WKN = "DMAG01", .ISIN = "DE000DMAG001", .TICKER = "DMAG", .SPLITTINGFAKTOR = 1, .WAEHRUNG = "DM", .KURSWERT = 25.5, .GEB_K_PAUSCHAL = 9.9}.Add(M.Server, M.Mandant))
                Dim A As New FIMANAktienName
                Assert.True(A.ReadAktie("DM AG", M.Server, M.Mandant))
                Assert.Equal({25.5, 9.9}, {Math.Round(A.KURSWERT, 6), Math.Round(A.GEB_K_PAUSCHAL, 6)})
                Assert.True(A.ChangeAktie(M.Server, M.Mandant))
                A = New FIMANAktienName
                Assert.True(A.ReadAktie("DM AG", M.Server, M.Mandant))
                Assert.Equal({25.5, 9.9}, {Math.Round(A.KURSWERT, 6), Math.Round(A.GEB_K_PAUSCHAL, 6)})
            Finally
                FIMANDatenbank.Datenbank_Befehl("Delete From AKTIEN WHERE AKTIE = 'DM AG'", M.Server, M.Mandant)
            End Try
        End Sub)
    End Sub

    ' A price of yesterday for the security, as a download stores it.
    Private Sub Kurs_speichern(Name As String, ISIN As String, Ticker As String, Wert As Double)
        Dim Kurs As New FIMANAktienKurs With {.AKTIENFIRMA = Name, .ISIN = ISIN, .WKN = "", .TICKER = Ticker, .Waehrung = "EUR",
            .SPLITTINGFAKTOR = 1, .KursClose = Wert, .KursDatum = Today.AddDays(-1), .DATUM = Today.AddDays(-1).ToOADate()}
        Assert.True(Kurs.Add(M.Server, M.Mandant))
    End Sub

    ' Depotverwaltung: two holdings of one company name with their own ISIN each get their own price.
    <Fact>
    Public Sub Depot_zeigt_je_Wertpapier_gleichen_Namens_seinen_Kurs()
        For i = 1 To 2
            Kurs_speichern("Gleich AG", "DE000GLEICH" & i, "", 10 * i)
            Dim Bestand As New FIMANAktienDepot With {.Aktienfirma = "Gleich AG", .ISIN = "DE000GLEICH" & i, .WKN = "", .Kuerzel = "",
                .Vermittler = "", .Info = "", .WAEHRUNG = "EUR", .Anzahl = 1, .Splittingfaktor = 1}
            Assert.True(Bestand.Add(M.Server, M.Mandant))
        Next
        Dim Kurse = FIMANAktienDepot.ReadListe(M.Server, False, 0, M.Mandant, "").Where(Function(A) A.Aktienfirma = "Gleich AG")
        Assert.Equal({10.0, 20.0}, Kurse.Select(Function(A) A.KurswertHeute).OrderBy(Function(W) W))
    End Sub

    ' Kursverwaltung: renaming a security renames its prices; the prices of a security known only by
    ' its ticker are listed.
    <Fact>
    Public Sub Kurse_umbenennen_und_nur_mit_Ticker_listen()
        Kurs_speichern("Alt AG", "DE000ALTAG01", "", 5)
        Assert.True(New FIMANAktienKurs().ChangeName("Neu AG", "Alt AG", M.Server, M.Mandant))
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM AKTIENKURSE WHERE AKTIENFIRMA='Neu AG'"))
        Kurs_speichern("Ticker Inc", "", "TKI", 7)
        Dim Aktie As New FIMANAktienName With {.AKTIE = "Ticker Inc", .WKN = "", .ISIN = "", .TICKER = "TKI", .IntradayYahoo = ""}
        Assert.Equal(7.0, FIMANAktienKurs.ReadListe(M.Server, "", Aktie, Today.AddDays(-7).ToOADate(), Today.ToOADate(), False, M.Mandant).Single().KursClose)
    End Sub

    ' Kursverwaltung, Dividende: the same dividend entered twice is stored once; a security with neither
    ' WKN nor ISIN lists no dividends.
    <Fact>
    Public Sub Dividende_doppelt_einmal_gespeichert_und_ohne_WKN_ISIN_leer()
        For i = 1 To 2
            Dim Dividende As New FIMANAktienDividende With {.AktienFirma = "Dividenden AG", .ISIN = "DE000DIVAG01", .WKN = "", .TICKER = "",
                .Dividende = 1.5, .Datum = Today, .DatumEintrag = Now, .Jahr = Today.Year, .Monat = Today.Month, .Waehrung = "EUR",
                .PROVIDER = "", .Info = "manuell", .Link = "", .UID = "D" & Guid.NewGuid.ToString}
            Assert.Equal(i = 1, Dividende.Add(M.Server, M.Mandant))
        Next
        Assert.Equal(1, Anzahl("SELECT COUNT(*) AS N FROM DIVIDENDE WHERE ISIN='DE000DIVAG01'"))
        Assert.Empty(FIMANAktienDividende.ReadListe(M.Server, New FIMANAktienName With {.WKN = "", .ISIN = ""}, False, M.Mandant))
    End Sub

    ' A name that no security carries gives no record, so callers take their "not found" way.
    <Fact>
    Public Sub Unbekannter_Name_gibt_keinen_Stammsatz()
        Assert.Null(Aktien_Modul.Aktienname_readAktie("Niemand AG", M.Server))
    End Sub

    ' Kurs-Import asking for each new security: one with a WKN but no name makes no master record.
    <Fact>
    Public Sub Import_ohne_Namen_legt_keinen_Stammsatz_an()
        Aktien_Modul.GBoo_Import_NeuAnlage_alle = False
        Dim Vorher = Anzahl("SELECT COUNT(*) AS N FROM AKTIEN")
        Aktien_Modul.AktienStamm_NeuAnlage(New FIMANAktienName With {.AKTIE = "", .WKN = "OHNE01", .ISIN = "", .TICKER = ""}, New FIMANAktienKurs,
            "", 0, New FIMANProtokoll With {.LvProtokoll = New ListView}, M.Server)
        Assert.Equal(Vorher, Anzahl("SELECT COUNT(*) AS N FROM AKTIEN"))
    End Sub

    ' Depotverwaltung: a holding bought at 0 keeps every value under its own heading (currency in the last column).
    <Fact>
    Public Sub Depotzeile_ohne_Kaufkurs_behaelt_ihre_Spalten()
        Dim Liste As New ListView
        Aktien_Modul.Depot_auflisten_ListView(New FIMANAktienDepot With {.Aktienfirma = "Geschenkt AG", .Anzahl = 10, .Ausgabekurs = 0, .KurswertHeute = 12,
            .Kaufdatum = Today.AddDays(-30).ToOADate(), .WAEHRUNG = "EUR"}, "", "", 0, 120, 0, 0, Liste, Nothing)
        Assert.Equal("EUR", Liste.Items(0).SubItems(18).Text)
    End Sub

    ' The ECB exchange rates with the program in English: the feed's 1.0823 is stored as 1.0823.
    <Fact>
    Public Sub Waehrungskurse_der_EZB_auf_Englisch_unveraendert()
        Dim Datei = M.Verzeichnis & "eurofxref-daily.xml"
        IO.File.WriteAllText(Datei, "<Envelope><Cube><Cube time=""2024-05-02""><Cube currency=""USD"" rate=""1.0823""/></Cube></Cube></Envelope>")
        FIMANParameter.Set_Parameter_Mandant_DB("WaehrungsanbieterECBLink", "WaehrungsanbieterECBLink", Datei, M.Server, M.Mandant)
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Assert.True(FIMANWaehrungskurse.Aufruf_WährungsKurse(M.Server, M.Mandant) > 0)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        End Try
        Assert.Equal(10823, Anzahl("SELECT CAST(Kurs * 10000 AS INT) AS N FROM AKTIENKURSE WHERE KUERZEL = 'EURUSD'"))
    End Sub

    ' Aktien-KI: a close of 200, then 100 after a split 1:2, is no fall over periods of 3 days.
    <Fact>
    Public Sub KI_meldet_nach_Splitting_keinen_Kursrueckgang()
        Assert.True(New FIMANAktienName With {.AKTIE = "KI Split AG", .WKN = "KISP01", .ISIN = "DE000KISP001", .WAEHRUNG = "EUR", .SPLITTINGFAKTOR = 2}.Add(M.Server, M.Mandant))
        For Each Tag In {2, 1}
            Assert.True(New FIMANAktienKurs With {.AKTIENFIRMA = "KI Split AG", .ISIN = "DE000KISP001", .WKN = "KISP01", .TICKER = "", .Waehrung = "EUR",
                .SPLITTINGFAKTOR = 3 - Tag, .KursClose = 100 * Tag, .KursDatum = Today.AddDays(-Tag), .DATUM = Today.AddDays(-Tag).ToOADate()}.Add(M.Server, M.Mandant))
        Next
        Assert.True(New FIMANAktienKI With {.Gesellschaft = "KI Split AG", .Pruefungsdatum = Today.AddYears(-1), .KursschwankungPlus = 5, .KursschwankungMinus = 5,
            .Zeitraum1 = 1, .Zeitraum2 = 1, .Zeitraum3 = 1, .Befehl1 = "", .Befehl2 = "", .Befehl3 = ""}.Add(M.Server, M.Mandant))
        KI.AktienkurseKI_pruefen(New ListView)
        Assert.DoesNotContain(FIMANKIAktivitaeten.Liste(M.Server, M.Mandant), Function(A) A.Objekt = "KI Split AG")
    End Sub

End Class

' Börse behind the stock licence: Depotverwaltung (buy after a sale, sale price, export, development,
' the ribbon's three action buttons), Kursverwaltung, the Kurs-Import window and Börse heute.
Public Class DepotTests
    Implements IClassFixture(Of TestMandant), IDisposable

    Public Sub New(M As TestMandant)
        Lizenz_Modul.Lizenz_Laden()
        Zugriffe_Modul.User_Grundanlage()
        Lizenz_Modul.GBoo_Lizenz_Börse = True
        ' The client's database settings as the database wizard saves them (the depot opens the database from them).
        FIMANMandant.GStr_Mandant_Name = M.Mandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(M.Server, FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.NotifyIcon1)
        ' The currency names and factors, as loading a client reads them.
        FIMANParameter.Parameter_Währung_Laden(FENROLOR.INI.INI_Mandanten_Namen(FIMANMandant.GMandant), M.Server)
        Programmfenster.Zeigen()
        Aktien_Modul.AktienDepot_Datenbank_aufrufen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Lizenz_Modul.GBoo_Lizenz_Börse = False
        Programmfenster.Schliessen()
    End Sub

    ' The depot's holdings that are not sold, by company.
    Private Shared Function Bestand() As Dictionary(Of String, FIMANAktienDepot)
        Return FIMANAktienDepot.ReadListe(FIMANDatenbank.GSQLServer, False, 0, FIMANMandant.GMandant, "").ToDictionary(Function(A) A.Aktienfirma)
    End Function

    Private Shared Sub Eintragen(D As Aktien_Depot, Name As String)
        D.TxtGesellschaft.Text = Name : D.txtWaehrung.Text = "EUR" : D.txtAnzahl.Text = "10" : D.txtKaufkurs.Text = "50"
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E2HINZUFUEGEN)
    End Sub

    ' A holding entered as sold (sold mark and sale price), then "neuen Kauf beginnen" and a new buy.
    <Fact>
    Public Sub Kauf_nach_Verkauf_ist_nicht_verkauft()
        Dim D = FIMAN.My.MyProject.Forms.Aktien_Depot
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E1NEU)
        D.chkWertIstVerkauft.Checked = True : D.Text2.Text = "60"
        Eintragen(D, "Erste AG")
        Assert.False(Bestand().ContainsKey("Erste AG"))
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E1NEU)
        Eintragen(D, "Zweite AG")
        Assert.Equal(0.0, Bestand()("Zweite AG").Verkaufspreis)
    End Sub

    ' Lists all securities (Suchen, alle Werte) and picks one by name, as a click in the list does.
    Private Shared Sub Waehlen(K As Aktien_Kurseverwaltung, Name As String)
        K.btnSuchen.PerformClick()
        K.BtnServiceMenueAlleWerteSuchen.PerformClick()
        K.LbAktienliste.SelectedIndex = K.LbAktienliste.FindStringExact(Name)
        GetType(Aktien_Kurseverwaltung).GetMethod("LbAktienliste_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(K, {K.LbAktienliste, EventArgs.Empty})
    End Sub

    Private Shared Function Anzahl(Sql As String) As Integer
        Return FIMANDatenbank.Read("SELECT COUNT(*) AS N FROM " & Sql, "N", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
    End Function

    ' Verkaufen with the price typed the German way: 13,50 is stored as 13.5.
    <Fact>
    Public Sub Verkauf_zu_13_50_speichert_13_5()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Dim D = FIMAN.My.MyProject.Forms.Aktien_Depot
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E1NEU)
        Eintragen(D, "Verkauf AG")
        D.LvAktien.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Verkauf AG").Selected = True
        GetType(Aktien_Depot).GetMethod("LvAktien_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(D, {D.LvAktien, EventArgs.Empty})
        D.TcPreise.SelectedTab = D.TpVerkaufspreise
        D.Text2.Text = "13,50"
        D.btnVerkaufen.PerformClick()
        Assert.Equal(1, Anzahl("AKTIEN_DEPOT WHERE AKTIENFIRMA='Verkauf AG' AND VERKAUFSPREIS=13.5"))
    End Sub

    ' Daueraufträge: a savings plan added with its amount typed the German way keeps the cents, 12,50 is 12.5.
    <Fact>
    Public Sub Dauerauftrag_zu_12_50_speichert_12_5()
        Dim Pfad = FIMANParameter.GStr_Fonds_Pfad
        FIMANParameter.GStr_Fonds_Pfad = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & "/"
        IO.Directory.CreateDirectory(FIMANParameter.GStr_Fonds_Pfad)
        Try
            FIMAN.My.MyProject.Forms.Aktien_Depot.Command14_Click()
            Dim D = FIMAN.My.MyProject.Forms.Aktien_Depot_Daueraufträge
            D.BtnNeu.PerformClick()
            D.TxtBezeichnung.Text = "Sparplan Komma" : D.TxtSumme.Text = "12,50"
            D.BtnHinzufuegen.PerformClick()
            D.Close()
        Finally
            IO.Directory.Delete(FIMANParameter.GStr_Fonds_Pfad, True)
            FIMANParameter.GStr_Fonds_Pfad = Pfad
        End Try
        Assert.Equal(12.5, Aktien_Modul.T_Aktien_DauerSparen.First(Function(P) P.NAME = "Sparplan Komma").SPAR_BETRAG)
    End Sub

    ' Export speichern → Aktiendepot writes the file and reports success.
    <Fact>
    Public Sub Export_Aktiendepot_meldet_Erfolg()
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E1NEU)
        Eintragen(FIMAN.My.MyProject.Forms.Aktien_Depot, "Export AG")
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E5LVSOFORTANZEIGE)
        Dim A = Application.OpenForms.OfType(Of Export_Dateien_Assistent)().Single()
        Dim Ordner = IO.Path.GetTempPath() & IO.Path.GetRandomFileName() & "/"
        IO.Directory.CreateDirectory(Ordner)
        A.Command1.PerformClick()
        A.chkAktiendepot.Checked = True : A.txtPfad.Text = Ordner
        A.btnWeiter.PerformClick()
        Assert.EndsWith("Depotverwaltung wurde exportiert", FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.tssInfo.Text)
        Assert.Contains("Export AG;", IO.File.ReadAllText(IO.Directory.GetFiles(Ordner).Single()))
    End Sub

    ' Depot-Entwicklung lists a holding whose security was typed in and is not in the master data.
    <Fact>
    Public Sub Entwicklung_mit_getipptem_Wertpapier()
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E1NEU)
        Eintragen(FIMAN.My.MyProject.Forms.Aktien_Depot, "Getippt AG")
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E7LVABSCHLUSSANZEIGE)
        Dim E = FIMAN.My.MyProject.Forms.Aktien_Depot_Entwicklung
        E.btnWertentwicklungDatum.PerformClick()
        E.btnWertentwicklungDatumAbfrageWeiter.PerformClick()
        Assert.Contains(E.LvAktien.Items.Cast(Of ListViewItem)(), Function(i) i.Text = "Getippt AG")
    End Sub

    ' A security made with the Start tab's Neu and Hinzufügen, listed by 'Alle Werte suchen' with an
    ' empty search, a quote added and deleted on Historische Kurse, then the security deleted.
    <Fact>
    Public Sub Kursverwaltung_Wert_und_Kurs_anlegen_listen_loeschen()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Neu)
        Assert.True(H.rbHinzufuegen.Visible AndAlso H.rbLoeschen.Visible)
        K.TxtAktie.Text = "Kurs AG" : K.txtISIN.Text = "DE000KURS001"
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen)
        Waehlen(K, "Kurs AG")
        K.TcKursverwaltung.SelectedTab = K.TpHistorischeKurse
        K.txtClose.Text = "12,34"
        ' The portal copy can't load here ("falsche Url."); the quote is stored all the same.
        Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.Yes, Sub() Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen))
        Assert.Equal(1, Anzahl("AKTIENKURSE WHERE ISIN='DE000KURS001' AND KURS=12.34"))
        K.LvKursliste.Items(0).Selected = True
        Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.Yes, Sub() Kursverwaltung_Ribbon_Auswertung(Auswahl.Löschen))
        Assert.Equal(0, Anzahl("AKTIENKURSE WHERE ISIN='DE000KURS001'"))
        K.TcKursverwaltung.SelectedTab = K.TpStammdaten
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Löschen)
        Assert.Equal(0, Anzahl("AKTIEN WHERE ISIN='DE000KURS001'"))
    End Sub

    ' Suchen nach Suchname lists the security whose search name holds the term, Suchen nach Ticker2 the one whose second ticker does.
    <Fact>
    Public Sub Kursverwaltung_sucht_nach_Suchname_und_Ticker2()
        Dim Wert As New FIMANAktienName With {.AKTIE = "Suchname AG", .WKN = "SUCH01", .ISIN = "DE000SUCH001", .SUCHNAME = "Findmich", .TICKER2 = "TZWO", .SPLITTINGFAKTOR = 1}
        Assert.True(Wert.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung
        For Each Suche In {("ndmi", K.BtnServiceMenueSuchnameSuchen), ("ZW", K.BtnServiceMenueTicker2Suchen)}
            K.btnSuchen.PerformClick()
            Meldung.MitDialog(Sub(Fo)
                                  Dim S = TryCast(Fo, Global.FIMAN.Suche)
                                  If S Is Nothing Then Exit Sub
                                  S.TxtSuchbegriff.Text = Suche.Item1
                                  S.btnSuchen.PerformClick()
                              End Sub, Sub() Suche.Item2.PerformClick())
            Assert.Equal({"Suchname AG"}, K.LbAktienliste.Items.Cast(Of Object).Select(Function(i) K.LbAktienliste.GetItemText(i)))
        Next
    End Sub

    ' A security whose AKTIEN row holds a 52-week high and low with their dates shows them under
    ' "52 Wochen" on Historische Kurse, saving the security (Ändern) keeps them, and a new one does not take them over.
    <Fact>
    Public Sub Kursverwaltung_zeigt_und_behaelt_52_Wochen()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Neu)
        K.TxtAktie.Text = "Hoch Tief AG" : K.txtISIN.Text = "DE000HOCH001"
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen)
        Dim Wert = Aktien_Modul.Aktienname_readAktie("Hoch Tief AG", FIMANDatenbank.GSQLServer)
        Wert.MAX52 = 120.5 : Wert.DATUM_MAX = New Date(2026, 3, 2).ToOADate()
        Wert.MIN52 = 80.25 : Wert.DATUM_MIN = New Date(2025, 11, 3).ToOADate()
        Assert.True(Wert.ChangeAktie(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Waehlen(K, "Hoch Tief AG")
        K.TcKursverwaltung.SelectedTab = K.TpHistorischeKurse
        Assert.Equal({Helper.Zahlformat(120.5, ZAHLFORMAT_ART.KURSE), "02.03.2026", Helper.Zahlformat(80.25, ZAHLFORMAT_ART.KURSE), "03.11.2025"},
                     {K.lblHoch52.Text, K.lblHoch52Datum.Text, K.lblTief52.Text, K.lblTief52Datum.Text})
        K.TcKursverwaltung.SelectedTab = K.TpStammdaten
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Ändern)
        Wert = Aktien_Modul.Aktienname_readAktie("Hoch Tief AG", FIMANDatenbank.GSQLServer)
        Assert.Equal({120.5, New Date(2026, 3, 2).ToOADate(), 80.25, New Date(2025, 11, 3).ToOADate()}, {Wert.MAX52, Wert.DATUM_MAX, Wert.MIN52, Wert.DATUM_MIN})
        ' A security begun with Neu after it does not take them over.
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Neu)
        K.TxtAktie.Text = "Neu AG" : K.txtISIN.Text = "DE000NEU0001"
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen)
        Assert.Equal(0.0, Aktien_Modul.Aktienname_readAktie("Neu AG", FIMANDatenbank.GSQLServer).MAX52)
    End Sub

    ' Kursverwaltung: a security stored without a split factor, shown after one with factor 2, offers 1
    ' as the split factor of a new price.
    <Fact>
    Public Sub Kursverwaltung_Splitting_1_nach_Wert_mit_Splitting_2()
        For Each Wert In {New FIMANAktienName With {.AKTIE = "Split AG", .WKN = "SPLT01", .ISIN = "DE000SPLT001", .SPLITTINGFAKTOR = 2},
                          New FIMANAktienName With {.AKTIE = "Ohne Split AG", .WKN = "OSPL01", .ISIN = "DE000OSPL001", .SPLITTINGFAKTOR = 0}}
            Assert.True(Wert.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Next
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung
        Waehlen(K, "Split AG")
        Waehlen(K, "Ohne Split AG")
        Assert.Equal(Helper.Zahlformat(1, 0, False, Nothing, 4), K.txtSplittingfaktorKurs.Text)
    End Sub

    ' A security shown (Erst AG), then Neu and Hinzufügen of another (Dann AG), a field changed and Ändern:
    ' the added security's row changes, the one shown before keeps its name and ISIN.
    <Fact>
    Public Sub Kursverwaltung_aendert_nach_Hinzufuegen_den_neuen_Wert()
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Neu)
        K.TxtAktie.Text = "Erst AG" : K.txtISIN.Text = "DE000ERST001"
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen)
        Waehlen(K, "Erst AG")
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Neu)
        K.TxtAktie.Text = "Dann AG" : K.txtISIN.Text = "DE000DANN001"
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen)
        K.txtInfo.Text = "geändert"
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Ändern)
        Assert.Equal(1, Anzahl("AKTIEN WHERE AKTIE='Dann AG' AND ISIN='DE000DANN001' AND INFO='geändert'"))
        Assert.Equal(1, Anzahl("AKTIEN WHERE AKTIE='Erst AG' AND ISIN='DE000ERST001'"))
    End Sub

    ' Adds a share and opens Kurs-Export (Kursverwaltung → Suchen → Export Kursliste) with shares ticked.
    Private Shared Function KursExport(Name As String, WKN As String) As AktienKurse_Export
        Dim Aktie As New FIMANAktienName With {.AKTIE = Name, .WKN = WKN, .ISIN = "DE000" & WKN & "1", .SPLITTINGFAKTOR = 1}
        Aktie.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung
        K.btnSuchen.PerformClick()
        K.BtnServiceMenueExportKurslisteErstellen.PerformClick()
        Dim E = FIMAN.My.MyProject.Forms.AktienKurse_Export
        E.chkAktienArtAktie.Checked = True
        Return E
    End Function

    ' Kurs-Export writes the file typed into its Exportdatei box.
    <Fact>
    Public Sub KursExport_schreibt_in_getippte_Datei()
        Dim E = KursExport("Export Kurs AG", "EXPK01")
        Dim Datei = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName(), "kurse_export.csv")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Datei))
        E.TextBox1.Text = Datei
        E.Command1.PerformClick()
        E.Close()
        Assert.Contains("EXPK01;", IO.File.ReadAllText(Datei))
    End Sub

    ' After Pfad wählen and a folder, Kurs-Export writes into that folder under its default name Export.txt.
    <Fact>
    Public Sub KursExport_schreibt_nach_Pfad_waehlen_in_den_Ordner()
        Dim E = KursExport("Ordner Kurs AG", "EXPK02")
        Dim Ordner = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Meldung.MitDialog(Sub(Fo)
                              Dim P = TryCast(Fo, Einstellungen_Pfadauswahl)
                              If P Is Nothing Then Exit Sub
                              P.VerzeichnisseAuflisten1.Verzeichnis = Ordner
                              P.btnUebernehmen.PerformClick()
                          End Sub, Sub() E.Button7.PerformClick())
        E.Command1.PerformClick()
        E.Close()
        Assert.Contains("EXPK02;", IO.File.ReadAllText(IO.Path.Combine(Ordner, "Export.txt")))
    End Sub

    ' The import window opens tall enough to reach 'Übernahme in Stammdaten'.
    <Fact>
    Public Sub Kursimport_zeigt_Uebernahme_in_Stammdaten()
        Aktien_Modul.Kursverwaltung_Import_aufrufen(New ListView, False)
        Dim I = Application.OpenForms.OfType(Of Aktien_Import)().Single()
        Assert.True(I.chkUebernahmeInStammdaten.Parent.Bottom <= I.ClientSize.Height)
    End Sub

    ' Börse heute's list editor opens tall enough to reach 'Mini Charts hinzufügen'.
    <Fact>
    Public Sub Boerse_heute_Einstellungen_zeigt_Mini_Charts_hinzufuegen()
        Using E As New Aktien_BoerseHeute_Einstellungen
            E.Show()
            Assert.True(E.btnMiniChartsHinzufuegen.Parent.Top + E.btnMiniChartsHinzufuegen.Bottom <= E.ClientSize.Height)
        End Using
    End Sub

    ' Börse heute's list editor: a click on the Stelen list where no entry stands, then Löschen, deletes none.
    <Fact>
    Public Sub Boerse_heute_Loeschen_ohne_Auswahl_loescht_nichts()
        Using E As New Aktien_BoerseHeute_Einstellungen
            E.Show()
            For Each Name In {"Stele A", "Stele B"}
                Dim Aktie As New FIMANAktienName With {.AKTIE = Name, .WKN = "", .ISIN = "DE000" & Name.Last(), .SPLITTINGFAKTOR = 1}
                Aktie.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                E.Favoriten_hinzufuegen(5, 20, 2, Aktie)
            Next
            Dim Vorher = E.lbStelen.Items.Cast(Of String).ToList()
            E.lbStelen.SelectedIndex = -1
            GetType(Aktien_BoerseHeute_Einstellungen).GetMethod("lbStelen_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(E, {E.lbStelen, EventArgs.Empty})
            E.btnStelenWertDelete.PerformClick()
            Assert.Equal(Vorher, E.lbStelen.Items.Cast(Of String))
        End Using
    End Sub

    ' Charts Gestern draws the mini-chart list's security with yesterday's intraday prices.
    <Fact>
    Public Sub Boerse_heute_zeichnet_Charts_von_gestern()
        Dim Aktie As New FIMANAktienName With {.AKTIE = "Chart AG", .WKN = "CHRT01", .ISIN = "DE000CHRT001", .SPLITTINGFAKTOR = 1}
        Aktie.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Aktie.ReadISIN("DE000CHRT001", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        For Each Stunde In {9, 12, 15}
            Dim Kurs As New KursWert With {.NR_AKTIE = Aktie.NR, .AKTIE = "Chart AG", .WKN = "", .ISIN = "", .DATUM = Today.AddDays(-1).AddHours(Stunde), .KURSCLOSE = 10 + Stunde / 10, .SPLITTINGFAKTOR = 1}
            Kurs.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Next
        Using E As New Aktien_BoerseHeute_Einstellungen
            E.Show()
            E.Favoriten_hinzufuegen(3, 20, 2, Aktie)
            E.Close()
        End Using
        Aktien_Modul.Boerse_heute_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim B = FIMAN.My.MyProject.Forms.Aktien_BoerseHeute
        B.Aktualisieren()
        B.RbChartsGestern.PerformClick()
        Dim Grafik = B.PanBoerseHeute.Controls.OfType(Of Panel)().SelectMany(Function(P) P.Controls.OfType(Of DataVisualization.Charting.Chart)())
        Assert.Equal(3, Grafik.Single(Function(C) C.Series("Kurs").Points.Count > 0).Series("Kurs").Points.Count)
    End Sub

    ' Kurse einrichten: the link "Charts auswählen" opens the chart list, not the list editor.
    <Fact>
    Public Sub Kurse_einrichten_Charts_auswaehlen_oeffnet_die_Kurscharts()
        Dim Geoeffnet As New List(Of String)
        Using A As New AktienKurse_EinzelAbfrage_Assistent
            A.Show()
            Meldung.MitDialog(Sub(Fo)
                                  Geoeffnet.Add(Fo.Name)
                                  Fo.Close()
                              End Sub, Sub() GetType(AktienKurse_EinzelAbfrage_Assistent).GetMethod("lilFunktion2_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(A, {A.lilFunktion2, Nothing}))
        End Using
        Assert.Equal({"Aktien_Intraday_KursCharts_verwalten"}, Geoeffnet)
    End Sub

    ' Börse heute: a mini chart of a last price of 52 against a previous close of 50 shows a change of 4 %.
    <Fact>
    Public Sub Boerse_heute_Mini_Chart_zeigt_Prozent()
        Dim Aktie As New FIMANAktienName With {.AKTIE = "Heute AG", .WKN = "HEUT01", .ISIN = "DE000HEUT001", .SPLITTINGFAKTOR = 1}
        Aktie.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Aktie.ReadISIN("DE000HEUT001", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        For Each Stunde In {9, 15}
            Dim Kurs As New KursWert With {.NR_AKTIE = Aktie.NR, .AKTIE = "Heute AG", .WKN = "", .ISIN = "", .DATUM = Today.AddHours(Stunde), .KURSCLOSE = If(Stunde = 15, 52, 51), .SPLITTINGFAKTOR = 1}
            Kurs.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Next
        Aktien_Modul.Boerse_heute_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim B = FIMAN.My.MyProject.Forms.Aktien_BoerseHeute
        B.RbChartsGestern.PerformClick()
        B.Chart_zeichnen_ausDB(1, Aktie.NR, "Heute AG", 1, Today, 50)
        Dim Texte = B.PanBoerseHeute.Controls.OfType(Of Panel)().SelectMany(Function(P) P.Controls.OfType(Of Label)()).Select(Function(L) L.Text)
        Assert.Contains("(" & Helper.Zahlformat(4, ZAHLFORMAT_ART.WKN, False, False, 2) & " % )", Texte)
    End Sub

    <Fact>
    Public Sub Export_Wertentwicklung_Uebersicht_oeffnen()
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E5LVSOFORTANZEIGE)
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E7LVABSCHLUSSANZEIGE)
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E10LVOHNESALDENANZEIGE)
        Dim Offen = Application.OpenForms.Cast(Of Form).Where(Function(F) F.Visible).Select(Function(F) F.Name).ToList()
        Assert.Contains("Export_Dateien_Assistent", Offen)
        Assert.Contains("Aktien_Depot_Entwicklung", Offen)
        Assert.Contains("Aktien_Depot_Limits", Offen)
    End Sub

    ' Kursvergleich: Drucken lays the chart of the compared security on the preview page, whole.
    <Fact>
    Public Sub Kursvergleich_Drucken_zeichnet_den_Chart()
        Dim Aktie As New FIMANAktienName With {.AKTIE = "Vergleich AG", .WKN = "VERG01", .ISIN = "DE000VERG001", .SPLITTINGFAKTOR = 1, .WAEHRUNG = "EUR"}
        Aktie.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Dim D = FIMAN.My.MyProject.Forms.AktienKurse_Doppel_Charts
        Aktien_Modul.ChartVergleich_aufrufen()
        For Tag = 1 To 5
            Dim Kurs As New FIMANAktienKurs With {.AKTIENFIRMA = "Vergleich AG", .ISIN = "DE000VERG001", .WKN = "VERG01", .TICKER = "", .Waehrung = D.cboWaehrung.Text,
                .SPLITTINGFAKTOR = 1, .KursClose = 10 + Tag, .KursDatum = Today.AddDays(-Tag), .DATUM = Today.AddDays(-Tag).ToOADate()}
            Kurs.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Next
        D.DtpDatum.Value = Today.AddDays(-8)
        D.Add("Vergleich AG")
        D.Berechnen()
        Assert.True(D.ChVergleich.Series("Vergleich AG").Points.Count > 0)
        Dim Seite As Bitmap = Nothing
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Einstellungen_Drucker Then DirectCast(Fo, Einstellungen_Drucker).BtnWeiter.PerformClick()
                              If TypeOf Fo Is PrintPreviewDialog Then Seite = DruckenTests.Erste_Vorschauseite(DirectCast(Fo, PrintPreviewDialog))
                          End Sub, Sub() D.DoppelCharts_drucken())
        D.Close()
        ' Across, as the print settings say; the chart's black area stands on the page, not cut off at its edge.
        Assert.True(Seite.Width > Seite.Height)
        Dim Schwarz = Function(x As Integer, y As Integer) Seite.GetPixel(x, y).GetBrightness() < 0.05F
        Assert.True(Enumerable.Range(0, Seite.Height \ 4).Count(Function(y) Schwarz(Seite.Width \ 2, y * 4)) > 20)
        Assert.False(Enumerable.Range(0, Seite.Height).Any(Function(y) Schwarz(Seite.Width - 1, y)))
    End Sub

    ' A price of 25,50 added under Historische Kurse is the current price on Stammdaten, and Ändern
    ' stores it as the security's KURSWERT.
    <Fact>
    Public Sub Kursverwaltung_zeigt_und_speichert_aktuellen_Kurs()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Neu)
        K.TxtAktie.Text = "Muster AG" : K.txtWKN.Text = "MUST01" : K.txtISIN.Text = "DE000MUST001"
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen)
        Waehlen(K, "Muster AG")
        K.TcKursverwaltung.SelectedTab = K.TpHistorischeKurse
        K.txtClose.Text = "25,50"
        Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.Yes, Sub() Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen))
        K.TcKursverwaltung.SelectedTab = K.TpStammdaten
        Waehlen(K, "Muster AG")
        Assert.Equal("25,50", K.LblKursAktuell.Text)
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Ändern)
        Assert.Equal(1, Anzahl("AKTIEN WHERE ISIN='DE000MUST001' AND KURSWERT=25.5"))
    End Sub

    ' Online Kurse in the full version on a client where no opening time was chosen: the update is
    ' postponed with the program's own message.
    <Fact>
    Public Sub Online_Kurse_ohne_Oeffnungszeit_wird_verschoben()
        Dim Demo = Werbe_Modu.GEnu_Demo
        Werbe_Modu.GEnu_Demo = ENUM_DEMO_STATUS.STATUS0VOLLVERSION
        Try
            FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.rbOnlineKurse.PerformClick()
        Finally
            Werbe_Modu.GEnu_Demo = Demo
        End Try
        Assert.EndsWith("Die Aktualisierung wird später durchgeführt, da derzeit andere Berechnungen laufen.", FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.tssInfo.Text)
    End Sub

    ' The timer's minute update in the full version while no client is loaded yet (Start-Assistent,
    ' Mandanten Auswahl, the client's database wizard): no window opens of its own accord.
    <Fact>
    Public Sub Minuten_Update_vor_dem_Mandanten_oeffnet_keinen_Assistenten()
        Dim Demo = Werbe_Modu.GEnu_Demo, Mandant = FIMANMandant.GMandant, Name = FIMANMandant.GStr_Mandant_Name
        Dim Ordner = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & "/"
        IO.Directory.CreateDirectory(Ordner)
        FIMANMandant.GMandant = New FIMANMandant With {.Name = "", .Datenpfad = Ordner, .Boot_EigeneDateien = Ordner, .ProgrammName = Mandant.ProgrammName, .ProgrammNameZusatz = ""}
        FIMANMandant.GStr_Mandant_Name = ""
        FIMAN_DB.GBoo_Datenbank_geoeffnet = False
        Werbe_Modu.GEnu_Demo = ENUM_DEMO_STATUS.STATUS0VOLLVERSION
        Dim Fenster As New List(Of String)
        Try
            Meldung.MitDialog(Sub(Fo)
                                  Fenster.Add(Fo.Name)
                                  Fo.Close()
                              End Sub, Sub() Programmfenster.Klick(FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm, "TimerDemoUndKurse_Tick"))
        Finally
            Werbe_Modu.GEnu_Demo = Demo
            FIMANMandant.GMandant = Mandant
            FIMANMandant.GStr_Mandant_Name = Name
            FIMAN_DB.GBoo_Datenbank_geoeffnet = True
            IO.Directory.Delete(Ordner, True)
        End Try
        Assert.Empty(Fenster)
    End Sub

    ' The update's category download reads its address from the Homepage settings: pointed at a web
    ' server on this machine, the categories it serves are stored and listed in Kursverwaltung.
    <Fact>
    Public Sub Kategorien_Download_von_der_Adresse_der_Homepage_Einstellungen()
        Dim Frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Frei.Start() : Dim Port = CType(Frei.LocalEndpoint, Net.IPEndPoint).Port : Frei.Stop()
        Dim Dienst As New Net.HttpListener
        Dienst.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Dienst.Start()
        Dienst.BeginGetContext(Sub(R)
                                   Dim Anfrage = Dienst.EndGetContext(R)
                                   Dim Inhalt = Text.Encoding.UTF8.GetBytes("{""kategorien"":[{""kategorie"":{""NR"":""101"",""NAME"":""Technologie""}},{""kategorie"":{""NR"":""102"",""NAME"":""Rohstoffe""}}]}")
                                   Anfrage.Response.OutputStream.Write(Inhalt, 0, Inhalt.Length)
                                   Anfrage.Response.Close()
                               End Sub, Nothing)
        Dim Ini = FENROLOR.Konstante.BootPfad() & FENROLOR.Konstanten.INI_Standard_Homepage_Einstellungen()
        Dim Vorher = If(IO.File.Exists(Ini), IO.File.ReadAllText(Ini), Nothing)
        FENROLOR.INI.Write("Homepage", "KategorienService", "http://127.0.0.1:" & Port & "/kategorien", FENROLOR.INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11, Nothing)
        Try
            ' As the update does before its downloads.
            Aktien_Modul.Optionen_freischalten(False, ImportFenster.Aktienstammdatenverwaltung)
            Aktien_Modul.OnlineKurs_AnbieterOptionen_laden(False, ImportFenster.Aktienstammdatenverwaltung)
            Internet_Kurs_Modul.Download_Kategorien(New FIMANProtokoll With {.LvProtokoll = New ListView}, ImportFenster.InternetUpdates, FIMANDatenbank.GSQLServer, New ListView)
        Finally
            Dienst.Stop()
            If Vorher Is Nothing Then IO.File.Delete(Ini) Else IO.File.WriteAllText(Ini, Vorher)
        End Try
        Assert.Equal(2, Anzahl("AKTIEN_KATEGORIEN WHERE NRWeb IN (101, 102)"))
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung
        K.btnSuchen.PerformClick()
        K.BtnServiceMenueAlleWerteSuchen.PerformClick()
        Assert.True(K.LbAktienliste.FindStringExact("Technologie") >= 0)
    End Sub

End Class
