Imports System.Linq
Imports System.Collections.Generic
Imports System.IO
Imports FIMAN

' A test client with a small chart of accounts (cash, bank, capital, rent, revenue) and three
' bookings made through the program's own booking routine.
Public Class AuswertungMandant
    Inherits TestMandant

    Public Sub New()
        Deutsch()
        ' Rows the chart does not use hold empty accounts, as in a chart saved in full.
        For Zeile = 0 To 330
            For Klasse = 0 To 9
                FIMANKontenplan.KontoDB(Zeile, Klasse) = New FIMANKontenplan With {.Nummer = "", .Kurzzeichen = "", .Namen1 = ""}
            Next
        Next
        Konto(0, 0, "0800", "Eigenkapital")
        Konto(0, 1, "1000", "Kasse")
        Konto(1, 1, "1200", "Bank")
        ' Kind 1 of the balance structure closes to profit and loss; kind 0 (the rest) is a balance account.
        FIMANKontenplan.T_BilanzGliederung_Art(1, 0).ABSCHLUSS_AUF = 1
        Konto(0, 4, "4210", "Miete", 1)
        Konto(0, 8, "8400", "Erlöse", 1)
        Buchen("1", "15.01.2024", 0, 1, 0, 8, 1000.0)
        Buchen("2", "20.02.2024", 0, 4, 1, 1, 300.0)
        Buchen("3", "10.03.2024", 1, 1, 0, 1, 200.0)
    End Sub

    Private Shared Sub Konto(Zeile As Integer, Klasse As Integer, Nummer As String, Name As String, Optional Art As Integer = 0)
        FIMANKontenplan.KontoDB(Zeile, Klasse) = New FIMANKontenplan With {.Nummer = Nummer, .Kurzzeichen = Name, .Namen1 = Name, .Konto_belegt = 1, .Klasse = Klasse, .Kontenart_Gliederung_einfach = Art}
        FIMANKontenplan.DBpruefen(Zeile, Klasse)
        FIBU_Modul.KontenplanDatenbank_hinzufuegen("2024", Zeile, Klasse, FIMANDatenbank.GSQLServer)
    End Sub

    ' German on this thread, as the main window sets it at start: the program reads dates such as "15.01.2024" in it.
    Public Shared Sub Deutsch()
        FIMANSprache.SpracheUmschalten(FIMANSprache.CInt_Deutsch, Nothing)
    End Sub

    ' Books Soll (row, class) an Haben (row, class) as the tax booking routine does.
    Public Shared Sub Buchen(Beleg As String, Datum As String, ZeileS As Integer, KlasseS As Integer, ZeileH As Integer, KlasseH As Integer, Betrag As Double)
        FIBU_Modul.GInt_BuchenKoordinaten_ox1 = ZeileS : FIBU_Modul.GInt_BuchenKoordinaten_oy1 = KlasseS
        FIBU_Modul.GInt_BuchenKoordinaten_ox2 = ZeileH : FIBU_Modul.GInt_BuchenKoordinaten_oy2 = KlasseH
        FIBU_Modul.Buchen_UST2(Beleg, Datum, FIMANKontenplan.KontoDB(ZeileS, KlasseS).Nummer, FIMANKontenplan.KontoDB(ZeileH, KlasseH).Nummer, "", "", Betrag, "Test " & Beleg, "", "", "EUR", 0, 0, 1, False, "")
    End Sub
End Class

