Imports FIMAN.Konstanten


Partial Public Class Aktien_Depot_Entwicklung
    Inherits System.Windows.Forms.Form

    '***************************************************************************************************************************************************************************************
    'Variablen Definition zur Formularauflistung
    '***************************************************************************************************************************************************************************************

#Region "Procedure Datum-Wertentwicklung "

    '**************************************************************************************************************************
    'F121) Depoverwaltung drucken
    '**************************************************************************************************************************
    Public Sub Depot_Berechnung(ByVal LSQLServer As SQLDatenbank, ByVal LBoo_SummenDarstellung As Boolean, Optional LBoo_aktive_berechnen As Boolean = False)
        'Objekt-Deklaration
        Dim LDou_Kurs_gestern As Double
        Dim LInt_Z As Integer
        Dim LInt_W As Integer

        Dim LDou_akt_Kurs_Geb As Double 'Summe Kurs aktuell mit Gebuehren
        Dim LDou_EK_Kurs_Geb As Double  'Summe Kurs Einkauf mit Gebuehr
        Dim LDou_EK_Kurs_ohne_Geb As Double  'Summe Kurs Einkauf ohne Gebuehr
        Dim LDou_akt_Kurs_ohne_Geb As Double 'Summe Kurs aktuell ohne Gebuehren
        Dim LDou_akt_Kurs_ohne_Geb_Waehrung_umgerechnet As Double 'Summe Kurs aktuell ohne Gebuehren in Euro umgerechnet
        Dim LDou_Kursdatum_heute As Double 'Datum des aktuellen Kurses
        Dim LDou_Kurs_heute As Double 'aktueller Kurs

        Dim LDou_Zeitraum As Double
        Dim LBoo_Berechnung_laeuft As Boolean

        Dim strAktienfirma As String = ""
        Dim LBoo_Aktie_andere As Boolean = False
        Dim LBoo_aktuellen_Kurs_suchen As Boolean = True
        Dim LStr_DatumHeute As String = ""
        Dim LStr_KursHeute As String = ""
        Dim LStr_DatumGestern As String = ""
        Dim LDou_Kaufdatum As Double = 0
        Dim LStr_KursGestern As String = ""
        Dim LStr_Dep_Waehrung As String = ""

        'Ermittlung große Aktienbestände je Währung
        Dim LDou_Aktiengesamtwert(MStr_WaehrungsListe.Count + 1) As Double
        Dim LDou_Aktiengesamtwert_akt_Kurs(MStr_WaehrungsListe.Count + 1) As Double
        Dim LDou_Aktiengesamtwert_EK_Kurs_Geb(MStr_WaehrungsListe.Count + 1) As Double
        Dim LDou_Aktiengesamtwert_akt_Kurs_Geb(MStr_WaehrungsListe.Count + 1) As Double

        MBoo_Berechnung_laeuft = True

        'Aktienbestand initialisieren 02.02.21 nicht vergessen vor Beginn Depotberechnung 
        Tabelle_darstellen(False, False, False)

        Info_Zeile("INFO", "Depotverwaltung auflisten", "")

        '***********************************************************
        'Initialisieren des Aktienbestandes
        'GDou_Aktien_Bestand_Kauf gibt den Gesamtkaufpreis je Depot mit Gebuehren wieder
        'GDou_Aktien_Bestand_VerKauf gibt den Gesamtverkaufpreis je Depot mit Gebuehren wieder
        LBoo_Berechnung_laeuft = False
        LDou_EK_Kurs_ohne_Geb = 0D
        LDou_akt_Kurs_ohne_Geb = 0D
        LDou_EK_Kurs_Geb = 0D
        LDou_akt_Kurs_Geb = 0D
        LInt_Z = 0
        LDou_Kurs_gestern = 0D

        For LInt_W = 0 To 4
            For LInt_Bestand As Integer = 0 To 10
                GDou_Aktien_Bestand_Kauf(LInt_Bestand, LInt_W) = 0D
                GDou_Aktien_Bestand_VerKauf(LInt_Bestand, LInt_W) = 0D
            Next LInt_Bestand
        Next LInt_W

        'Datenbank öffnen
        If GBoo_Aktien_Anzeige = False Then
            Info_Zeile("DEBUG", "--- Aktien_Depot_Depotentwicklung:AKTIEN_Datenbank_oeffnen/Depot_Berechnung ---")
            ' The database is opened here only when GBoo_Aktien_Anzeige is False. Otherwise the
            ' passed LSQLServer is used.
            LSQLServer = AKTIEN_Datenbank_oeffnen(False, False, ENU_FORMMODULE.AktienKurse_verwalten4, False)
        End If

        Dim LStr_DatumDepot As String
        Dim LInt_DepotNummer As Integer
        Dim LInt_Firma_Sum As Integer
        Dim LInt_GesamtSumme As Integer
        Dim LInt_DepotColor As Integer
        Dim lvwZusammenfassungItem As ListViewItem

        CreateListview()

        'Ermittlung des Depots aus Maske
        LInt_DepotNummer = cboDepotNummerDatum.SelectedIndex

        Try
            Dim LLst_DepotListe As New List(Of FIMANAktienDepot)
            Dim LBoo_Depot_Archiv_umkopieren As Boolean = False
            Dim LStr_Sortieransatz As String = DepotSortierung_Standard()

            LLst_DepotListe = FIMANAktienDepot.ReadListe(LInt_DepotNummer, LBoo_Depot_Archiv_umkopieren, LSQLServer, Help.Waehrung_Nr, GMandant, LStr_Sortieransatz)

            ' OKON is called only for a non-empty list, while OKOFF below always runs. An empty
            ' list shows a message and skips totals and saving.
            If LLst_DepotListe.Count > 0 Then
                OKON()

                LvAktien.Items.Clear()

                'Depotliste durchgehen und aufbereiten
                For Each LRec_Depot As FIMANAktienDepot In LLst_DepotListe

                    ' In sum mode the depot comes from the combo. Otherwise each record's own
                    ' DEPOT_NUMMER is used, so the depot check below always passes.
                    If LBoo_SummenDarstellung = True Then
                        'Summenanzeige
                        LInt_DepotNummer = cboDepotNummerDatum.SelectedIndex
                        LInt_GesamtSumme = cboAktienArt.SelectedIndex
                    Else
                        'Aktienanzeige
                        LInt_DepotNummer = LRec_Depot.DEPOT_NUMMER
                        LInt_GesamtSumme = 0
                    End If

                    'Kriterien prüfen, bevor Anzeige
                    If LRec_Depot.AKTIEN_ART = LInt_GesamtSumme - 1 Or LInt_GesamtSumme = 0 Then
                        'Nur die Firma anzeigen, die gewuenscht wird
                        If LRec_Depot.DEPOT_NUMMER = LInt_DepotNummer Then
                            'gelöschte Aktien nicht anzeigen.
                            If LRec_Depot.WertIstVerkauft = False Then
                                ' Only with LBoo_aktive_berechnen are suppressed positions skipped
                                ' entirely. Otherwise they are still priced and listed, but the
                                ' BERECHNEN_UNTERDRÜCKEN checks keep them out of every total.
                                If LBoo_aktive_berechnen = True Then
                                    If LRec_Depot.BERECHNEN_UNTERDRÜCKEN Then
                                        LBoo_Berechnung_laeuft = False
                                    Else
                                        LBoo_Berechnung_laeuft = True
                                    End If
                                Else
                                    LBoo_Berechnung_laeuft = True

                                End If
                                'aktive Wertpapiere werden gesucht
                                If LBoo_Berechnung_laeuft = True Then
                                    'Zaehler Anzahl Wertpapiere zählen
                                    LInt_Z = LInt_Z + 1
                                    Dim LRec_Kurs_heute As New FIMANAktienKurs
                                    Dim LRec_Kurs_gestern As New FIMANAktienKurs

                                    'wenn die Aktie wechselt... muss neu geladen weden.
                                    'Nur Einmal je Firma den Kurs berechnen und anzeigen
                                    If LRec_Depot.Aktienfirma <> strAktienfirma Then
                                        Dim LRec_Aktien_Suchdaten As New FIMANAktienKurs

                                        'Aktienfirma ist anders, neu einsteigen
                                        LRec_Aktien_Suchdaten.AKTIENFIRMA = Trim(LRec_Depot.Aktienfirma)
                                        LRec_Aktien_Suchdaten.WKN = Trim(LRec_Depot.WKN)
                                        LRec_Aktien_Suchdaten.ISIN = Trim(LRec_Depot.ISIN)
                                        LRec_Aktien_Suchdaten.TICKER = Trim(LRec_Depot.Kuerzel)

                                        'Aktieninformationen zu Depot hinzufügen
                                        Dim LRec_AktienStamm As New FIMANAktienName
                                        LRec_AktienStamm = AktienStamm_Auswahl(LRec_Aktien_Suchdaten, LSQLServer)

                                        ' A security typed into the depot and missing from the master data comes
                                        ' back without a name (AKTIE Nothing) and gets no prices.
                                        If LRec_AktienStamm Is Nothing = False AndAlso LRec_AktienStamm.AKTIE IsNot Nothing Then
                                            LRec_Aktien_Suchdaten.AKTIENFIRMA = LRec_AktienStamm.AKTIE
                                            LRec_Aktien_Suchdaten.WKN = LRec_AktienStamm.WKN
                                            LRec_Aktien_Suchdaten.ISIN = LRec_AktienStamm.ISIN
                                            LRec_Aktien_Suchdaten.TICKER = LRec_AktienStamm.TICKER
                                            LRec_Aktien_Suchdaten.NR = LRec_AktienStamm.NR
                                            LRec_Aktien_Suchdaten.Waehrung = LRec_AktienStamm.WAEHRUNG
                                            LStr_Dep_Waehrung = LRec_AktienStamm.WAEHRUNG

                                            If LBoo_aktuellen_Kurs_suchen = True Then
                                                'Währung feststellen, dazu den aktuellen Kurs einlesen, Quelle ist Dateneinleser Yahoo
                                                'Aktuellen Kurs suchen. bis 7 Tage vorher suchen, wenn überhaupt kein Kurs gefunden, oder Eurofaktor nicht groesser 0
                                                If LRec_Kurs_heute.ReadIsinWknKuerzelDatum(Helper.Trim(LRec_Aktien_Suchdaten.ISIN), Helper.Trim(LRec_Aktien_Suchdaten.WKN), Helper.Trim(LRec_Aktien_Suchdaten.TICKER), LRec_Aktien_Suchdaten.Waehrung, Now, 1, LSQLServer, LRec_AktienStamm.SPLITTINGFAKTOR, LRec_AktienStamm.AKTIENART, GMandant) = True Then
                                                    LDou_Kursdatum_heute = LRec_Kurs_heute.DATUM
                                                    LDou_Kurs_heute = LRec_Kurs_heute.KursClose

                                                    If Not LRec_AktienStamm.AKTIENART = 8 Then
                                                        ' Scales the price by the ratio of split factors.
                                                        ' For example, a close of 100 with a price factor of
                                                        ' 1 and a master factor of 2 gives 100 * 1 / 2 = 50.
                                                        ' AKTIENART 8 is left unscaled.
                                                        LDou_Kurs_heute = LDou_Kurs_heute * LRec_Kurs_heute.SPLITTINGFAKTOR / LRec_AktienStamm.SPLITTINGFAKTOR
                                                    Else
                                                        LDou_Kurs_heute = LDou_Kurs_heute

                                                    End If
                                                Else
                                                    LDou_Kursdatum_heute = 0
                                                    LDou_Kurs_heute = 0
                                                End If
                                            End If

                                            ' The price at the chosen date is read only when a
                                            ' current price was found. Otherwise LDou_Kurs_gestern
                                            ' is set to 0.
                                            If LDou_Kursdatum_heute > 0 Then
                                                If LRec_Kurs_gestern.ReadIsinWknKuerzelDatum(Helper.Trim(LRec_Aktien_Suchdaten.ISIN), Helper.Trim(LRec_Aktien_Suchdaten.WKN), Helper.Trim(LRec_Aktien_Suchdaten.TICKER), LRec_Aktien_Suchdaten.Waehrung, dtpWertentwicklungDatum.Value, 1, LSQLServer, LRec_AktienStamm.SPLITTINGFAKTOR, LRec_AktienStamm.AKTIENART, GMandant) = True Then
                                                    LDou_Kurs_gestern = LRec_Kurs_gestern.KursClose

                                                    LStr_DatumGestern = Format(DateTime.FromOADate(LRec_Kurs_gestern.DATUM), "dd.MM.yyyy")
                                                    ' The date of the price found for the chosen date
                                                    ' becomes Kaufdatum. The annualised return and the
                                                    ' Spekulationsfrist mark in Depot_auflisten
                                                    ' therefore count from that date, not from the
                                                    ' stored purchase.
                                                    LDou_Kaufdatum = LRec_Kurs_gestern.DATUM
                                                    'Kurs bleibt wie der aktuelle Kurs in der Währung der Aktie.
                                                Else
                                                    LDou_Kurs_gestern = 0
                                                    LStr_DatumGestern = ""
                                                End If

                                                LRec_Depot.KursdatumGestern = LRec_Kurs_gestern.DATUM
                                                LRec_Depot.KurswertGestern = LDou_Kurs_gestern

                                                ' strAktienfirma is set only when a current price
                                                ' was found. If none was found, the next record of
                                                ' the same company triggers a fresh lookup.
                                                strAktienfirma = LRec_Depot.Aktienfirma
                                            Else
                                                LDou_Kurs_gestern = 0
                                                LStr_DatumGestern = ""
                                                LDou_Kaufdatum = LRec_Depot.Kaufdatum
                                            End If
                                        Else
                                            LDou_Kursdatum_heute = 0
                                            LDou_Kurs_heute = 0
                                            LDou_Kurs_gestern = 0
                                            LStr_DatumGestern = ""
                                            LDou_Kaufdatum = LRec_Depot.Kaufdatum
                                        End If
                                    End If

                                    LRec_Depot.KursdatumHeute = LDou_Kursdatum_heute
                                    LRec_Depot.KurswertHeute = LDou_Kurs_heute

                                    LRec_Depot.KursdatumGestern = LRec_Kurs_gestern.DATUM
                                    LRec_Depot.KurswertGestern = LDou_Kurs_gestern

                                    LRec_Depot.WAEHRUNG = LStr_Dep_Waehrung

                                    LRec_Depot.Kaufdatum = LDou_Kaufdatum
                                    LRec_Depot.Ausgabekurs = LDou_Kurs_gestern

                                    'Einkaufskurs einsetzen
                                    LDou_EK_Kurs_ohne_Geb = LRec_Depot.Anzahl * LRec_Depot.Ausgabekurs

                                    If LRec_Depot.BERECHNEN_UNTERDRÜCKEN = False Then 'Nur aktive Posten ausgeben

                                        LDou_Aktiengesamtwert(WaehrungsID(LRec_Depot.WAEHRUNG)) = LDou_Aktiengesamtwert(WaehrungsID(LRec_Depot.WAEHRUNG)) + LDou_EK_Kurs_ohne_Geb

                                    End If


                                    'Akuellenkurs einsetzen
                                    LDou_akt_Kurs_ohne_Geb = LRec_Depot.Anzahl * LRec_Depot.KurswertHeute

                                    If LRec_Depot.BERECHNEN_UNTERDRÜCKEN = False Then 'Nur aktive Posten ausgeben

                                        LDou_Aktiengesamtwert_akt_Kurs(WaehrungsID(LRec_Depot.WAEHRUNG)) = LDou_Aktiengesamtwert_akt_Kurs(WaehrungsID(LRec_Depot.WAEHRUNG)) + LDou_akt_Kurs_ohne_Geb

                                    End If

                                    'EinkaufsGebuehren dazurechnen
                                    LDou_EK_Kurs_Geb = LDou_EK_Kurs_ohne_Geb + LDou_EK_Kurs_ohne_Geb * (LRec_Depot.EK_PROZENT + LRec_Depot.EK_COURTAGE) / 100 + LRec_Depot.EK_PAUSCH + LRec_Depot.EK_CLEARING

                                    If LRec_Depot.BERECHNEN_UNTERDRÜCKEN = False Then 'Nur aktive Posten ausgeben

                                        LDou_Aktiengesamtwert_EK_Kurs_Geb(WaehrungsID(LRec_Depot.WAEHRUNG)) = LDou_Aktiengesamtwert_EK_Kurs_Geb(WaehrungsID(LRec_Depot.WAEHRUNG)) + LDou_EK_Kurs_Geb

                                    End If

                                    'Verkaufsgebuehren vom jetzigen Betrag abziehen
                                    LDou_akt_Kurs_Geb = LDou_akt_Kurs_ohne_Geb - LDou_akt_Kurs_ohne_Geb * (LRec_Depot.VK_PROZENT + LRec_Depot.VK_COURTAGE) / 100 - LRec_Depot.VK_PAUSCH - LRec_Depot.VK_CLEARING
                                    If LRec_Depot.BERECHNEN_UNTERDRÜCKEN = False Then 'Nur aktive Posten ausgeben

                                        LDou_Aktiengesamtwert_akt_Kurs_Geb(WaehrungsID(LRec_Depot.WAEHRUNG)) = LDou_Aktiengesamtwert_akt_Kurs_Geb(WaehrungsID(LRec_Depot.WAEHRUNG)) + LDou_akt_Kurs_Geb

                                    End If

                                    If LRec_Depot.BERECHNEN_UNTERDRÜCKEN = False Then 'Nur aktive Posten ausgeben

                                        ' These global per-art, per-depot totals include fees on
                                        ' both sides. They are cleared at the start of every run.
                                        GDou_Aktien_Bestand_Kauf(LRec_Depot.AKTIEN_ART, LRec_Depot.DEPOT_NUMMER) = GDou_Aktien_Bestand_Kauf(LRec_Depot.AKTIEN_ART, LRec_Depot.DEPOT_NUMMER) + LDou_EK_Kurs_Geb
                                        GDou_Aktien_Bestand_VerKauf(LRec_Depot.AKTIEN_ART, LRec_Depot.DEPOT_NUMMER) = GDou_Aktien_Bestand_VerKauf(LRec_Depot.AKTIEN_ART, LRec_Depot.DEPOT_NUMMER) + LDou_akt_Kurs_Geb

                                    End If

                                    If LBoo_SummenDarstellung = True Then
                                        'Format Kurs
                                        LStr_KursHeute = Helper.Zahlformat(LRec_Depot.KurswertHeute)
                                        LStr_KursGestern = Helper.Zahlformat(LDou_Kurs_gestern)

                                        LStr_DatumHeute = Format(DateTime.FromOADate(LRec_Depot.KursdatumHeute), "dd.MM.yyyy")

                                        'Depot auflisten
                                        Depot_auflisten(LRec_Depot, LStr_DatumHeute, LStr_KursHeute, LDou_EK_Kurs_Geb, LDou_akt_Kurs_Geb, LDou_Zeitraum, LDou_Kurs_gestern)

                                    End If

                                End If

                            End If

                        End If

                    End If

                Next

                LInt_Z = LInt_Z + 2

                If LBoo_SummenDarstellung = True Then
                    'Summen-Gesamtwerte je Waehrung darstellen
                    Dim LInt_Anzahl_Waehrungen As Integer = 0
                    For Each sWaehrung In MStr_WaehrungsListe
                        'Umrechnung berechnen
                        Dim LDec_Umrechnung As Double = 1

                        If LInt_Anzahl_Waehrungen <= MStr_WaehrungsListe.Count Then
                            'je nach unterschiedlicher Waehrung

                            If LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen) > 0 Or LDou_Aktiengesamtwert_akt_Kurs(LInt_Anzahl_Waehrungen) > 0 Or LDou_Aktiengesamtwert_akt_Kurs_Geb(LInt_Anzahl_Waehrungen) > 0 Then

                                'Eurokurs von jeder Waehrung....
                                For Each LRec_Waehrungen As FIMANWaehrung In FIMANWaehrung.WaehrungsListe
                                    ' Only currencies with a non-empty Name are looked up. The
                                    ' factor is 1 / KursClose, so a close of 1.25 gives 0.8, and
                                    ' 1000 converts to 800.
                                    If LRec_Waehrungen.Kennung = sWaehrung And LRec_Waehrungen.Name <> "" Then
                                        Dim LRecAktienKurs_Sum_Eurokurs_dazu As New FIMANAktienKurs
                                        Dim LDou_Zeitraum_Startdatum As Double = 1
                                        Dim LDou_Zeitraum_Endedatum As Double = 0

                                        If LRecAktienKurs_Sum_Eurokurs_dazu.ReadSuchtext(LRec_Waehrungen.Name, LSQLServer, LDou_Zeitraum_Startdatum, LDou_Zeitraum_Endedatum, GMandant) = True Then
                                            LDec_Umrechnung = 1 / LRecAktienKurs_Sum_Eurokurs_dazu.KursClose
                                        End If
                                    End If
                                Next

                                Dim lvi As New ListViewItem("")
                                For LInt_Spalte As Integer = 1 To 17
                                    lvi.SubItems.Add("")
                                Next LInt_Spalte

                                ' The sum row has the same 18 columns as Depot_auflisten: the
                                ' first cell plus 17 subitems, ending with the currency. Changing
                                ' one layout means changing the other.
                                Dim lvwAktienItem As New ListViewItem("Summe")

                                lvwAktienItem.SubItems.Add("")
                                lvwAktienItem.SubItems.Add("")
                                lvwAktienItem.SubItems.Add("") 'Ausgabekurs
                                lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen)))

                                lvwAktienItem.SubItems.Add("") 'Datum Heute
                                lvwAktienItem.SubItems.Add("") 'Kurs Heute
                                lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert_akt_Kurs(LInt_Anzahl_Waehrungen)))
                                lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert_akt_Kurs(LInt_Anzahl_Waehrungen) - LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen)))
                                ' The percentage is left empty when the purchase total is 0, to
                                ' avoid a division by zero.
                                If Not LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen) = 0 Then
                                    lvwAktienItem.SubItems.Add(Helper.Zahlformat(((LDou_Aktiengesamtwert_akt_Kurs(LInt_Anzahl_Waehrungen) / LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen)) - 1) * 100))
                                Else
                                    lvwAktienItem.SubItems.Add("")
                                End If
                                lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert_EK_Kurs_Geb(LInt_Anzahl_Waehrungen)))
                                lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert_akt_Kurs_Geb(LInt_Anzahl_Waehrungen)))
                                lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert_akt_Kurs_Geb(LInt_Anzahl_Waehrungen) - LDou_Aktiengesamtwert_EK_Kurs_Geb(LInt_Anzahl_Waehrungen)))

                                If Not LDou_Aktiengesamtwert_EK_Kurs_Geb(LInt_Anzahl_Waehrungen) = 0 Then
                                    lvwAktienItem.SubItems.Add(Helper.Zahlformat(((LDou_Aktiengesamtwert_akt_Kurs_Geb(LInt_Anzahl_Waehrungen) / LDou_Aktiengesamtwert_EK_Kurs_Geb(LInt_Anzahl_Waehrungen)) - 1) * 100))
                                Else
                                    lvwAktienItem.SubItems.Add("")
                                End If
                                lvwAktienItem.SubItems.Add("")
                                lvwAktienItem.SubItems.Add("")
                                lvwAktienItem.SubItems.Add("") 'spekulationsfrist
                                lvwAktienItem.SubItems.Add(MStr_WaehrungsListe(LInt_Anzahl_Waehrungen))
                                lvwAktienItem.ToolTipText = "Summe"
                                LvAktien.Items.Add(lvwAktienItem)

                                ' The euro row is added only when the factor differs from 1. A
                                ' currency without a found rate, or with a rate of exactly 1, gets
                                ' just its own row.
                                If Not LDec_Umrechnung = 1 Then

                                    Dim lvwUmrechnungsItem As New ListViewItem("Summe")

                                    lvwUmrechnungsItem.SubItems.Add("")
                                    lvwUmrechnungsItem.SubItems.Add("")
                                    lvwUmrechnungsItem.SubItems.Add("") 'Ausgabekurs
                                    lvwUmrechnungsItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen) * LDec_Umrechnung))

                                    lvwUmrechnungsItem.SubItems.Add("") 'Datum Heute
                                    lvwUmrechnungsItem.SubItems.Add("") 'Kurs Heute
                                    lvwUmrechnungsItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert_akt_Kurs(LInt_Anzahl_Waehrungen) * LDec_Umrechnung))
                                    lvwUmrechnungsItem.SubItems.Add(Helper.Zahlformat((LDou_Aktiengesamtwert_akt_Kurs(LInt_Anzahl_Waehrungen) - LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen)) * LDec_Umrechnung))
                                    If Not LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen) = 0 Then
                                        ' Percentages are ratios of two amounts in the same
                                        ' currency, so they are shown unconverted.
                                        lvwUmrechnungsItem.SubItems.Add(Helper.Zahlformat(((LDou_Aktiengesamtwert_akt_Kurs(LInt_Anzahl_Waehrungen) / LDou_Aktiengesamtwert(LInt_Anzahl_Waehrungen)) - 1) * 100))
                                    Else
                                        lvwUmrechnungsItem.SubItems.Add("")
                                    End If
                                    lvwUmrechnungsItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert_EK_Kurs_Geb(LInt_Anzahl_Waehrungen) * LDec_Umrechnung))
                                    lvwUmrechnungsItem.SubItems.Add(Helper.Zahlformat(LDou_Aktiengesamtwert_akt_Kurs_Geb(LInt_Anzahl_Waehrungen) * LDec_Umrechnung))
                                    lvwUmrechnungsItem.SubItems.Add(Helper.Zahlformat((LDou_Aktiengesamtwert_akt_Kurs_Geb(LInt_Anzahl_Waehrungen) - LDou_Aktiengesamtwert_EK_Kurs_Geb(LInt_Anzahl_Waehrungen)) * LDec_Umrechnung))

                                    If Not LDou_Aktiengesamtwert_EK_Kurs_Geb(LInt_Anzahl_Waehrungen) = 0 Then
                                        lvwUmrechnungsItem.SubItems.Add(Helper.Zahlformat(((LDou_Aktiengesamtwert_akt_Kurs_Geb(LInt_Anzahl_Waehrungen) / LDou_Aktiengesamtwert_EK_Kurs_Geb(LInt_Anzahl_Waehrungen)) - 1) * 100))
                                    Else
                                        lvwUmrechnungsItem.SubItems.Add("")
                                    End If
                                    lvwUmrechnungsItem.SubItems.Add("")
                                    lvwUmrechnungsItem.SubItems.Add("")
                                    lvwUmrechnungsItem.SubItems.Add("") 'spekulationsfrist
                                    lvwUmrechnungsItem.SubItems.Add("Umrechnung EURO")
                                    lvwUmrechnungsItem.ToolTipText = "Summe"
                                    LvAktien.Items.Add(lvwUmrechnungsItem)

                                End If
                            End If
                            LInt_Anzahl_Waehrungen = LInt_Anzahl_Waehrungen + 1
                        End If

                    Next
                End If

                'Depotwerte berechnen und auflisten
                AktienDepotWerte_auflisten(Aktien_Depot_Limits.chaDepotuebersicht, Aktien_Depot_Limits.LvZusammenfassung, Aktien_Depot_Limits.LvLimits, Aktien_Depot_Limits.tcAuflistungen, LBoo_SummenDarstellung, 0)

                'zuviel checken der zahlen  100% überzeugt sein....
                Bestände_speichern()

            Else
                'Meldung wenn der Depo leer ist. 
                Agenten_Speak("Depot laden", "Depot konnte nicht geladen werden.", True)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Depot_auflisten", ex, ex.Message)
        End Try

        ' This line sits after the Try block, so the flag is cleared even after an exception was
        ' reported.
        MBoo_Berechnung_laeuft = False

        OKOFF()

    End Sub

    Private Sub CreateListview()
        Try

            Helper.SpaltenBreite_laden_Tabelle("Depotverwaltung", LvAktien)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Depot_CreateListview", ex, ex.Message)
            ' The flag is also cleared when loading the column widths fails, but Depot_Berechnung
            ' carries on.
            MBoo_Berechnung_laeuft = False
        End Try

    End Sub

    ''' <summary>
    ''' Linear search over MStr_WaehrungsListe. With duplicate entries the last match wins. A
    ''' currency not in the list returns 0, so its amounts join the first currency's totals.
    ''' </summary>
    Public Function WaehrungsID(LStr_Waehrung As String) As Integer
        Dim LInt_ID = 0
        Dim LInt_Z As Integer = 0

        For Each LStr_Auswahl_Waehrung As String In MStr_WaehrungsListe
            If LStr_Auswahl_Waehrung = LStr_Waehrung Then LInt_ID = LInt_Z
            LInt_Z = LInt_Z + 1
        Next


        Return LInt_ID
    End Function
