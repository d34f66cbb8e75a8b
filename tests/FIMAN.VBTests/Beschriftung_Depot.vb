Imports FIMAN

' The screens the Rt Börse tab opens for the depot, Börse heute and their settings.
Partial Public Class BankingmaskenBeschriftetTests

    ' A window the program shows modally, shown here without blocking (Mono's ShowDialog disables the main
    ' window's browser, which throws here), checked and closed.
    Private Shared Sub Modal(Pruefen As Action(Of Form), Fenster As Form)
        Fenster.Show()
        Application.DoEvents()
        Pruefen(Fenster)
        Fenster.Close()
    End Sub

    <Fact>
    Public Sub Depotmasken_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        Dim Server = FIMANDatenbank.GSQLServer
        Lizenz_Modul.GBoo_Lizenz_Börse = True
        FIMANMandant.GStr_Mandant_Name = FIMANMandant.GMandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(Server, F.Hauptmenue_MDIForm.NotifyIcon1)
        FIMANParameter.Parameter_Währung_Laden(FENROLOR.INI.INI_Mandanten_Namen(FIMANMandant.GMandant), Server)
        Dim Sammeln = Sub(Name As String, Wurzel As Control) Maengel.AddRange(Beschriftung.Maengel(Wurzel).Select(Function(m) Name & ": " & m))

        ' Börse heute (Rt Börse → Börse heute), and its Kurse einrichten assistant
        KI.Chat_Eingabe("heute")
        Application.DoEvents()
        Sammeln("Börse heute", F.Aktien_BoerseHeute)
        Modal(Sub(Fo) Sammeln("Kurse einrichten", Fo), F.AktienKurse_EinzelAbfrage_Assistent)
        F.Aktien_BoerseHeute.Close()

        ' Depotverwaltung: a new purchase, then its overview/limits, standing orders, export, development and settings
        KI.Chat_Eingabe("depotverwaltung")
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E1NEU)
        Sammeln("Depotverwaltung", F.Aktien_Depot)
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.ÜbersichtObersicht)
        Sammeln("Depot-Übersicht", F.Aktien_Depot_Limits)
        F.Aktien_Depot_Limits.Close()
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.Umsatztext)
        Sammeln("Daueraufträge", F.Aktien_Depot_Daueraufträge)
        F.Aktien_Depot_Daueraufträge.Close()
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E7LVABSCHLUSSANZEIGE)
        Sammeln("Depot-Wertentwicklung", F.Aktien_Depot_Entwicklung)
        F.Aktien_Depot_Entwicklung.btnWertentwicklungDatum.PerformClick()
        F.Aktien_Depot_Entwicklung.btnWertentwicklungDatumAbfrageWeiter.PerformClick()
        Sammeln("Depot-Wertentwicklung Liste", F.Aktien_Depot_Entwicklung)
        F.Aktien_Depot_Entwicklung.Close()
        ' Service → Einstellungen, and Wertpapier wählen, both modal in the program
        Modal(Sub(Fo) Sammeln("Einstellungen Depotverwaltung", Fo), F.Einstellungen_Depotverwaltung)
        Modal(Sub(Fo) Sammeln("Wertpapier auswählen", Fo), F.Aktien_Auswahl)
        F.Aktien_Depot.Close()

        ' RSS-Feeds, News melden, Votum melden, KI
        KI.Chat_Eingabe("rssfeeds")
        Sammeln("RSS-Feeds", F.RSS_verwalten)
        F.RSS_verwalten.Close()
        KI.Chat_Eingabe("newsmelden")
        Sammeln("News melden", F.News_melden_Form)
        F.News_melden_Form.Close()
        Aktien_Modul.Votum_melden_aufrufen()
        Sammeln("Votum melden", F.Votum_melden_Form)
        F.Votum_melden_Form.Close()
        KI.Chat_Eingabe("ki")
        Sammeln("KI", F.Aktien_KI)
        F.Aktien_KI.Close()

        ' Kurs Favoriten, News verwalten, Wachstumswerte, Börsen Globus
        KI.Chat_Eingabe("favoriten")
        Sammeln("Kurs Favoriten", F.Aktien_Intraday_Menue)
        F.Aktien_Intraday_Menue.Close()
        KI.Chat_Eingabe("newsverwalten")
        Sammeln("News verwalten", F.AktienNews_verwalten)
        F.AktienNews_verwalten.Close()
        KI.Chat_Eingabe("wachstumswerte")
        Sammeln("Wachstumswerte", F.Aktien_Wachstumswerte_suchen)
        F.Aktien_Wachstumswerte_suchen.Close()
        KI.Chat_Eingabe("globus")
        Sammeln("Börsen Globus", F.WeltKarteForm)
        F.WeltKarteForm.Close()

        ' Einstellungen → Börse: Kurse, Kurs-Favoriten, Börse heute
        FIBU_Modul.Einstellungen_Allgemein_aufrufen()
        Dim Einstellungen = F.Einstellungen_Allgemein_neu
        For Each Seite In {"Kurse", "Favoriten"}
            Einstellungen.TvMenue.SelectedNode = Einstellungen.TvMenue.Nodes.Find(Seite, True).First()
            Application.DoEvents()
            Sammeln("Einstellungen " & Seite, Einstellungen.conEinstellungen.Controls(0))
        Next
        Einstellungen.TvMenue.SelectedNode = Einstellungen.TvMenue.Nodes.Find("Heute", True).First()
        Application.DoEvents()
        Sammeln("Einstellungen Börse heute", F.Einstellungen_Intraday)
        F.Einstellungen_Intraday.Close()
        Einstellungen.Close()
        Lizenz_Modul.GBoo_Lizenz_Börse = False

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