' Auswertungen: each evaluation opened as its menu item opens it, over the bookings above.
Public Class AuswertungenTests
    Implements IClassFixture(Of AuswertungMandant)

    Friend Shared ReadOnly Property F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms
    Private ReadOnly Fehler As New List(Of Exception)

    Public Sub New(Mandant As AuswertungMandant)
        AuswertungMandant.Deutsch()
    End Sub

    ' Shows a form and fails on any error its Load raises (WinForms reports those as thread exceptions).
    Friend Shared Sub Zeigen(Formular As Form)
        Dim Fehler As Exception = Nothing
        Dim H As Threading.ThreadExceptionEventHandler = Sub(o, e) Fehler = e.Exception
        AddHandler Application.ThreadException, H
        Try
            Formular.Show()
        Finally
            RemoveHandler Application.ThreadException, H
        End Try
        If Fehler IsNot Nothing Then Throw New Exception(Formular.Name, Fehler)
    End Sub

    Private Shared Function Betrag(Wert As Double) As String
        Return Format(Wert, "0.00")
    End Function

    <Fact>
    Public Sub Saldenliste_berechnet_Summen_und_Salden()
        Zeigen(F.Saldenliste_Anzeige)
        F.Saldenliste_Anzeige.Salden_AufListen(1, False, "", FIMANDatenbank.GSQLServer)
        Dim Kasse = F.Saldenliste_Anzeige.LvSaldenliste.Items(0)
        Assert.Equal("1000", Kasse.Text)
        Assert.Equal(Betrag(1000), Kasse.SubItems(2).Text)
        Assert.Equal(Betrag(200), Kasse.SubItems(3).Text)
        Assert.Equal(Betrag(800), Kasse.SubItems(4).Text)
        Assert.Equal(Betrag(100), F.Saldenliste_Anzeige.LvSaldenliste.Items(1).SubItems(5).Text)
    End Sub

    <Fact>
    Public Sub SaldenSummen_listen_alle_bebuchten_Konten()
        Zeigen(F.Salden_Summen)
        Dim Liste = F.Salden_Summen.Controls.OfType(Of ListView).First(Function(L) L.Items.Count > 0)
        Dim Kasse = Liste.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "1000")
        Assert.StartsWith(Betrag(800), Kasse.SubItems(4).Text)
    End Sub

    <Fact>
    Public Sub Journal_zeigt_die_Buchungen()
        Zeigen(F.Journal_Anzeige)
        Dim Zeilen = F.Journal_Anzeige.LvJournal.Items
        Assert.Equal(3, Zeilen.Count)
        Assert.Equal({"4210", "1200", Betrag(300)}, {Zeilen(1).SubItems(4).Text, Zeilen(1).SubItems(5).Text, Zeilen(1).SubItems(6).Text})
    End Sub

    <Fact>
    Public Sub Bilanzkennzahlen_zeigen_die_Kasse()
        Programmfenster.Zeigen()
        Zugriffe_Modul.User_Grundanlage()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        FIBU_Modul.BilanzkennZahlen_aufrufen()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Assert.StartsWith(Betrag(800), F.BilanzKennZahlen_auflisten.Controls.Find("bezeichnung8", True)(0).Text)
        ' January's button: the cash holds the 1000 received that month, the bank nothing yet
        HelperModul.Monate_festlegen()
        F.BilanzKennZahlen_auflisten.btnMonat1.PerformClick()
        Assert.StartsWith(Format(1000.0, "#,##0.00"), F.BilanzKennZahlen_auflisten.Controls.Find("bezeichnung8", True)(0).Text)
        ' ... on the panel in front; the ribbon's fifth action ("Liquidität") brings its own panel forward
        Assert.True(F.BilanzKennZahlen_auflisten.Picture1.Visible And Not F.BilanzKennZahlen_auflisten.Picture6.Visible And F.Hauptmenue_MDIForm.rpAktionen.Visible)
        F.Hauptmenue_MDIForm.editModul_Name_Ribbon_Click(Auswahl.Aktion5)
        Assert.True(F.BilanzKennZahlen_auflisten.Picture6.Visible And Not F.BilanzKennZahlen_auflisten.Picture1.Visible)
        ' Kapital ändern in German number format: the capital shown and left as it is, or emptied, keeps its value
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        FIBU_Modul.GDou_BILANZKENNZAHL_altes_Kapital = 1234.5
        Programmfenster.Klick(F.BilanzKennZahlen_auflisten, "befehl4_Click")
        Programmfenster.Klick(F.BilanzKennZahlen_auflisten, "Text1_LostFocus")
        Assert.Equal(1234.5, FIBU_Modul.GDou_BILANZKENNZAHL_altes_Kapital)
        F.BilanzKennZahlen_auflisten.Text1.Text = ""
        Programmfenster.Klick(F.BilanzKennZahlen_auflisten, "Text1_LostFocus")
        Assert.Equal(1234.5, FIBU_Modul.GDou_BILANZKENNZAHL_altes_Kapital)
    End Sub

    ' The cash book of 15 January lists the receipt booked to the cash account that day.
    <Fact>
    Public Sub Kassenbuch_zeigt_den_Tag()
        Zeigen(F.Kassenbuch_Anzeige)
        F.Kassenbuch_Anzeige.txtKonto.Text = "1000" : F.Kassenbuch_Anzeige.Text1.Text = "15" : F.Kassenbuch_Anzeige.Text2.Text = "1"
        F.Kassenbuch_Anzeige.Kassenbuch_berechnen()
        Assert.Equal({"8400", Betrag(1000)}, {F.Kassenbuch_Anzeige.LvKontoauszug.Items(0).SubItems(3).Text, F.Kassenbuch_Anzeige.LvKontoauszug.Items(0).SubItems(4).Text})
    End Sub

    ' Day 31 typed with April, a month of 30 days: the cash book lists the month's last day, a day without bookings.
    <Fact>
    Public Sub Kassenbuch_31_April_zeigt_den_Monatsletzten()
        Zeigen(F.Kassenbuch_Anzeige)
        F.Kassenbuch_Anzeige.txtKonto.Text = "1000" : F.Kassenbuch_Anzeige.Text1.Text = "31" : F.Kassenbuch_Anzeige.Text2.Text = "4"
        F.Kassenbuch_Anzeige.Kassenbuch_berechnen()
        Assert.Empty(F.Kassenbuch_Anzeige.LvKontoauszug.Items)
    End Sub

    ' The calendar confirmed with 15 January, then opened again and closed with its close box: the
    ' day typed in between stays.
    <Fact>
    Public Sub Kassenbuch_Kalender_ohne_OK_laesst_den_Tag()
        Zeigen(F.Kassenbuch_Anzeige)
        Dim K = F.Kassenbuch_Anzeige
        K.txtKonto.Text = "1000"
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is DatumsAbfrage AndAlso Fo.Visible Then
                                  CType(Fo, DatumsAbfrage).MonthView1.SetDate(New Date(2024, 1, 15))
                                  CType(Fo, DatumsAbfrage).btnOK.PerformClick()
                              End If
                          End Sub, Sub() K.btnKalender.PerformClick())
        Assert.Equal("15", K.Text1.Text)
        K.Text1.Text = "20"
        Meldung.MitDialog(Sub(Fo) If TypeOf Fo Is DatumsAbfrage AndAlso Fo.Visible Then Fo.Close(), Sub() K.btnKalender.PerformClick())
        Assert.Equal("20", K.Text1.Text)
    End Sub

    ' Saldenliste: a row picked (1000, the first of class 1), the ribbon's Kontoauszug shows that account.
    <Fact>
    Public Sub Saldenliste_Kontoauszug_zeigt_das_gewaehlte_Konto()
        Programmfenster.Zeigen()
        Zeigen(F.Saldenliste_Anzeige)
        Programmfenster.Klick(F.Saldenliste_Anzeige, "btnKlasse1Metro_Click")
        F.Saldenliste_Anzeige.LvSaldenliste.Items(0).Selected = True
        Programmfenster.Klick(F.Saldenliste_Anzeige, "LvSaldenliste_Click")
        FIMAN_Professional.Saldenliste_Ribbon_Auswertung(Auswahl.KontoZeigen)
        Assert.StartsWith("1000 Kasse", F.Kontoauszug_Auflisten.LblKonto.Text)
        ' Modul beenden closes it and takes its tab away
        Dim K = F.Kontoauszug_Auflisten
        FIMAN_Professional.Kontoauszug_Ribbon_Auswertung(Auswahl.Verlassen)
        Assert.DoesNotContain(F.Hauptmenue_MDIForm.TabControl1.TabPages.Cast(Of TabPage), Function(T) T.Tag Is K)
    End Sub

    ' "Neu berechnen" rebuilds the stored sums from the account statements.
    <Fact>
    Public Sub Saldenliste_neu_berechnen_liest_die_Kontoauszuege()
        Zeigen(F.Saldenliste_Anzeige)
        FIMANKontenplan.KontoDB(0, 1).Summe_Soll = 0
        FIBU_Modul.KontenplanDatenbank_aendern("2024", 0, 1, FIMANDatenbank.GSQLServer)
        F.Saldenliste_Anzeige.Saldenliste_neu_berechnen()
        Assert.Equal(1000.0, FIMANKontenplan.KontoDB(0, 1).Summe_Soll)
    End Sub

    ' The Saldenliste computed for another year of the year box (2023, without bookings) stores its
    ' sums under that year: the loaded year keeps its stored sums.
    <Fact>
    Public Sub Saldenliste_eines_anderen_Jahres_laesst_die_Summen_des_Jahres()
        FIBU_Modul.SaldenListe_berechnen("2023", FIMANDatenbank.GSQLServer)
        Dim Kasse = FIBU_Modul.KontenplanDatenbank_laden("2024", 0, 1, FIMANDatenbank.GSQLServer, False)
        FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, "2024", "", FIMANDatenbank.GSQLServer)
        Assert.Equal(1000.0, Kasse.Summe_Soll)
    End Sub

    <Fact>
    Public Sub Report_nennt_das_Buchungsjahr()
        Assert.StartsWith("Report Buchungsjahr 2024", New Report_Anzeige().Report_erstellen())
    End Sub

    ' Statistik opened (as the Haushaltsbuch licence allows it) with the cash account 1000 clicked in its list.
    Private Function Statistik_mit_Kasse() As Statistik_Grafik
        Zugriffe_Modul.User_Grundanlage()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Try
            FIBU_Modul.Statistik_aufrufen()
        Finally
            Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        End Try
        Dim S = F.Statistik_Grafik
        S.LvKontoliste.FocusedItem = S.LvKontoliste.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "1000")
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(S.LvKontoliste, {EventArgs.Empty})
        Return S
    End Function

    ' Statistik: the cash account picked in the list, its year chart runs the balance day by day.
    <Fact>
    Public Sub Statistik_zeichnet_den_Kassenverlauf()
        If Not F.Hauptmenue_MDIForm.Visible Then F.Hauptmenue_MDIForm.Show()
        ' the program reads the booking year's dates in German
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        HelperModul.Monate_festlegen()
        Dim S = Statistik_mit_Kasse()
        S.BtnJahresstatistik.PerformClick()
        Dim Punkte = S.ChChart.Series("Summe").Points
        ' one point per day slot; the day sums keep 31 slots a month (10 March is slot 72)
        Assert.Equal(372, Punkte.Count)
        Assert.Equal({0.0, 1000.0, 1000.0, 800.0, 800.0}, {Punkte(13).YValues(0), Punkte(14).YValues(0), Punkte(70).YValues(0), Punkte(71).YValues(0), Punkte(370).YValues(0)})
        Assert.Equal({"15.01.2024", "10.03.2024"}, {Punkte(14).AxisLabel, Punkte(71).AxisLabel})
    End Sub

    ' Statistik → Info on the account picked in the list opens its Konten-Info.
    <Fact>
    Public Sub Statistik_Info_zeigt_das_gewaehlte_Konto()
        If Not F.Hauptmenue_MDIForm.Visible Then F.Hauptmenue_MDIForm.Show()
        Dim S = Statistik_mit_Kasse()
        S.Konten_Info_anzeigen()
        Assert.Equal("", S.Bezeichnung15.Text)
        Assert.True(F.Konten_Info.Visible)
    End Sub

    ' Bilanzverhältnisse ("bilanzverhaeltnisse"): expenses 300 (4210) and income 1000 (8400); the
    ' balance accounts hold the profit of 700 (cash 800, bank -100), assets less liabilities.
    <Fact>
    Public Sub Bilanzverhaeltnisse_zeigen_Bilanz_und_GuV()
        If Not F.Hauptmenue_MDIForm.Visible Then F.Hauptmenue_MDIForm.Show()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Try
            ModulAufrufe.Aufrufen_Grafik_Bilanzverhältnisse()
        Finally
            Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        End Try
        ' the GuV tab draws its chart when clicked
        F.Grafik_Bilanzverhältnisse.TabControl1.SelectedIndex = 1
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Grafik_Bilanzverhältnisse.TabControl1, {EventArgs.Empty})
        Dim Bilanz = F.Grafik_Bilanzverhältnisse.ChBilanz.Series("Bilanz").Points
        Dim GuV = F.Grafik_Bilanzverhältnisse.ChGuV.Series("Bilanz").Points
        Assert.Equal({300.0, 1000.0}, {GuV(0).YValues(0), GuV(1).YValues(0)})
        Assert.Equal(700.0, Bilanz(0).YValues(0) - Bilanz(1).YValues(0))
    End Sub

    ' Budgetplanung ("budget") opens on the client's SQL Server Compact database, with its
    ' settings as the database wizard stores them, and keeps a planned amount.
    <Fact>
    Public Sub Budget_oeffnet_auf_Compact_und_behaelt_die_Planung()
        FIMANMandant.GStr_Mandant_Name = FIMANMandant.GMandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, Nothing)
        Zugriffe_Modul.User_Grundanlage()
        Programmfenster.Zeigen()
        Budget_Modul.Budget_aufrufen(New ListView, False)
        Assert.True(F.Budget_Anzeige.Visible)
        F.Budget_Anzeige.LvBudget.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "4210").Selected = True
        F.Budget_Anzeige.TxtPlanung.Text = "250,00"
        ' the form is the active module: the Start tab's Ändern and Grafik reach it
        F.Hauptmenue_MDIForm.editModul_Name_Ribbon_Click(Auswahl.E3AENDERN)
        F.Budget_Anzeige.Budget_auflisten()
        Assert.StartsWith(Betrag(250), F.Budget_Anzeige.LvBudget.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "4210").SubItems(2).Text)
        F.Hauptmenue_MDIForm.editModul_Name_Ribbon_Click(Auswahl.E5LVSOFORTANZEIGE)
        Assert.Contains(F.Budget_Anzeige.ChBudget.Series("Planung").Points, Function(P) P.AxisLabel = "4210" AndAlso P.YValues(0) = 250.0)
    End Sub

    ' Monatsabschluss → Laden, January chosen: the account sheet lists January's stored closing
    ' (revenue 1000 in Haben).
    <Fact>
    Public Sub Monatsabschluss_laden_zeigt_den_Monat()
        Programmfenster.Zeigen()
        HelperModul.Monate_festlegen()
        FIBU_Modul.MonatsAbschluss_berechnen_Monat("Januar", "2024", 1, 1, 0, 0, FIMANDatenbank.GSQLServer)
        Meldung.MitDialog(Sub(Fo)
                              CType(Fo, Monatwahl_Anzeige).RadioButton1.Checked = True
                              CType(Fo, Monatwahl_Anzeige).btnWeiter.PerformClick()
                          End Sub, Sub() F.Monatsabschluß_Übersicht.Monatsabschluss_laden())
        Assert.StartsWith("Januar", F.Kontoauszug_Auflisten.LblKonto.Text)
        Assert.Contains(F.Kontoauszug_Auflisten.LvKontoauszug.Items.Cast(Of ListViewItem), Function(I) I.SubItems(5).Text.StartsWith(Betrag(1000)))
    End Sub

    ' Recalculating a quarter replaces its stored rows instead of adding a second set.
    <Fact>
    Public Sub Monatsabschluss_Quartal_zweimal_berechnet_bleibt_einfach()
        HelperModul.Monate_festlegen()
        Dim Anzahl As New List(Of Integer)
        For i = 1 To 2
            FIBU_Modul.MonatsAbschluss_berechnen_Monat("2. Quartal", "2024", 4, 6, 2, 0, FIMANDatenbank.GSQLServer)
            Anzahl.Add(FENROLOR.FENROLORMonatsabschlussSummen.ReadListeQuartal("2024", 2, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Count)
        Next
        Assert.True(Anzahl(0) > 0 And Anzahl(1) = Anzahl(0))
    End Sub

    ' Vermögensspiegel: choosing the category row (double-click) opens its accounts' Summenliste.
    <Fact>
    Public Sub Vermoegensspiegel_Zeile_oeffnet_die_Summenliste()
        Programmfenster.Zeigen()
        Zeigen(F.Vermoegensspiegel)
        F.Vermoegensspiegel.Aktualisieren()
        Dim L = F.Vermoegensspiegel.LvVermoegensspiegel
        L.Items.Cast(Of ListViewItem).First(Function(I) I.Text = Konten_List_Nummer(1)).Selected = True
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(L, {EventArgs.Empty})
        Dim Erloese = F.Summenliste_Konten.LvKontendetails.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "8400")
        Assert.Equal(Betrag(1000), Erloese.SubItems(3).Text)
    End Sub

    ' Kontoauszug → Grafik opens the Statistik on the account shown.
    <Fact>
    Public Sub Kontoauszug_Grafik_oeffnet_die_Statistik_des_Kontos()
        Programmfenster.Zeigen()
        HelperModul.Monate_festlegen()
        Zugriffe_Modul.User_Grundanlage()
        FIMANParameter.GEnu_KontoArt = KontoArt.Kontoauszug
        F.Kontoauszug_Auflisten.KontenZeile = 1 : F.Kontoauszug_Auflisten.KontenKlasse = 1
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Try
            FIMAN_Professional.Kontoauszug_Ribbon_Auswertung(Auswahl.kontoauszugsgrafik)
        Finally
            Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        End Try
        Assert.Equal("Bank", F.Statistik_Grafik.bezeichnung7.Text)
        ' ... with its year chart drawn: the bank's balance after 10 March is -100
        Assert.Equal(-100.0, F.Statistik_Grafik.ChChart.Series("Summe").Points(71).YValues(0))
    End Sub

    ' Kontenvergleich → a comparison "Vergleich Bank" made with the ribbon's Hinzufügen, the account added
    ' with the form's own Hinzufügen button (picked in the short chart of accounts) shows its figures in both views.
    <Fact>
    Public Sub Kontenvergleich_zeigt_das_zugewiesene_Konto()
        Programmfenster.Zeigen()
        HelperModul.Monate_festlegen()
        Zugriffe_Modul.User_Grundanlage()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Try
            FIBU_Global.Kontenvergleich_aufrufen()
            Dim K = F.Kontenvergleich
            K.txtName.Text = "Vergleich Bank"
            FIMAN_Professional.Kontenvergleich_Ribbon_Auswertung(Auswahl.KontenVergleichEditHinzufügen)
            K.LvKontenvergleichsliste.Items.Cast(Of ListViewItem).Single(Function(I) I.Text = "Vergleich Bank").Selected = True
            Programmfenster.Klick(K, "LvKontenvergleichsliste_Click")
            Dim Gewaehlt = False
            Meldung.MitDialog(Sub(Fo)
                                  If TypeOf Fo Is Kontenplan_Kurz AndAlso Not Gewaehlt Then
                                      Gewaehlt = True
                                      Dim Plan = CType(Fo, Kontenplan_Kurz)
                                      Plan.KontenKlasse_aufrufen(1, "")
                                      Plan.LvKontenplan.Items(1).Selected = True     ' row 1 of class 1: 1200 Bank
                                      Plan.Uebernehmen()
                                  End If
                              End Sub, Sub() K.btnHinzufuegen.PerformClick())
            Assert.Equal({"1200", "Bank"}, {K.LvKontenvergleich.Items(0).Text, K.LvKontenvergleich.Items(0).SubItems(2).Text})
            ' February: 300 paid from the bank (Haben); the year 2024: 200 in, 300 out, 100 credit balance
            Dim Februar = K.LvMonatsvergleich.Items.Cast(Of ListViewItem).Single(Function(I) I.Text = "1200" AndAlso I.SubItems(2).Text = FIMANParameter.GStrF_Monate(2))
            Assert.Equal(Betrag(300), Februar.SubItems(4).Text)
            Dim Jahr = K.LvJahresvergleich.Items.Cast(Of ListViewItem).Single(Function(I) I.Text = "1200" AndAlso I.SubItems(1).Text = "2024")
            Assert.Equal({Betrag(200), Betrag(300), Betrag(100)}, {Jahr.SubItems(2).Text, Jahr.SubItems(3).Text, Jahr.SubItems(5).Text})
        Finally
            Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        End Try
    End Sub

    ' Abschreibung: a degressive asset chosen in the list and changed (only its note) stays degressive.
    <Fact>
    Public Sub AfA_aendern_behaelt_die_degressive_Abschreibung()
        Dim Anlage As New FIMANAfa With {.BEZEICHNUNG = "Drucker", .Konto_Haben_Erstellung = "1200", .AFA_KONTO = "4210", .Anschaffungstag = #1/10/2024#,
            .AnschaffungsWert_EUR = 1000, .LAUFZEIT = 5, .AFA_Satz_Prozent = 20, .AFA_Betrag_EUR = 200, .AFA_ART = 1, .DATUM_LETZTE_BUCHUNG = #1/10/2024#,
            .Waehrung = "EUR", .Bemerkung = "", .SteuerrelevanzKategorie = ""}
        Assert.True(Anlage.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Zeigen(F.AFA_Verwaltung)
        Dim A = F.AFA_Verwaltung
        A.Währungs_Anzeige_AFA_Verwaltung()
        A.LvAfa.Items.Cast(Of ListViewItem).Single(Function(I) I.Text.Trim = "Drucker").Selected = True
        Programmfenster.Klick(A, "LvAfa_Click")
        A.txtBemerkungen.Text = "neuer Toner"
        A.Aendern()
        Dim Gelesen = FIMANAfa.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(X) X.BEZEICHNUNG.Trim = "Drucker")
        Assert.Equal("neuer Toner", Gelesen.Bemerkung.Trim)
        Assert.Equal(1, Gelesen.AFA_ART)
    End Sub

    ' The other evaluations open over the same data without an error.
    <Fact>
    Public Sub Auswertungen_oeffnen_ohne_Fehler()
        For Each Formular As Form In New Form() {F.Vermoegensspiegel, F.AFA_Verwaltung, F.Budget_Anzeige, F.Kontenvergleich, F.Grafik_Erfolgskonten,
                                                 F.Monatsabschluß_Übersicht, F.Gesamt_Übersicht_Erfolgskonten, F.Auf_einen_Blick, F.OP_Kreditoren_verwalten, F.OP_Debitoren_verwalten}
            Zeigen(Formular)
        Next
        Assert.Equal(Betrag(410), F.AFA_Verwaltung.txtAFAGrenze.Text)
    End Sub

    ' A payable loaded in OP Kreditoren and changed keeps the supplier address it was stored with;
    ' transferred, it goes to the supplier.
    <Fact>
    Public Sub OP_Kreditoren_aendern_behaelt_die_Adresse()
        Assert.True(New FIMANAdresse With {.SCHLUESSEL = "HOLZ", .NACHNAME = "Holz", .VORNAME = "", .STRAßE = "", .PLZ1 = "", .ORT1 = "", .ANREDE = "", .TITEL = "", .POSTFACH = "",
            .PLZ2 = "", .ORT2 = "", .TELEFON = "", .TELEFAX = "", .BERUF = "", .KUNDENNR = "", .ZAHLUNGSZIEL = "", .BANK = "", .BLZ = "", .KONTO = "", .IBAN = "", .BIC = "",
            .KONTO_FORD = "", .KONTO_ERLÖSE = "", .BRANCHE = "", .RESERVE1 = "", .RESERVE2 = "", .WWW = "", .BEMERKUNG = ""}.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Dim Nr = CInt(FIMANDatenbank.Read("SELECT NR FROM DRAVENO WHERE schluessel = 'HOLZ'", "NR", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Assert.True(New FIMANOpK With {.Beleg = "K1", .KD = "", .Bemerkung = "Bretter", .Forderungsdatum = New Date(2024, 3, 1), .Termindatum = New Date(2024, 4, 1), .Betrag = 100,
            .Waehrung = "EUR", .KontoSoll_Erstellung = "", .KontoHaben_Erstellung = "", .KontoSoll_Ausgleich = "", .KontoHaben_Ausgleich = "", .Adresse_Schluessel = Nr}.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        Dim K = F.OP_Kreditoren_verwalten
        Zeigen(K)
        K.Aktualisieren()
        Dim Zeile = K.LvOPK.Items.Cast(Of ListViewItem).Single(Function(X) X.SubItems(2).Text.Trim = "K1")
        Zeile.Selected = True : K.LvOPK.FocusedItem = Zeile
        Programmfenster.Klick(K, "Gitter_Click")
        K.txtBemerkung.Text = "Bretter und Latten"
        K.Kreditoren_aendern()
        Dim Gelesen = FIMANOpK.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(X) X.Beleg.Trim = "K1")
        Assert.Equal("Bretter und Latten", Gelesen.Bemerkung.Trim)
        Assert.Equal(Nr, Gelesen.Adresse_Schluessel)
        ' Loaded again and transferred (its question answered "Ja"): the transfer goes to the supplier.
        K.Aktualisieren()
        Zeile = K.LvOPK.Items.Cast(Of ListViewItem).Single(Function(X) X.SubItems(2).Text.Trim = "K1")
        Zeile.Selected = True : K.LvOPK.FocusedItem = Zeile
        Programmfenster.Klick(K, "Gitter_Click")
        Meldung.MitDialog(Sub(Fo) Fo.DialogResult = If(Fo.Controls.OfType(Of Button).Count() > 1, DialogResult.Yes, DialogResult.OK), Sub() Programmfenster.Klick(K, "Command1_Click"))
        Dim Auftrag = FIMANUeberweisung.EinzelListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, "NR").Single(Function(u) u.VERWENDUNGSZWECK1.Trim = "Bretter und Latten")
        Assert.Equal("Holz", Auftrag.EMPFAENGER_NAME.Trim)
        Assert.Equal(100.0, Auftrag.BETRAG)
    End Sub

    ' A receivable kept in DM (factor 1,95583): its amount comes back after the read receivable is saved again.
    <Fact>
    Public Sub OP_Debitor_in_DM_behaelt_Betrag_nach_Lesen_und_Aendern()
        TestMandant.In_DM(Sub()
            Dim S = FIMANDatenbank.GSQLServer, Md = FIMANMandant.GMandant
            Dim Posten = Function() FIMANOpD.ReadListe(S, Md).Single(Function(X) X.Beleg.Trim = "D-DM")
            Try
                Assert.True(New FIMANOpD With {.Adresse = "", .KD = "", .Bemerkung = "", .Beleg = "D-DM", .Forderungsdatum = Now, .Termindatum = Now, .Betrag = 100, .Waehrung = "DM",
                    .KontoSoll_Erstellung = "", .KontoHaben_Erstellung = "", .KontoSoll_Ausgleich = "", .KontoHaben_Ausgleich = ""}.Add(S, Md))
                Assert.True(Posten().Change(S, Md))
                Assert.Equal(100.0, Posten().Betrag, 6)
            Finally
                FIMANDatenbank.Datenbank_Befehl("Delete From OpD WHERE Beleg = 'D-DM'", S, Md)
            End Try
        End Sub)
    End Sub

End Class

' Abschreibung buchen, on a client of its own: the posting would change the sums the evaluations above read.
Public Class AfaBuchenTests
    Implements IClassFixture(Of AuswertungMandant)

    Private Shared ReadOnly Property F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms

    Public Sub New(Mandant As AuswertungMandant)
        AuswertungMandant.Deutsch()
    End Sub

    ' Abschreibung: a half-year asset bought in 2022 posts its full yearly amount in 2024, a middle year.
    <Fact>
    Public Sub AfA_Halbjahresregel_bucht_im_mittleren_Jahr_den_vollen_Betrag()
        Dim Anlage As New FIMANAfa With {.BEZEICHNUNG = "Regal", .Konto_Haben_Erstellung = "1000", .AFA_KONTO = "4210", .Anschaffungstag = #3/10/2022#,
            .AnschaffungsWert_EUR = 2000, .LAUFZEIT = 5, .AFA_Satz_Prozent = 20, .AFA_Betrag_EUR = 400, .AFA_ART = 0, .MONATSAFA = 2, .DATUM_LETZTE_BUCHUNG = #3/10/2022#,
            .Waehrung = "EUR", .Bemerkung = "", .SteuerrelevanzKategorie = ""}
        Assert.True(Anlage.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        AuswertungenTests.Zeigen(F.AFA_Verwaltung)
        Dim A = F.AFA_Verwaltung
        A.Währungs_Anzeige_AFA_Verwaltung()
        A.LvAfa.Items.Cast(Of ListViewItem).Single(Function(I) I.Text.Trim = "Regal").Selected = True
        Programmfenster.Klick(A, "LvAfa_Click")
        A.txtBeleg.Text = "A1" : A.dtpBuchungsDatum.Value = #6/15/2024#
        Using Meldung.Antworten(DialogResult.Yes)
            Programmfenster.Klick(A, "Befehl8_Click")
        End Using
        Dim Nr = FIMANAfa.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single(Function(X) X.BEZEICHNUNG.Trim = "Regal").NR
        Assert.Equal(400.0, FIMANAfaBuchungen.Liste(Nr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Single().joBetragEinzelbuchung)
    End Sub
End Class