#End Region


    Public Sub Tabelle_darstellen(LBoo_WerteSichtbar As Boolean, LBoo_HinzufuegenModus As Boolean, LBoo_AenderungsModus As Boolean)
        Dim LBoo_DarstellungNeu As Boolean = True

        Select Case LBoo_WerteSichtbar
            Case False

            Case True

        End Select


        LvAktien.Refresh()

    End Sub

    'Depotwert in Tabelle eintragen
    Private Sub Depot_auflisten(DepotWert As FIMANAktienDepot, LStr_DatumHeute As String, LStr_KursHeute As String, LDou_EK_Kurs_Geb As Double, LDou_akt_Kurs_Geb As Double, LDou_Zeitraum As Double, LDou_Kurs_gestern As Double)

        Dim lvwAktienItem As New ListViewItem(DepotWert.Aktienfirma)

        lvwAktienItem.SubItems.Add(Helper.Zahlformat(DepotWert.Anzahl))
        lvwAktienItem.SubItems.Add(Format(DateTime.FromOADate(DepotWert.Kaufdatum), "dd.MM.yyyy"))
        lvwAktienItem.SubItems.Add(Helper.Zahlformat(DepotWert.Ausgabekurs))
        lvwAktienItem.SubItems.Add(Helper.Zahlformat(DepotWert.Anzahl * DepotWert.Ausgabekurs))

        lvwAktienItem.SubItems.Add(LStr_DatumHeute)
        lvwAktienItem.SubItems.Add(LStr_KursHeute)
        lvwAktienItem.SubItems.Add(Helper.Zahlformat(DepotWert.Anzahl * DepotWert.KurswertHeute))
        lvwAktienItem.SubItems.Add(Helper.Zahlformat(DepotWert.Anzahl * DepotWert.KurswertHeute - DepotWert.Anzahl * DepotWert.Ausgabekurs))

        ' Ausgabekurs is the price at the chosen date here, so a zero means no price was found.
        If Not DepotWert.Ausgabekurs = 0 Then
            lvwAktienItem.SubItems.Add(Helper.Zahlformat((DepotWert.KurswertHeute / DepotWert.Ausgabekurs - 1) * 100))
        Else
            lvwAktienItem.SubItems.Add("")
        End If

        'brutto Rendite EK
        lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_EK_Kurs_Geb))
        'brutto Rendite aktueller Kurs
        lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_akt_Kurs_Geb))
        lvwAktienItem.SubItems.Add(Helper.Zahlformat(LDou_akt_Kurs_Geb - LDou_EK_Kurs_Geb))
        If Not LDou_EK_Kurs_Geb = 0 Then
            lvwAktienItem.SubItems.Add(Helper.Zahlformat(((LDou_akt_Kurs_Geb / LDou_EK_Kurs_Geb) - 1) * 100))
        Else
            lvwAktienItem.SubItems.Add("")
        End If

        If Not DepotWert.Ausgabekurs = 0 Then
            ' Days between now and Kaufdatum as an OADate difference. The ByVal argument is
            ' overwritten locally only.
            LDou_Zeitraum = Now.ToOADate - DepotWert.Kaufdatum

            If DepotWert.BERECHNEN_UNTERDRÜCKEN = False Then 'Nur aktive Posten ausgeben
                If Not LDou_EK_Kurs_Geb = 0 And Not LDou_Zeitraum = 0 Then
                    ' Return scaled to a year. For example, 10 % over 73 days gives 10 * 365 / 73
                    ' = 50 %.
                    lvwAktienItem.SubItems.Add(Helper.Zahlformat(((LDou_akt_Kurs_Geb / LDou_EK_Kurs_Geb) - 1) * 100 * 365 / LDou_Zeitraum))
                Else
                    lvwAktienItem.SubItems.Add("")
                End If
            Else
                lvwAktienItem.SubItems.Add("")
            End If
        Else
            lvwAktienItem.SubItems.Add("")
        End If

        'wird dazugenommen.... 
        If Not LDou_Kurs_gestern = 0 Then
            ' Change against the price at the chosen date. For example, 110 against 100 gives 10.
            lvwAktienItem.SubItems.Add(Helper.Zahlformat(((DepotWert.KurswertHeute - LDou_Kurs_gestern) / LDou_Kurs_gestern) * 100, , , , 2))
        Else
            lvwAktienItem.SubItems.Add("")
        End If

        'Spekulationsfrist berechenen in Tagen
        If Now.ToOADate - DepotWert.Kaufdatum >= GDou_Tage_Spekulationsfrist Then
            lvwAktienItem.SubItems.Add("X")
        Else
            lvwAktienItem.SubItems.Add("")
        End If
        lvwAktienItem.SubItems.Add(DepotWert.WAEHRUNG)
        ' Tag carries the record's NR. Sum rows get no Tag.
        lvwAktienItem.Tag = DepotWert.NR
        lvwAktienItem.ToolTipText = DepotWert.Aktienfirma

        'Eintragung in Tabelle
        LvAktien.Items.Add(lvwAktienItem)


    End Sub

    ''' <summary>
    ''' All five panels are hidden first and then the given one is shown. A panel outside these five
    ''' leaves all five hidden.
    ''' </summary>
    Public Sub Panels_ausblenden(pan As Panel)
        panGrafischeEntwicklungAbfrage.Visible = False
        panGrafischeEntwicklungChart.Visible = False
        panStartseite.Visible = False
        panWertentwicklungDatumAbfrage.Visible = False
        panWertentwicklungTabelle.Visible = False
        pan.Visible = True
    End Sub

    Public Sub AktienArten()
        Dim LInt_Z As Integer

        'Aktienarten sammeln
        Aktienart_Bestimmen()

        cboAktienArt.Items.Clear()
        cboAktienArt.Items.Add("- alle -")
        For LInt_Z = 0 To 10
            cboAktienArt.Items.Add(GStr_Aktien_Art(LInt_Z))
        Next LInt_Z
        cboAktienArt.SelectedIndex = 0
    End Sub

    Public Sub Intervalle_auflisten()
        cboIntervallDatum.Items.Clear()
        cboIntervallDatum.Items.Add("jährlich zum 01.01.")
        cboIntervallDatum.Items.Add("monatlich zum 1.")
        cboIntervallDatum.Items.Add("wöchentlich (jeder 7. Tag)")
        cboIntervallDatum.Items.Add("täglich (nur bis 3650 Tage)")
        ' Index 1 makes monthly the default.
        cboIntervallDatum.SelectedIndex = 1
    End Sub

#Region "F01 zurück zum Modulmenue"
    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Modul_beenden()
    End Sub
#End Region

    '*****************************************************
    'F11) Drucken
    '*****************************************************
    Private Sub BtnDrucken_Click(sender As Object, e As EventArgs) Handles BtnDrucken.Click
        drucken()
    End Sub

    '*****************************************************
    'F99) Wertentwicklung berechnen
    '*****************************************************
    Private Sub BtnBerechnen_Click(sender As Object, e As EventArgs) Handles BtnBerechnen.Click

        Wertentwicklung_berechnen()

    End Sub

    Private Sub RpHilfe_Click(sender As Object, e As EventArgs) Handles RpHilfe.Click
        Hilfe_Assistent()
    End Sub


End Class
