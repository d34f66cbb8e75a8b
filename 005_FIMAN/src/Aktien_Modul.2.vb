Imports System.Data.SqlClient
Imports FIMANFassade

Partial Module Aktien_Modul
    '***************************************************************************************************************************
    ' Eigener Kursabruf
    '***************************************************************************************************************************
    Public Sub KursFavoriten_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer
            Case Auswahl.Beenden
                Aktien_Intraday_Menue.Modul_beenden()

            ' A VB Case never falls through, so NeuO, HinzufügenO, ÄndernO and LöschenO have no
            ' statements and do nothing. Only AktualisierenO reloads the list.
            Case Auswahl.NeuO
            Case Auswahl.HinzufügenO
            Case Auswahl.ÄndernO
            Case Auswahl.LöschenO
            Case Auswahl.AktualisierenO
                ' The reload is capped by the module-wide GInt_IntradayNews_Maximum_Anzeige, which
                ' as an Integer field is 0 until assigned.
                Aktien_Intraday_Menue.Liste_aktualisieren(Aktien_Modul.GInt_IntradayNews_Maximum_Anzeige, FIMANDatenbank.GSQLServer)

            Case Auswahl.KursChartsÖffnen
                ' ShowDialog blocks until the chart dialog closes, so the reload on the next line
                ' picks up changes made in it.
                Aktien_Intraday_KursCharts_verwalten.ShowDialog()
                Aktien_Intraday_Menue.Liste_aktualisieren(Aktien_Modul.GInt_IntradayNews_Maximum_Anzeige, FIMANDatenbank.GSQLServer)

            Case Auswahl.Sortierung
                Aktien_Intraday_Menue.ChartsSortieren()

            Case Auswahl.Kategorien
                Aktien_Intraday_Menue.Kategorien_verwalten()

            Case Auswahl.Drucken
                Noch_Nicht("Die Favoriten können noch nicht ausgedruckt werden")

            Case Auswahl.Einstellungen
                Aktien_Intraday_Menue.Einstellungen_bearbeiten()

            Case Auswahl.OffLineHilfe
                Aktien_Intraday_Menue.Offline_Hilfe_anzeigen()

            Case Auswahl.HilfeAssistent
                Aktien_Intraday_Menue.Hilfe_Assistent()

        End Select
    End Sub

    Public Sub Kursverwaltung_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Dim LStr_TabControl As String

        ' Only this dispatcher catches errors. Exceptions in the other ribbon dispatchers go to
        ' their callers.
        Try

            Select Case LAus_Menue_Nummer
                '''''''''''''''''''''''''''''''''''''
                ' Beenden
                '''''''''''''''''''''''''''''''''''''
                Case Auswahl.Beenden
                    Aktien_Kurseverwaltung.Modul_beenden()
                    '''''''''''''''''''''''''''''''''''''
                    ' Neu
                    '''''''''''''''''''''''''''''''''''''
                Case Auswahl.Neu
                    ' The action is chosen by the name of the active tab page. With no tab
                    ' selected, SelectedTab is Nothing and the resulting exception ends in the
                    ' Catch below. The Nachrichten tab and any tab not listed take no action.
                    LStr_TabControl = Aktien_Kurseverwaltung.TcKursverwaltung.SelectedTab.Name
                    Select Case LStr_TabControl
                        Case Aktien_Kurseverwaltung.TpStammdaten.Name
                            Aktien_Kurseverwaltung.Stammdaten_neu()
                        Case Aktien_Kurseverwaltung.TpHistorischeKurse.Name
                            Aktien_Kurseverwaltung.Kurse_New()
                        Case Aktien_Kurseverwaltung.TpNachrichten.Name
                        Case Aktien_Kurseverwaltung.TpNotizen.Name
                            Aktien_Kurseverwaltung.Notizen_neu()
                        Case Aktien_Kurseverwaltung.TpKGV.Name
                            Aktien_Kurseverwaltung.KGV_New()
                        Case Aktien_Kurseverwaltung.TpLinks.Name
                            Aktien_Kurseverwaltung.Links_New()
                        Case Aktien_Kurseverwaltung.TpDividende.Name
                            Aktien_Kurseverwaltung.Dividende_New()
                    End Select

                    '''''''''''''''''''''''''''''''''''''
                    ' Hinzufügen
                    '''''''''''''''''''''''''''''''''''''
                Case Auswahl.Hinzufügen
                    LStr_TabControl = Aktien_Kurseverwaltung.TcKursverwaltung.SelectedTab.Name
                    Select Case LStr_TabControl
                        Case Aktien_Kurseverwaltung.TpStammdaten.Name
                            Aktien_Kurseverwaltung.Stammdaten_hinzufuegen()
                        Case Aktien_Kurseverwaltung.TpHistorischeKurse.Name
                            Aktien_Kurseverwaltung.Kurse_Add()
                        Case Aktien_Kurseverwaltung.TpNachrichten.Name
                        Case Aktien_Kurseverwaltung.TpNotizen.Name
                            Aktien_Kurseverwaltung.Notizen_hinzufuegen()
                        Case Aktien_Kurseverwaltung.TpKGV.Name
                            Aktien_Kurseverwaltung.KGV_Add()
                        Case Aktien_Kurseverwaltung.TpLinks.Name
                            Aktien_Kurseverwaltung.Links_Add()
                        Case Aktien_Kurseverwaltung.TpDividende.Name
                            Aktien_Kurseverwaltung.Dividende_Add()
                    End Select

                    '''''''''''''''''''''''''''''''''''''
                    ' Ändern
                    '''''''''''''''''''''''''''''''''''''
                Case Auswahl.Ändern
                    LStr_TabControl = Aktien_Kurseverwaltung.TcKursverwaltung.SelectedTab.Name
                    Select Case LStr_TabControl
                        Case Aktien_Kurseverwaltung.TpStammdaten.Name
                            Aktien_Kurseverwaltung.Stammdaten_aendern()
                        Case Aktien_Kurseverwaltung.TpHistorischeKurse.Name
                            Aktien_Kurseverwaltung.Kurse_Change()
                        Case Aktien_Kurseverwaltung.TpNachrichten.Name
                        Case Aktien_Kurseverwaltung.TpNotizen.Name
                            Aktien_Kurseverwaltung.Notizen_aendern()
                        Case Aktien_Kurseverwaltung.TpKGV.Name
                            Aktien_Kurseverwaltung.KGV_Change()
                        Case Aktien_Kurseverwaltung.TpDividende.Name
                            Aktien_Kurseverwaltung.Dividende_Change()
                    End Select

                    '''''''''''''''''''''''''''''''''''''
                    ' Löschen
                    '''''''''''''''''''''''''''''''''''''
                Case Auswahl.Löschen
                    LStr_TabControl = Aktien_Kurseverwaltung.TcKursverwaltung.SelectedTab.Name
                    Select Case LStr_TabControl
                        Case Aktien_Kurseverwaltung.TpStammdaten.Name
                            Aktien_Kurseverwaltung.Stammdaten_loeschen()
                        Case Aktien_Kurseverwaltung.TpHistorischeKurse.Name
                            Aktien_Kurseverwaltung.Kurse_Delete()
                        Case Aktien_Kurseverwaltung.TpNachrichten.Name
                        Case Aktien_Kurseverwaltung.TpNotizen.Name
                            Aktien_Kurseverwaltung.Notizen_loeschen()
                        Case Aktien_Kurseverwaltung.TpKGV.Name
                            Aktien_Kurseverwaltung.KGV_Delete()
                        Case Aktien_Kurseverwaltung.TpDividende.Name
                            Aktien_Kurseverwaltung.Dividende_Delete()
                    End Select

                    '''''''''''''''''''''''''''''''''''''
                    ' Charts + List
                    '''''''''''''''''''''''''''''''''''''
                Case Auswahl.ProfiCHarts
                    Aktien_Kurseverwaltung.ProfiChart_darstellen()

                Case Auswahl.ChartsListe
                    Aktien_Kurseverwaltung.SSCommand3_Click()

                Case Auswahl.Importieren
                    Aktien_Kurseverwaltung.manueller_Import_von_Kursen()

                Case Auswahl.Wachstumswerte
                    Wachstumswerte_aufrufen()

                Case Auswahl.NewsGemeldet
                    Aktien_Kurseverwaltung.News_hierzu_melden()

                Case Auswahl.VotumGemeldet
                    Aktien_Kurseverwaltung.Votum_hierzu_melden()

                Case Auswahl.Hilfe
                    Aktien_Kurseverwaltung.Offline_Hilfe_anzeigen()

                Case Auswahl.Drucken
                    Noch_Nicht("Kurse können noch nicht gedruckt werden")

                Case Auswahl.WebHilfe
                    ' WebHilfe opens the same offline help as Hilfe.
                    Aktien_Kurseverwaltung.Offline_Hilfe_anzeigen()

                ' This case has no statements, so Einstellungen does nothing in this window.
                Case Auswahl.Einstellungen


                Case Auswahl.HilfeAssistent
                    ' False is passed to Hilfe_Assistent here, as in the depot window.
                    Aktien_Kurseverwaltung.Hilfe_Assistent(False)

                Case Auswahl.DarstellungEntwicklung
                    '''''''''''''''''''''''''''''''''''''
                    ' Entwicklung 
                    '''''''''''''''''''''''''''''''''''''
                    LStr_TabControl = Aktien_Kurseverwaltung.TcKursverwaltung.SelectedTab.Name
                    ' The Entwicklung view is drawn only when its tab is active; otherwise the
                    ' command is ignored.
                    If LStr_TabControl = Aktien_Kurseverwaltung.TpEntwicklung.Name Then
                        Aktien_Kurseverwaltung.Darstellen_Entwicklung()
                    End If
            End Select

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kursverwaltung_Ribbon_Auswertung", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Public Sub Weltkarte_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer
            '''''''''''''''''''''''''''''''''''''
            ' Beenden
            '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Beenden
                WeltKarteForm.Modul_beenden()

            Case Auswahl.HilfeAssistent
                WeltKarteForm.Hilfe_Assistent()

        End Select
    End Sub

    Public Sub KI_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer
            Case Auswahl.Aktualisieren
                Aktien_KI.Aktualisieren()

            Case Auswahl.Beenden
                Aktien_KI.Modul_beenden()

            Case Auswahl.Neu
                Aktien_KI.Neu()

            Case Auswahl.Hinzufügen
                Aktien_KI.Hinzufuegen()

            Case Auswahl.Ändern
                Aktien_KI.Aendern()

            Case Auswahl.Löschen
                Aktien_KI.Loeschen()

            ' NewsMelden and ChartsListe have no statements and do nothing. The message belongs to
            ' Drucken only.
            Case Auswahl.NewsMelden
            Case Auswahl.ChartsListe
            Case Auswahl.Drucken
                Noch_Nicht("Bei der KI kann nichts gedruckt werden")

            Case Auswahl.HilfeAssistent
                Aktien_KI.Hilfe_Assistent()
        End Select
    End Sub
    '***************************************************************************************************************************
    ' Aktien Kursliste
    '***************************************************************************************************************************
    Public Sub Aktien_Kursliste_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            '''''''''''''''''''''''''''''''''''''
            ' Beenden
            '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Beenden
                Aktien_Kursliste.Modul_beenden()
                '''''''''''''''''''''''''''''''''''''
                ' Aktualisieren
                '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Aktualisieren
                Aktien_Kursliste.Aktualisieren()
                '''''''''''''''''''''''''''''''''''''
                ' Neu
                '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Neu
                '''''''''''''''''''''''''''''''''''''
                ' Hinzufügen
                '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Hinzufügen
                '''''''''''''''''''''''''''''''''''''
                ' Ändern
                '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Ändern
                '''''''''''''''''''''''''''''''''''''
                ' Löschen
                '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Löschen
            ' Neu, Hinzufügen, Ändern and Löschen above have no statements, so they do nothing in
            ' this list.
            Case Auswahl.KursChartsÖffnen
                ' ShowDialog blocks until the dialog closes, so the favourites are listed again
                ' only after any edits are finished.
                Aktien_Intraday_KursCharts_verwalten.ShowDialog()
                Aktien_Kursliste.Favoriten_auflisten()

            Case Auswahl.ChartsListe
            Case Auswahl.Drucken
                Noch_Nicht("Bei den Kurslisten kann noch nichts gedruckt werden")

            Case Auswahl.OffLineHilfe
                Aktien_Kursliste.Offline_Hilfe_anzeigen()

            Case Auswahl.HilfeAssistent
                Aktien_Kursliste.Hilfe_Assistent()

        End Select

    End Sub
    '***************************************************************************************************************************
    ' Aktiendepot Limits
    '***************************************************************************************************************************
    Public Sub Aktiendepot_Limits_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer
            '''''''''''''''''''''''''''''''''''''
            ' Beenden
            '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Beenden
                Aktien_Depot_Limits.Modul_beenden()

            ' Neu, Hinzufügen, Ändern and Löschen do nothing here. Only Drucken prints, since a
            ' Case never falls through.
            Case Auswahl.Neu
            Case Auswahl.Hinzufügen
            Case Auswahl.Ändern
            Case Auswahl.Löschen
            Case Auswahl.Drucken
                Aktien_Depot_Limits.Drucken()

            Case Auswahl.Aktualisieren
                Aktien_Depot_Limits.Aktualisieren()

            Case Auswahl.HilfeAssistent
                Aktien_Depot_Limits.Hilfe_Assistent()
        End Select
    End Sub
    '*************************************************************************************
    ' Depotverwaltung
    '*************************************************************************************
    Public Sub DepotVerwaltung_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer
            '''''''''''''''''''''''''''''''''''''
            ' Beenden
            '''''''''''''''''''''''''''''''''''''
            Case Auswahl.Beenden
                Aktien_Depot.Modul_beenden()
            Case Auswahl.Neu
                Aktien_Depot.Depot_Neu()

            Case Auswahl.Hinzufügen
                Aktien_Depot.Depot_Hinzufügen(FIMANDatenbank.GSQLServer)

            Case Auswahl.Ändern
                Aktien_Depot.Depot_Aendern()

            Case Auswahl.Löschen
                Aktien_Depot.Depot_Loeschen(FIMANDatenbank.GSQLServer)

            Case Auswahl.Aktualisieren
                ' The standard order from Konstanten is applied on every refresh, so any other
                ' order chosen earlier is replaced.
                Dim LInt_Art As String = Konstanten.DepotSortierung_Standard()
                Aktien_Depot.Depotverwaltung_auflisten(FIMANDatenbank.GSQLServer, LInt_Art)

            Case Auswahl.Drucken
                Aktien_Depot.Depot_drucken()

            Case Auswahl.Einstellungen
                Aktien_Depot.Einstellungen_aufrufen()

            Case Auswahl.KaufVerkauf, Auswahl.Aktion1
                ' The handler is called directly as a method, so it runs without any click event
                ' being raised.
                Aktien_Depot.Command2_Click()

            ' Splitting has no statements, so only Dividenden and Aktion3 call Command6_Click.
            Case Auswahl.Splitting
            Case Auswahl.Dividenden, Auswahl.Aktion3
                Aktien_Depot.Command6_Click()

            Case Auswahl.Umsatztext
                Aktien_Depot.Command14_Click()

            ' NewsGemeldet has no statements, so only ÜbersichtObersicht shows the overview.
            Case Auswahl.NewsGemeldet
            Case Auswahl.ÜbersichtObersicht
                Aktien_Depot.Depot_Uebersicht()

            Case Auswahl.OffLineHilfe
                Aktien_Depot.Offline_Hilfe_anzeigen()

            Case Auswahl.HilfeAssistent
                Aktien_Depot.Hilfe_Assistent(False)

        End Select

    End Sub
    '***************************************************************************************************************************
    ' Aktienmärkte laden
    '***************************************************************************************************************************
    Public Function AktienMärkte_laden() As List(Of FIMANAktienMarkt)
        Dim LList_AktienMarkt As List(Of FIMANAktienMarkt)

        ' This query sits outside the Try, so an exception from it reaches the caller instead of
        ' Fehler.Anzeige.
        LList_AktienMarkt = FIMANAktienMarkt.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        Try
            If LList_AktienMarkt.Count > 0 Then
            Else
                ' This branch is reached when no markets are stored for the current client.
                ' AktienMärkte_Grunddaten queries again and appends the built-in defaults.
                LList_AktienMarkt = AktienMärkte_Grunddaten()
            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Modul:AktienMärkte_laden", ex, ex.Message, True, True, False)
        End Try
        ' After a caught error this returns whatever was last assigned, which is the result of the
        ' first query.
        Return LList_AktienMarkt
    End Function

    Public Sub Spekulations_Arten()
        ' The array must already be allocated with an upper bound of at least 7. It is declared
        ' without a size, so calling this before it is allocated throws. Index 0 holds an empty
        ' entry, and the categories fill indexes 1 to 7 in the order listed.
        GT_Aktie_Spekulations_Arten(0) = ""
        GT_Aktie_Spekulations_Arten(1) = "stetig verzinsend"
        GT_Aktie_Spekulations_Arten(2) = "Ertrag"
        GT_Aktie_Spekulations_Arten(3) = "konservativ"
        GT_Aktie_Spekulations_Arten(4) = "Wachstum"
        GT_Aktie_Spekulations_Arten(5) = "spekulativ"
        GT_Aktie_Spekulations_Arten(6) = "Chance"
        GT_Aktie_Spekulations_Arten(7) = "hoch spekulativ"

    End Sub

    Public Function AktienMärkte_Grunddaten() As List(Of FIMANAktienMarkt)
        Dim LList_AktienMarkt As List(Of FIMANAktienMarkt)

        ' This starts from the stored markets rather than an empty list. Only when nothing is
        ' stored does each default land at the index equal to its Nr. With stored entries present,
        ' the defaults are appended after them, so Nr values can occur twice.
        LList_AktienMarkt = FIMANAktienMarkt.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        ' With an empty starting list each Nr equals its list index, for example "Nikkei 225" at
        ' index 10 and "Union-Investment-Fonds" at index 17.
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 0, .Name = ""})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 1, .Name = "DAX 30"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 2, .Name = "DAX 100"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 3, .Name = "Neuer Markt"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 4, .Name = "NEMAX 50"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 5, .Name = "NEMAX All Share"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 6, .Name = "geregelter Markt"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 7, .Name = "DOW Jones Ind."})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 8, .Name = "Nasdaq"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 9, .Name = "S&P 500"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 10, .Name = "Nikkei 225"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 11, .Name = "MDAX"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 12, .Name = "SMAX"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 13, .Name = "ComInvest-Fonds"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 14, .Name = "Deka-Fonds"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 15, .Name = "DIT-Fonds"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 16, .Name = "DWS-Fonds"})
        LList_AktienMarkt.Add(New FIMANAktienMarkt With {.Nr = 17, .Name = "Union-Investment-Fonds"})

        Return LList_AktienMarkt
    End Function
    '***************************************************************************************************************************
    ' Leerer Inhalt Aktien KGV
    '***************************************************************************************************************************
    Public Sub AktienKGV_leer()
        ' This resets the shared module-level record in place, so every reader of
        ' GT_AktienKGV_Daten sees the empty values afterwards.
        GT_AktienKGV_Daten.NR = 0  'LONG
        GT_AktienKGV_Daten.AKTIENFIRMA = ""
        GT_AktienKGV_Daten.KGV = 0  'dOUBLE
        GT_AktienKGV_Daten.KCV = 0  'dOUBLE
        GT_AktienKGV_Daten.RENDITE = 0  'dOUBLE
        GT_AktienKGV_Daten.GEWINN_WACHSTUM = 0  'dOUBLE
        GT_AktienKGV_Daten.UMSATZ = 0  'dOUBLE
        GT_AktienKGV_Daten.MARKTKAPITAL = 0  'dOUBLE
        GT_AktienKGV_Daten.DATUM = 0  'dOUBLE
        GT_AktienKGV_Daten.ZEITRAUM = ""
        GT_AktienKGV_Daten.RESERVE1 = 0  'dOUBLE
        GT_AktienKGV_Daten.RESERVE2 = 0  'dOUBLE
        GT_AktienKGV_Daten.RESERVE3 = ""
        GT_AktienKGV_Daten.RESERVE4 = ""
        GT_AktienKGV_Daten.DIVIDENDE = 0    'DOUBLE     ' Dividende
        GT_AktienKGV_Daten.UMSATZWACHSTUM = 0   'DOUBLE     ' Umsatzwachstum
        GT_AktienKGV_Daten.INFOS = ""
        GT_AktienKGV_Daten.WKN = ""
        GT_AktienKGV_Daten.KUERZEL = ""
        GT_AktienKGV_Daten.ISIN = ""
        GT_AktienKGV_Daten.PROVIDER = ""
    End Sub
    '***************************************************************************************************************************
    ' Leerer Inhalt Aktien Info
    '***************************************************************************************************************************
    Public Sub AktienInfos_leer()
        ' This resets the shared GT_AktienInfo_Daten in place rather than returning a new record.
        GT_AktienInfo_Daten.Nr = 0
        GT_AktienInfo_Daten.Aktienfirma = ""
        GT_AktienInfo_Daten.Info = ""
        GT_AktienInfo_Daten.Datum = 0
        GT_AktienInfo_Daten.Ersatz1 = ""
        GT_AktienInfo_Daten.Ersatz2 = ""
    End Sub
    '***************************************************************************************************************************
    ' Leere Aktien News 
    '***************************************************************************************************************************
    Public Function AktienNews_leer(LT_AktienNews_Daten As FIMANNews) As FIMANNews
        ' Callers should use the returned record. The parameter is passed ByVal, so whether the
        ' caller's own variable changes depends on whether FIMANNews is a class or a structure.
        LT_AktienNews_Daten.Nr = 0
        LT_AktienNews_Daten.Anbieter = ""
        LT_AktienNews_Daten.Titel = ""
        LT_AktienNews_Daten.Nachricht = ""
        LT_AktienNews_Daten.Datum = 0 'DOUBLE 
        LT_AktienNews_Daten.Reserve1 = 0 'DOUBLE 
        LT_AktienNews_Daten.Reserve2 = 0 'DOUBLE 
        LT_AktienNews_Daten.Reserve3 = ""
        LT_AktienNews_Daten.WKN = ""
        LT_AktienNews_Daten.ISIN = ""
        LT_AktienNews_Daten.Gelesen = False
        LT_AktienNews_Daten.Link = ""
        LT_AktienNews_Daten.Loeschen = False
        Return LT_AktienNews_Daten
    End Function
    '***************************************************************************************************************************
    ' Anbieter Import
    '***************************************************************************************************************************
    Public Function AktienAnbieter_leer() As FIMANAktienImportDatum
        ' A new instance is created per call, so two callers never receive the same record.
        Dim Datum As New FIMANAktienImportDatum

        Datum.Nr = 0
        Datum.Anbieter = ""
        Datum.Info = ""
        Datum.Datum = 0
        Return Datum
    End Function

    Public Sub AktienKategorien_leer()
        ' This resets the shared GT_AktienKategorien in place; every reader of the module field
        ' sees the empty values.
        GT_AktienKategorien.Nr = 0
        GT_AktienKategorien.NrWeb = 0
        GT_AktienKategorien.Name = ""
    End Sub
    '***************************************************************************************************************************
    ' Leerer Inhalt des Strukturarrays für Aktieninformationen
    '***************************************************************************************************************************
    Public Function AktienNamen_leer(ByVal AktienName As FIMANAktienName) As FIMANAktienName
        ' Callers should use the returned record. With ByVal, the caller's variable is changed
        ' only if FIMANAktienName is a class.
        AktienName.NR = 0
        AktienName.AKTIE = ""
        AktienName.LOGO = ""
        AktienName.INFO = ""
        AktienName.NENNWERT = 0
        AktienName.AKTIENART = 0
        AktienName.KURSWERT = 0
        AktienName.KURSDATUM = 0
        AktienName.AUSSCHÜTTUNG = 0
        AktienName.AUSSCHDATUM = 0
        AktienName.TICKER = ""
        AktienName.NAME2 = ""
        AktienName.WKN = ""
        AktienName.MAX52 = 0 'double
        AktienName.DATUM_MAX = 0 'double
        AktienName.MIN52 = 0 'double
        AktienName.DATUM_MIN = 0 'double
        AktienName.SEGMENT = ""
        AktienName.GEB_K_PAUSCHAL = 0
        AktienName.GEB_K_BANKPROVISION = 0
        AktienName.GEB_K_CLEARING = 0
        AktienName.GEB_K_COURTAGE = 0
        AktienName.GEB_V_PAUSCHAL = 0
        AktienName.GEB_V_BANKPROVISION = 0
        AktienName.GEB_V_CLEARING = 0
        AktienName.GEB_V_COURTAGE = 0
        AktienName.TICKER2 = ""
        AktienName.SUCHNAME = ""
        AktienName.SPLITTINGFAKTOR = 0
        AktienName.ANMERKUNGEN = ""
        AktienName.VIDEOTEXT_UPDATE = 0
        AktienName.VT_SENDER = ""
        AktienName.VT_SEITE = 0
        AktienName.VT_UNTERSEITE = 0
        AktienName.VT_ZEILE = 0
        AktienName.VT_SPALTE = 0
        AktienName.VT_LAENGE = 0
        AktienName.VT_UHRZEIT = ""
        AktienName.VT_UHRZEIT_ENDE = ""
        AktienName.VT_RESERVE1 = ""
        AktienName.VT_KONTROLL_TEXT = ""
        AktienName.VT_UHRZEIT_DB_BEGINN = ""
        AktienName.VT_UHRZEIT_DB_ENDE = ""
        AktienName.ISIN = ""
        AktienName.SEGMENT2 = ""
        AktienName.SEGMENT3 = ""
        AktienName.AKTIENTYP = ""
        AktienName.BRANCHE = ""
        AktienName.WAEHRUNG = ""
        AktienName.DIVIDENDE = ""
        AktienName.GEWINN = ""
        AktienName.CASHFLOW = ""
        AktienName.STAMMKAPITAL = ""
        AktienName.STREUBESITZ = ""
        AktienName.NEUEMISSION = ""
        AktienName.HVLAST = ""
        AktienName.HVNEXT = ""
        AktienName.WKNBASIS = ""
        AktienName.AUSGABEAUFSCHLAG = ""
        AktienName.INVENTARWERT = ""
        AktienName.EMISSIONSJAHR = ""
        AktienName.EMISSIONSPREIS = ""
        AktienName.EMISSIONSTAG = ""
        AktienName.EMISSIONSKAPITAL = ""
        AktienName.USKUERZEL = ""
        AktienName.WWW = ""
        AktienName.BOERSENSTART = ""
        AktienName.LETZTERHANDELSTAG = ""
        AktienName.NETTOKONZERNUMSATZ = ""
        AktienName.BUCHWERT = ""
        AktienName.MARKTKAPITALISIERUNG = ""
        AktienName.BOERSENWERT = ""
        AktienName.KURSWERT2 = 0  'double
        AktienName.KURSDATUM2 = 0 'double
        AktienName.ZUSCHL_KAUF = ""
        AktienName.ZUSCHL_VERW = ""
        AktienName.KENNUNG = 0
        AktienName.SPEKULATION = ""
        AktienName.UMSATZTEXT = ""
        AktienName.KURSPFLEGEDATUM = 0 'double
        AktienName.LOESCHSCHUTZ = False
        AktienName.IntradayConsorsbank = ""
        AktienName.IntradayYahoo = ""

        Return AktienName
    End Function
    '***************************************************************************************************************************
    ' Fenster schließen wenn AKTIEN beendet wird
    '***************************************************************************************************************************
    Public Sub AKTIEN_Fenster_schließen()

        ' Close is called only while the flag reports the window open.
        If GBoo_Offen_Aktien_Kurseverwaltung = True Then
            Aktien_Kurseverwaltung.Close()
        End If

    End Sub
    '*************************************************************************************
    'Datensatz aus Datenbank löschen
    '*************************************************************************************
    Public Function Depot_loeschen_Datenbank(LInt_DatensatzNummer As Integer,
                                                ByVal LSQLServer As SQLDatenbank) As Boolean
        ' The result stays False when the record number is not positive or the delete throws.
        Dim LBoo_Status As Boolean = False

        OKON()

        ' Record numbers of 0 or below count as no selection. Nothing is deleted, and the user
        ' gets a message instead.
        If LInt_DatensatzNummer > 0 Then
            Try
                ' The delete is limited to the current FIMANMandant.GMandant, and its result
                ' becomes the return value.
                LBoo_Status = FIMANAktienDepot.Delete(LInt_DatensatzNummer, LSQLServer, FIMANMandant.GMandant)


            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Depot_loeschen_Datenbank", ex, ex.Message, True, True, False)
                LBoo_Status = False
            End Try
        Else
            Agenten_Speak("Depot löschen", "Es wurde wohl keine korrekte Auswahl getroffen", True, False, AgentenSpeakIcons.Keine)
        End If

        ' This is reached on both paths, because exceptions from the delete are caught above.
        OKOFF()

        Return LBoo_Status
    End Function

End Module
