''' <summary>
''' Evaluations of the Start-tab buttons for the modules whose screens FIMAN_Professional does not
''' cover: the button's number (Auswahl 0 = close, 1 = new, 2 = add, 3 = change, 4 = delete,
''' 18 = help, 19 = print, 20 = refresh, 21 = assistant) goes to the screen of the active module.
''' Numbers a screen has no action for do nothing.
''' </summary>
Module Ribbon_Auswertung_Modul

    Public Sub OPD_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : OP_Debitoren_verwalten.Modul_beenden()
            Case Auswahl.neu : OP_Debitoren_verwalten.Debitoren_neu()
            Case Auswahl.hinzufügen : OP_Debitoren_verwalten.Debitoren_hinzufuegen()
            Case Auswahl.ändern : OP_Debitoren_verwalten.Debitoren_aendern()
            Case Auswahl.löschen : OP_Debitoren_verwalten.OPD_loeschen()
            Case Auswahl.Hilfe : OP_Debitoren_verwalten.Offline_Hilfe_anzeigen()
            Case Auswahl.Drucken : OP_Debitoren_verwalten.ListeDrucken()
            Case Auswahl.Aktualisieren : OP_Debitoren_verwalten.Aktualisieren()
            Case Auswahl.Assistent : OP_Debitoren_verwalten.Hilfe_Assistent(False)
        End Select
    End Sub

    Public Sub OPK_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : FENROLOR.OP_Kreditoren_verwalten.Modul_beenden()
            Case Auswahl.neu : FENROLOR.OP_Kreditoren_verwalten.Kreditoren_neu()
            Case Auswahl.hinzufügen : FENROLOR.OP_Kreditoren_verwalten.Kreditoren_hinzufuegen()
            Case Auswahl.ändern : FENROLOR.OP_Kreditoren_verwalten.Kreditoren_aendern()
            Case Auswahl.löschen : FENROLOR.OP_Kreditoren_verwalten.OPK_loeschen()
            Case Auswahl.Hilfe : FENROLOR.OP_Kreditoren_verwalten.Offline_Hilfe_anzeigen()
            Case Auswahl.Drucken : FENROLOR.OP_Kreditoren_verwalten.ListeDrucken()
            Case Auswahl.Aktualisieren : FENROLOR.OP_Kreditoren_verwalten.Aktualisieren()
            Case Auswahl.Assistent : FENROLOR.OP_Kreditoren_verwalten.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub Termine_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : TerminVerwaltung.Modul_beenden()
            Case Auswahl.neu : TerminVerwaltung.Termin_neu()
            Case Auswahl.hinzufügen : TerminVerwaltung.Termin_hinzufuegen()
            Case Auswahl.ändern : TerminVerwaltung.Termin_aendern()
            Case Auswahl.löschen : TerminVerwaltung.Termin_loeschen()
            Case Auswahl.Hilfe : TerminVerwaltung.Offline_Hilfe_anzeigen()
            Case Auswahl.Drucken : TerminVerwaltung.Termin_drucken()
            Case Auswahl.Assistent : TerminVerwaltung.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub Stammdaten_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Stammdaten_Verwaltung.Modul_beenden()
            Case Auswahl.Hilfe : Stammdaten_Verwaltung.Offline_Hilfe_anzeigen()
            Case Auswahl.Assistent : Stammdaten_Verwaltung.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub GesamtUebersicht_Erfolgskonten_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Gesamt_Übersicht_Erfolgskonten.Modul_beenden()
            Case Auswahl.Hilfe : Gesamt_Übersicht_Erfolgskonten.Offline_Hilfe_anzeigen()
            Case Auswahl.Drucken : Gesamt_Übersicht_Erfolgskonten.Drucken()
            Case Auswahl.Assistent : Gesamt_Übersicht_Erfolgskonten.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub BilanzVerhaeltnisse_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Grafik_Bilanzverhältnisse.Modul_beenden()
            Case Auswahl.Hilfe : Grafik_Bilanzverhältnisse.Offline_Hilfe_anzeigen()
            Case Auswahl.Drucken : Grafik_Bilanzverhältnisse.Chart_Drucken()
            Case Auswahl.Assistent : Grafik_Bilanzverhältnisse.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub Kassenbuch_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Kassenbuch_Anzeige.Modul_beenden()
            Case Auswahl.Hilfe : Kassenbuch_Anzeige.Offline_Hilfe_anzeigen()
            Case Auswahl.Drucken : Kassenbuch_Anzeige.Drucken()
            Case Auswahl.Aktualisieren : Kassenbuch_Anzeige.Kassenbuch_berechnen()
            Case Auswahl.Assistent : Kassenbuch_Anzeige.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub Wirtschaftsdatenbank_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : WirtschaftsDatenbank_Anzeige.Modul_beenden()
            Case Auswahl.Neu : WirtschaftsDatenbank_Anzeige.UcRatenzahlungen.Ratenzahlung_Neu()
            Case Auswahl.Hinzufuegen : WirtschaftsDatenbank_Anzeige.UcRatenzahlungen.Ratenzahlungen_Hinzufügen()
            Case Auswahl.Aendern : WirtschaftsDatenbank_Anzeige.UcRatenzahlungen.Ratenzahlungen_Aendern()
            Case Auswahl.Loeschen : WirtschaftsDatenbank_Anzeige.UcRatenzahlungen.Ratenzahlung_Loeschen()
            Case Auswahl.Aktualisieren : WirtschaftsDatenbank_Anzeige.UcRatenzahlungen.Auflisten()
        End Select
    End Sub

    Public Sub Zwischenbilanz_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Schlußbilanz_erstellen.Modul_beenden()
            Case Auswahl.Hilfe : Schlußbilanz_erstellen.Offline_Hilfe_anzeigen()
            Case Auswahl.Drucken : Schlußbilanz_erstellen.Drucken()
            Case Auswahl.Assistent : Schlußbilanz_erstellen.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub Internet_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : InternetBrowser.Modul_beenden()
            Case Auswahl.Hilfe : InternetBrowser.Offline_Hilfe_anzeigen()
            Case Auswahl.Assistent : InternetBrowser.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub InternetWebView_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : FENROLOR.InternetBrowser_WebView.Modul_beenden()
            Case Auswahl.Assistent : FENROLOR.InternetBrowser_WebView.Hilfe_Assistent()
        End Select
    End Sub

    Public Sub Tipps_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : BWL_Tipps_News_Fom.Modul_beenden()
            Case Auswahl.Assistent : BWL_Tipps_News_Fom.Hilfe_Assistent(False)
        End Select
    End Sub

    Public Sub Immobilien_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Immobilien_Verwaltung.Modul_beenden()
            Case Auswahl.Assistent : Immobilien_Verwaltung.Hilfe_Assistent()
            Case Auswahl.neu : Immobilien_Verwaltung.Edit_Neu()
            Case Auswahl.hinzufügen : Immobilien_Verwaltung.Edit_Hinzufuegen()
            Case Auswahl.ändern : Immobilien_Verwaltung.Edit_Aendern()
            Case Auswahl.löschen : Immobilien_Verwaltung.Edit_Loeschen()
            Case Auswahl.Aktion1 To Auswahl.Aktion7 : Immobilien_Verwaltung.Modul_Auswahl(LAus_Menue_Nummer - Auswahl.Aktion1 + 1)
            Case Auswahl.Grafik : Immobilien_Verwaltung.Zaehler_Grafik_anzeigen(GSQLServer)
        End Select
    End Sub

    Public Sub Fuhrpark_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Fahrzeug_Verwaltung.Modul_beenden()
            Case Auswahl.neu : Fahrzeug_Verwaltung.Edit_Neu()
            Case Auswahl.hinzufügen : Fahrzeug_Verwaltung.Edit_Hinzufuegen()
            Case Auswahl.ändern : Fahrzeug_Verwaltung.Edit_Aendern()
            Case Auswahl.löschen : Fahrzeug_Verwaltung.Edit_Loeschen()
            Case Auswahl.Aktion1 : Fahrzeug_Verwaltung.Modul_Auswahl(1, GSQLServer)
            Case Auswahl.Aktion2 : Fahrzeug_Verwaltung.Modul_Auswahl(2, GSQLServer)
            Case Auswahl.Aktion3 : Fahrzeug_Verwaltung.Modul_Auswahl(3, GSQLServer)
            Case Auswahl.Aktion4 : Fahrzeug_Verwaltung.Modul_Auswahl(4, GSQLServer)
        End Select
    End Sub

    Public Sub Erfolgskonten_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Grafik_Erfolgskonten.Close()
            Case Auswahl.Aktualisieren : Grafik_Erfolgskonten.Grafik_anzeigen()
        End Select
    End Sub

    Public Sub ExportKontenplan_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Kontenplan_Export_erstellen.Close()
        End Select
    End Sub

    Public Sub MonatsabschlußGrafik_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Monatsabschluß_Grafik_Anzeige.Modul_beenden()
            Case Auswahl.Aktualisieren : Monatsabschluß_Grafik_Anzeige.Grafik_anzeigen()
        End Select
    End Sub

    Public Sub InternetUpdates_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Internet_Updates_MDI.Close()
            Case Auswahl.Einstellungen : Internet_Updates_MDI.InternetEinstellungen()
        End Select
    End Sub

    Public Sub Einstellungen_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Einstellungen_Allgemein_neu.Modul_beenden()
            Case Auswahl.Hilfe : Einstellungen_Allgemein_neu.Offline_Hilfe_anzeigen()
            Case Auswahl.Assistent : Einstellungen_Allgemein_neu.Hilfe_Assistent()
        End Select
    End Sub

End Module
