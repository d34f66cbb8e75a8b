Public Module FIMAN_Professional

    Public GInt_GesamtÜbersichtErfolgskonten_Berechnung As Integer
    ''' <summary>
    ''' Fenster only opens the update window. NoFenster runs the download directly in
    ''' Internet_Updates_aufrufen.
    ''' </summary>
    Public Enum AufrufArt
        Fenster = 0
        NoFenster = 1
    End Enum

    Public GInt_Datenbank_geöffnet_SaldenListe_Export As Integer

    ''' <summary>
    ''' This takes a plain Integer, not Auswahl. Only 0, 19 and 21 trigger an action.
    ''' </summary>
    Public Sub MonatsAbschluss_Uebersicht_Ribbon_Auswertung(ByVal LInt_Menue_Nummer As Integer)

        Select Case LInt_Menue_Nummer

            Case 0
                Monatsabschluß_Gliederungssummen.Modul_beenden()
            Case 1

            Case 2
            Case 3

            Case 4
            Case 5
            Case 6
            Case 19
                Monatsabschluß_Gliederungssummen.Drucken()
            Case 21
                Monatsabschluß_Gliederungssummen.Hilfe_Assistent()
        End Select

    End Sub

    ''' <summary>
    ''' There is no Case Else, so numbers without a branch, and the empty cases, do nothing. The
    ''' first matching Case wins, so an Auswahl member whose value equals an earlier literal
    ''' case runs that earlier branch.
    ''' </summary>
    Public Sub Monatsabschluss_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Monatsabschluß_Übersicht.Modul_beenden()
            Case 1

            Case 2
            Case 3

            Case 4
            Case 5
                Monatsabschluß_Übersicht.Monatsabschluss_berechnen()

            Case 7
                Monatsabschluß_Übersicht.Monatsabschluss_laden()

            Case Auswahl.GesamtÜbersichtErfolgskonten
                Monatsabschluß_Übersicht.Monatsabschluss_Uebesicht_Erfolgskonten()

            Case Auswahl.GrafikErfolgskonten
                ' MdiParent is set before Show so the form opens inside the main window as a
                ' maximized child.
                Grafik_Erfolgskonten.MdiParent = Hauptmenue_MDIForm
                Grafik_Erfolgskonten.WindowState = FormWindowState.Maximized
                Grafik_Erfolgskonten.Show()
                Vordergrund(Grafik_Erfolgskonten, VordergrundArt.BringToFront)

            Case Auswahl.Drucken
                Monatsabschluß_Übersicht.Monatsabschluss_drucken()

            Case Auswahl.Hilfe_Assistent
                Monatsabschluß_Übersicht.Hilfe_Assistent()

            Case Auswahl.Grafik
                Monatsabschluß_Übersicht.Monatsabschluss_Grafik()
        End Select

    End Sub


    Public Sub Kontenplan_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Kontenplan_Komplex_Verwalten.Modul_beenden()
            Case 1

            Case 2
            Case 3

            Case Auswahl.KontoLoeschen
                Kontenplan_Komplex_Verwalten.Konto_loeschen()

            Case Auswahl.KontoAnlegen
                Kontenplan_Komplex_Verwalten.Konto_anlegen()

            Case 6
                Kontenplan_Komplex_Verwalten.Konto_Info()

            Case Auswahl.KontoMarkiert
                ' Row and class are read from the text of the form's labels. ConvertToInteger
                ' turns that text into numbers.
                Kontenplan_Komplex_Verwalten.Konto_ansehen(
                        ConvertToInteger(Kontenplan_Komplex_Verwalten.lblKontenZeile.Text),
                        ConvertToInteger(Kontenplan_Komplex_Verwalten.lblKontenKlasse.Text))

            Case Auswahl.KontoSuchen
                Kontenplan_Komplex_Verwalten.Konto_suchen()

            Case Auswahl.KontenplanSortieren
                Kontenplan_Komplex_Verwalten.Kontenplan_sortieren(GSQLServer)

            Case Auswahl.KontoKopieren
                Kontenplan_Komplex_Verwalten.Konto_kopieren()

            Case Auswahl.KontenplanExport
                ' The export goes through the chat command entry with this keyword instead of
                ' calling a form directly.
                Chat_Eingabe("kontenplanexport")

            Case Auswahl.Drucken
                Kontenplan_Komplex_Verwalten.Kontenplan_drucken()

            Case Auswahl.Hilfe
                Kontenplan_Komplex_Verwalten.Offline_Hilfe_anzeigen()

            Case Auswahl.Hilfe_Assistent
                Kontenplan_Komplex_Verwalten.Hilfe_Assistent(False)

        End Select

    End Sub
    Public Sub Kontoauszug_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Kontoauszug_Auflisten.Modul_beenden()
            Case 1

            Case 2
            Case Auswahl.Editieren
                Kontoauszug_Auflisten.Aendern()

            Case 4

            Case Auswahl.Suchen
                Kontoauszug_Auflisten.Suchen()

            Case Auswahl.kontoauszugsgrafik
                Kontoauszug_Auflisten.Grafik_anzeigen()

            Case Auswahl.journal
                ' The journal is opened through the chat command entry, not by calling
                ' Journal_Anzeige directly.
                Chat_Eingabe("journal")

            Case Auswahl.Info
                Kontoauszug_Auflisten.ShowInfo()

            Case Auswahl.StandardBreiten
                Kontoauszug_Auflisten.Standard_Breiten()

            Case Auswahl.CopyZwischenablage
                Kontoauszug_Auflisten.CopyZwischenablage()

            Case Auswahl.Drucken
                Kontoauszug_Auflisten.Drucken()

            Case Auswahl.Hilfe_Assistent
                Kontoauszug_Auflisten.Hilfe_Assistent()

            Case Auswahl.Aktualisieren
                Kontoauszug_Auflisten.Auflisten()

        End Select

    End Sub


    Public Sub Journal_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Journal_Anzeige.Modul_beenden()
            Case 1
            Case 2
            Case Auswahl.Editieren
                Journal_Anzeige.Journal_aendern()

            Case 4

            Case Auswahl.Suchen
                Journal_Anzeige.Journal_Suchen()

            Case 6
                Journal_Anzeige.StandardBreiten()

            Case 7
                Journal_Anzeige.CopyZwischenablage()

            Case Auswahl.Aktualisieren
                Journal_Anzeige.Journal_aktualisieren()

            Case Auswahl.Drucken
                Journal_Anzeige.Journal_drucken()

            Case Auswahl.Hilfe_Assistent
                Journal_Anzeige.Hilfe_Assistent()
        End Select

    End Sub

    Public Sub Vorbuchungen_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Vorbuchungen_Verwalten.Modul_beenden()
            Case Auswahl.VorbuchungNeu
                Vorbuchungen_Verwalten.EditNeu()
            Case Auswahl.VorbuchungZufuegen
                Vorbuchungen_Verwalten.EditHinzufuegen()
            Case Auswahl.VorbuchungAendern
                Vorbuchungen_Verwalten.EditAendern()
            Case Auswahl.VorbuchungLoeschen
                Vorbuchungen_Verwalten.EditLoeschen()
            Case Auswahl.VorbuchenAusfuehren
                Vorbuchungen_Verwalten.AktionEingabeAssistenten()
            Case Auswahl.VorbuchungenEinstellungen

            Case Auswahl.Drucken
                Vorbuchungen_Verwalten.AktionDrucken()
            Case Auswahl.Hilfe_Assistent
                Vorbuchungen_Verwalten.Hilfe_Assistent()

        End Select

    End Sub

    Public Sub Saldenliste_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Saldenliste_Anzeige.Modul_beenden()
            Case 1
            Case 2
            Case 3
            Case 4
            Case Auswahl.KontoZeigen
                Saldenliste_Anzeige.Kontoauszug_anzeigen()
            Case Auswahl.SaldenSummenZeigen
                Saldenliste_Anzeige.SaldenSummen_anzeigen()

            Case Auswahl.Vermoegensspiegel
                ' The asset statement is opened through the chat command entry with this
                ' keyword.
                Chat_Eingabe("vermögensspiegel")

            Case Auswahl.SaldenNeuberechnen
                Saldenliste_Anzeige.Saldenliste_neu_berechnen()
            Case Auswahl.Speichern
                Saldenliste_Anzeige.Saldenliste_speichern()
            Case 10
                Saldenliste_Anzeige.Konto_Info()
            Case Auswahl.Drucken
                Saldenliste_Anzeige.drucken()
            Case Auswahl.Hilfe_Assistent
                Saldenliste_Anzeige.Hilfe_Assistent()
        End Select

    End Sub

    Public Sub Afa_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                AFA_Verwaltung.Modul_beenden()
            Case Auswahl.Neu
                AFA_Verwaltung.Neu()

            Case Auswahl.Hinzufuegen
                AFA_Verwaltung.Hinzufuegen()

            Case Auswahl.Aendern
                AFA_Verwaltung.Aendern()

            Case Auswahl.Loeschen
                AFA_Verwaltung.Loeschen()

            Case 5

            Case 6

            Case Auswahl.Drucken
                AFA_Verwaltung.Gesamtliste_drucken()

            Case Auswahl.Hilfe_Assistent
                AFA_Verwaltung.Hilfe_Assistent()

        End Select

    End Sub
    Public Sub Kontenvergleich_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Kontenvergleich.Modul_beenden()
            Case Auswahl.KontenVergleichEditNeu
                Kontenvergleich.Neu()
            Case Auswahl.KontenVergleichEditHinzufügen
                Kontenvergleich.Hinzufuegen()
            Case Auswahl.KontenVergleichEditÄndern
                Kontenvergleich.Aendern()
            Case Auswahl.KontenVergleichEditLöschen
                Kontenvergleich.Loeschen()
            Case 5

            Case 6

            Case Auswahl.Hilfe_Assistent
                Kontenvergleich.Hilfe_Assistent()
        End Select


    End Sub
    Public Sub Statistiken_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Statistik_Grafik.Modul_beenden()
            Case 1

            Case 2

            Case 3
            Case 4
            Case Auswahl.KontoInfo
                Statistik_Grafik.Konten_Info_anzeigen()
            Case 6

            Case Auswahl.Drucken
                ' Printing is not available here, so only a notice is shown.
                Noch_Nicht("Die Statistik kann noch nicht gedruckt werden")

            Case Auswahl.Hilfe_Assistent
                Statistik_Grafik.Hilfe_Assistent()
        End Select

    End Sub
    Public Sub Vermögensspiegel_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Vermoegensspiegel.Modul_beenden()
            Case 1
            Case 2
            Case 3
            Case 4
            Case 5
                ' Case 5 and Auswahl.Aktualisieren both refresh. Whichever comes first in the
                ' Select wins.
                Vermoegensspiegel.Aktualisieren()
            Case Auswahl.Laden
                Vermoegensspiegel.Laden()

            Case Auswahl.Drucken
                Vermoegensspiegel.Drucken()
            Case Auswahl.Hilfe_Assistent
                Vermoegensspiegel.Hilfe_Assistent()

            Case Auswahl.Aktualisieren
                Vermoegensspiegel.Aktualisieren()

        End Select

    End Sub
    Public Sub Einstellungen_AktienIntraday_neu_Aufruf()

        Einstellungen_Intraday.ShowDialog()

    End Sub
    Public Sub Einstellungen_AktienIntraday_Anbieter_Aufruf()

        Einstellungen_Anbieter.ShowDialog()

    End Sub

    Public Sub KontenDetail_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Summenliste_Konten.Modul_beenden()
            Case 1

            Case 2
            Case 3

            Case 4

            Case 5

            Case 6

            Case Auswahl.Drucken
                Summenliste_Konten.Drucken()
            Case Auswahl.Hilfe_Assistent
                Summenliste_Konten.Hilfe_Assistent()
        End Select

    End Sub

    Public Sub Budget_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Budget_GesamtÜbersicht.Modul_beenden()
            Case 1

            Case 2
            Case 3

            Case 4
            Case Auswahl.KontoInfo

                Budget_GesamtÜbersicht.Budget_Info(GSQLServer)
            Case Auswahl.Laden
                Budget_GesamtÜbersicht.Werte_laden()

            Case Auswahl.Drucken
                Budget_GesamtÜbersicht.Liste_drucken()

            Case Auswahl.Hilfe_Assistent
                Budget_GesamtÜbersicht.Hilfe_Assistent()
        End Select

    End Sub
    Public Sub BudgetPlanung_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Budget_Anzeige.Modul_beenden()
            Case 1

            Case 2

            Case Auswahl.Editieren
                Budget_Anzeige.Budget_aendern(GSQLServer)

            Case Auswahl.BudgetLoeschen
                Budget_Anzeige.Budget_loeschen(GSQLServer)

            Case Auswahl.BudgetPlanungGrafik
                Budget_Anzeige.Budget_Grafik()

            Case Auswahl.BudgetSpeichernLaden
                Budget_Anzeige.Budget_laden_speichern()

            Case Auswahl.BudgetGesamtuebersicht
                Budget_Anzeige.Budget_Gesamtuebersicht()

            Case Auswahl.BudgetVergleichen
                Budget_Anzeige.Budget_vergleichen(GSQLServer)

            Case Auswahl.BudgetGleichsetzen
                Budget_Anzeige.Budget_gleichsetzen(GSQLServer)

            Case Auswahl.Drucken
                Budget_Anzeige.drucken()
            Case Auswahl.Hilfe_Assistent
                Budget_Anzeige.Hilfe_Assistent()

        End Select

    End Sub
    Public Sub Buchen_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Buchen_Eingabe.Modul_beenden()
            Case 1
                ' Only the currently selected booking tab is passed on for deletion.
                Buchen_Eingabe.Loeschen_nach_Click(Buchen_Eingabe.QTCBuchungen.SelectedTab)

            Case Auswahl.Hinzufuegen
                Buchen_Eingabe.Hinzufuegen()
            Case 3

            Case 4

            Case Auswahl.Suchen
                Buchen_Eingabe.BuchenPruefen_Click()

            Case Auswahl.KontenPlanStruktur
                Buchen_Eingabe.Buchen_Kontenplan()

            Case Auswahl.Zwischenspeichern
                Buchen_Eingabe.Zwischenspeichern()

            Case Auswahl.Stapelbuchungen
                ' An empty string is passed as the argument for batch bookings.
                Buchen_Eingabe.Stapelbuchungen("")

            Case Auswahl.Hilfe
                Buchen_Eingabe.Offline_Hilfe_anzeigen()

            Case Auswahl.Drucken
                Noch_Nicht("Beim Buchen kann nichts gedruckt werden")

            Case Auswahl.Hilfe_Assistent
                Buchen_Eingabe.Hilfe_Assistent()


        End Select

    End Sub
    Public Sub BuchenAssistent_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Verlassen
                Buchen_EingabePrivat.Modul_beenden()

            Case 1

            Case 2

            Case 3

            Case 4

            Case 5

            Case 6

            Case Auswahl.Drucken
                Noch_Nicht("Hier gibt es keinen Ausdruck")

            Case Auswahl.Hilfe
                Buchen_EingabePrivat.Offline_Hilfe_anzeigen()

            Case Auswahl.Hilfe_Assistent
                Buchen_EingabePrivat.Hilfe_Assistent()
            Case Auswahl.Aktualisieren

        End Select

    End Sub

    Public Sub Neues_Konto_anlegen_aufrufen(ByVal LBoo_Modal As Boolean)

        ' Without the household-book licence this does nothing and shows no message.
        If GBoo_Lizenz_Haushaltsbuch = True Then

            If LBoo_Modal = False Then
                ' Show is non-modal and returns at once. The user setting chooses between the
                ' assistant and the plain form.
                If GBoo_Assistent_Konto_anlegen = True Then
                    Neues_Konto_Ass.Show()
                    Vordergrund(Neues_Konto_Ass, VordergrundArt.BringToFront)

                ElseIf GBoo_Assistent_Konto_anlegen = False Then
                    Neues_Konto_Anlegen.Show()
                    Vordergrund(Neues_Konto_Anlegen, VordergrundArt.BringToFront)

                End If

            ElseIf LBoo_Modal = True Then
                ' The modal flag is set only around the blocking ShowDialog calls and is
                ' cleared after the dialog closes.
                GBoo_Modale_Ansicht = True
                If GBoo_Assistent_Konto_anlegen = True Then
                    Neues_Konto_Ass.ShowDialog()
                    ' ShowDialog returns only after the dialog is closed, so this runs on an
                    ' already closed form.
                    Vordergrund(Neues_Konto_Ass, VordergrundArt.BringToFront)

                ElseIf GBoo_Assistent_Konto_anlegen = False Then
                    Neues_Konto_Anlegen.ShowDialog()
                    Vordergrund(Neues_Konto_Anlegen, VordergrundArt.BringToFront)

                End If

                GBoo_Modale_Ansicht = False

            End If
        End If

    End Sub

    Public Sub Export_Dateien(ByVal LInt_Depotnummer As Integer)

        ' The depot number is set before Show so the form has it when it loads.
        Export_Dateien_Assistent.Depotnummer = LInt_Depotnummer
        Export_Dateien_Assistent.Show()
        Vordergrund(Export_Dateien_Assistent, VordergrundArt.BringToFront)

    End Sub

    ''' <summary>
    ''' Records one scheduled booking for the current client (GMandant) in GSQLServer.
    ''' </summary>
    Public Sub Vorbuchen_Einzel_hinzufuegen(ByVal LInt_BuchungsTab As Integer, ByVal LStr_Konto_Soll_Erstellung As String, ByVal LStr_Konto_Haben_Erstellung As String, ByVal LStr_Konto_Soll_Ausgleich As String, ByVal LStr_Konto_Haben_Ausgleich As String, ByVal LStr_Bezeichnung As String,
                                            ByVal LDou_Betrag As Double,
                                            ByVal LStr_EinzelText1 As String, ByVal LStr_EinzelText2 As String, ByVal LStr_EinzelText3 As String,
                                            ByVal LDat_Datum As System.DateTime,
                                            ByVal LInt_MwSt As Integer, ByVal LInt_Kategorie_Soll As Integer, ByVal LInt_Kategorie_Haben As Integer, ByVal LStr_Waehrung As String, ByVal LInt_Adresse_Schluessel As Integer,
                                            ByVal LInt_Kostenart As Integer, ByVal LInt_AusgabeArt As Integer, ByVal LInt_Objekt As Integer, ByVal LBoo_Steuerrelevanz As Boolean, ByVal LStr_SteuerrelevanzKategorie As String)

        ' Only tab 0 records a booking. Tab 1 and any other value return without doing
        ' anything.
        If LInt_BuchungsTab = 0 Then
            OKON()
            ' Both creation accounts and the description must be non-empty, otherwise nothing
            ' is stored and no message is shown. The settlement accounts may be empty.
            If LStr_Konto_Soll_Erstellung <> "" And LStr_Konto_Haben_Erstellung <> "" And LStr_Bezeichnung <> "" Then
                Dim LVorbuchen As New FIMANVorbuchen
                LVorbuchen.Bezeichnung = LStr_Bezeichnung
                LVorbuchen.Konto_Soll_Erstellung = LStr_Konto_Soll_Erstellung
                LVorbuchen.Konto_Haben_Erstellung = LStr_Konto_Haben_Erstellung
                LVorbuchen.Konto_Soll_Ausgleich = LStr_Konto_Soll_Ausgleich
                LVorbuchen.Konto_Haben_Ausgleich = LStr_Konto_Haben_Ausgleich

                LVorbuchen.Waehrung = LStr_Waehrung
                LVorbuchen.Adresse_Schluessel = LInt_Adresse_Schluessel

                ' The stored amount is already scaled by the currency factor. For example, 100
                ' with a factor of 1.5 is stored as 150.
                LVorbuchen.Betrag = LDou_Betrag * WaehrungsFaktor(LVorbuchen.Waehrung)

                LVorbuchen.Text1 = LStr_EinzelText1
                LVorbuchen.Text2 = LStr_EinzelText2
                LVorbuchen.Text3 = LStr_EinzelText3

                LVorbuchen.Datum = LDat_Datum
                LVorbuchen.Kostenart = LInt_Kostenart
                LVorbuchen.Ausgabeart = LInt_AusgabeArt
                LVorbuchen.Objekt = LInt_Objekt

                ' Values above 2 are reported and reset to 0 in the global itself, so every
                ' later booking also sees 0. Negative values are not caught here.
                If GInt_Buchungsart_Ist > 2 Then
                    MsgBox("Buchungsart_Ist ist zu groß:" & GInt_Buchungsart_Ist.ToString)
                    GInt_Buchungsart_Ist = 0
                End If

                LVorbuchen.Kontenart_Gliederung_Einfach = GInt_Buchungsart_Ist

                LVorbuchen.Mwst = LInt_MwSt
                LVorbuchen.Kategorie_Soll = LInt_Kategorie_Soll
                LVorbuchen.Kategorie_Haben = LInt_Kategorie_Haben
                LVorbuchen.Steuerrelevanz = LBoo_Steuerrelevanz
                LVorbuchen.SteuerrelevanzKategorie = LStr_SteuerrelevanzKategorie

                ' The tax code must lie in 0..6, and anything outside is stored as 0. For
                ' example, 7 becomes 0 and -1 becomes 0.
                If LVorbuchen.Mwst > 6 Or LVorbuchen.Mwst < 0 Then LVorbuchen.Mwst = 0
                ' A failed save is only shown to the user. The caller receives no result.
                If LVorbuchen.Add(GSQLServer, GMandant) = False Then
                    Fehler.Anzeige("Vorbuchen speichern", "Vorbuchen_Einzel_hinzufuegen", "Die Vorbuchung konnte nicht gespeichert werden.")

                Else
                End If
            End If
            ' OKOFF runs after OKON on both the stored and the rejected path.
            OKOFF()
        ElseIf LInt_BuchungsTab = 1 Then


        End If

    End Sub

    Public Sub Internet_Updates_Thread_Show()
        ' The update window opens as a maximized MDI child of the main window.
        Internet_Updates_MDI.MdiParent = Hauptmenue_MDIForm
        Internet_Updates_MDI.WindowState = FormWindowState.Maximized
        Internet_Updates_MDI.Show()

    End Sub


    ''' <summary>
    ''' The checks run in a fixed order: stock licence, access code, call type, running update,
    ''' demo level, then date and download time. Each failed check ends the call with at most an
    ''' info line or a message. Any exception is shown through Fehler.Anzeige and is not
    ''' rethrown.
    ''' </summary>
    Public Sub Internet_Updates_aufrufen(ByVal LInt_Art As AufrufArt,
                                         ByVal Browser As WebBrowser,
                                         ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                         ByVal Protokoll As FIMANProtokoll,
                                         ByVal LvGitter_ImportListe As ListView,
                                         ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                         ByVal LSQLServer As SQLDatenbank,
                                         ByVal LBoo_nur_NewsAktualisieren As Boolean,
                                         ByVal BtnAbbrechen As Button,
                                         ByVal Progressbar As Progressbar_OnVista)

        If Lizenz_Modul.GBoo_Lizenz_Börse Then

            Dim LBoo_Update_gestartet As Boolean = False

            Try

                ' Access codes above 10 skip the whole body without any message. Only codes up
                ' to 10 are looked up in T_Code, and Kein_Zugriff is shown only when the code
                ' is valid but lacks AUSWERTUNGEN.
                If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                    If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN Then

                        If LInt_Art = AufrufArt.Fenster Then
                            Internet_Updates_Thread_Show()
                        ElseIf LInt_Art = AufrufArt.NoFenster Then
                            If GBoo_OnlineUpdate = False Then
                                ' Demo values of 2 or higher take the demo branch below and
                                ' download nothing.
                                If GEnu_Demo < 2 Then

                                    Internet_Pfade_laden()

                                    Parameter_FIMAN_Anbieter_laden()
                                    Parameter_Proxy_laden()
                                    PARAMETER_laden_Intraday(Hauptmenue_MDIForm.NotifyIcon1, LSQLServer)
                                    Optionen_freischalten(False, ImportFenster.Aktienstammdatenverwaltung)
                                    OnlineKurs_AnbieterOptionen_laden(False, ImportFenster.Aktienstammdatenverwaltung)
                                    Optionen_Aktivierung_laden()
                                    If GBoo_Aktien_Anzeige = False Then
                                        Info_Zeile("DEBUG", "--- FIMAN_Professional:AKTIEN_Datenbank_oeffnen/Internet_Updates_aufrufen ---", "")
                                        ' LSQLServer is a ByVal parameter, so the database
                                        ' opened here is used only for the rest of this call.
                                        ' The caller's variable keeps its old reference.
                                        LSQLServer = AKTIEN_Datenbank_oeffnen(False, False, ENU_FORMMODULE.AktienKurse_verwalten4, False)
                                    End If

                                    ' Inside the NoFenster branch the second operand is always
                                    ' True, so this test passes whatever the automatic-start
                                    ' setting is, and the Else branch below is not reached
                                    ' from here.
                                    If FIMANParameter.GBoo_Internet_Updates_Aufruf_Automatik = True Or LInt_Art = AufrufArt.NoFenster Then

                                        Info_Zeile("starte autom. Kurs-Update ...")

                                        Dim LDat_Heute As System.DateTime = Now
                                        GDat_Kurs_Direkt_Update_letztes_Update_Date = ConvertToDate(Parameter_letztes_Update_Date_laden(LSQLServer))


                                        ' This compares full timestamps against the current
                                        ' moment, not calendar days, so any stored update time
                                        ' earlier than now passes. A news-only request skips
                                        ' this check entirely.
                                        If GDat_Kurs_Direkt_Update_letztes_Update_Date < LDat_Heute Or LBoo_nur_NewsAktualisieren = True Then
                                            Dim Boersenoeffnungszeit As FIMANBoersenoeffnungszeit = BoersenschlussDownloadZeit_ermitteln(GInt_Boerse_heute_BoersenschlussDownloadzeit)
                                            ' A missing entry or an empty download time is reported as "other
                                            ' calculations running" and the update is postponed.
                                            If Boersenoeffnungszeit IsNot Nothing AndAlso Trim(Boersenoeffnungszeit.Downloadzeit) <> "" Then
                                                ' TimeValue compares only the time of day. On the
                                                ' NoFenster path the second operand is again always
                                                ' True, so the download does not wait for the
                                                ' exchange download time.
                                                If TimeValue(Boersenoeffnungszeit.Downloadzeit) <= TimeValue(Now) Or LInt_Art = AufrufArt.NoFenster Then

                                                    ' The flag stays True for the whole download, and a
                                                    ' second call that arrives meanwhile stops at the
                                                    ' GBoo_OnlineUpdate check with "Es läuft bereits
                                                    ' eine Berechnung".
                                                    GBoo_OnlineUpdate = True
                                                    LBoo_Update_gestartet = True

                                                    Hauptprotokoll_anzeigen("Internet-Update", Protokoll, "Internet-Update:Start", AgentenSpeakIcons.Information)

                                                    ' Provider parameters are saved only for a full
                                                    ' update, not for a news-only run.
                                                    If LBoo_nur_NewsAktualisieren = False Then
                                                        Parameter_FIMAN_Anbieter_speichern()
                                                    End If

                                                    ' A missing INI entry defaults to False.
                                                    Dim LBoo_FtpStart As Boolean = INIFile.Auslesen("Aktien", "Ftp_Start", False)
                                                    Dim LStr_Debug As String = LDat_Heute.ToLongTimeString + "/GDat_Kurs_Direkt_Update_letztes_Update_DateD:" + GDat_Kurs_Direkt_Update_letztes_Update_Date.ToLongDateString + "/GDat_Kurs_Direkt_Update_letztes_Update_DateT:" + GDat_Kurs_Direkt_Update_letztes_Update_Date.ToLongTimeString + "/LInt_Art:" + LInt_Art.ToString + "/TimeValue:" + TimeValue(Now).ToString + "/Downloadzeit:" + TimeValue(Boersenoeffnungszeit.Downloadzeit).ToString
                                                    Hauptprotokoll_anzeigen("DEBUG", Protokoll, "DEBUG:" + LStr_Debug, AgentenSpeakIcons.NONE)

                                                    Dim LBoo_nurAusgelesene_importieren As Boolean = True
                                                    Dim LBoo_NewsAktualisieren_STA_Start As Boolean = False
                                                    Dateien_herunterladen(Protokoll, LBoo_nurAusgelesene_importieren, LBoo_NewsAktualisieren_STA_Start, ImportFenster.InternetUpdates, Browser, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer, LBoo_nur_NewsAktualisieren, BtnAbbrechen, LBoo_FtpStart, Progressbar)

                                                    ' The timestamp saved is the one captured before the
                                                    ' download started, not the time it finished. The
                                                    ' next call compares against this value.
                                                    Parameter_letztes_Update_speichern(LDat_Heute, LSQLServer)

                                                    Hauptprotokoll_anzeigen("Internet-Update", Protokoll, "Internet-Update:Ende", AgentenSpeakIcons.Information)

                                                    Info_Zeile("INFO", "Kurs-Update ist durchgelaufen")

                                                    GBoo_OnlineUpdate = False

                                                Else
                                                    KI.Chat_Eingabe("lizenz")
                                                End If
                                            Else
                                                Info_Zeile("INFO", "Die Aktualisierung wird später durchgeführt, da derzeit andere Berechnungen laufen.")
                                            End If
                                        Else
                                            Info_Zeile("INFO", "Heute gab es schon ein Update:" + GDat_Kurs_Direkt_Update_letztes_Update_Date.ToShortDateString + " jetzt:" + LDat_Heute.ToShortDateString)
                                        End If
                                    Else
                                        'KeinAutomatischerStart
                                        Info_Zeile("INFO", "Es gibt keine autom. Aktualisierung.")
                                    End If

                                Else
                                    Agenten_Speak("Internet-Updates", "Im Demo-Modus geht das nicht.", True, True, AgentenSpeakIcons.ExclamationMark)
                                    Info_Zeile("INFO", "Im Demo-Modus geht das nicht.")

                                End If
                            Else
                                Info_Zeile("INFO", "Es läuft bereits eine Berechnung.")
                            End If
                        End If

                    Else
                        Kein_Zugriff()
                    End If
                End If

            Catch ex As Exception
                If LBoo_Update_gestartet Then GBoo_OnlineUpdate = False
                Fehler.Anzeige("ERROR", "Internet_Updates_aufrufen", ex, ex.Message)

            End Try


        End If

    End Sub

    Public Sub Einstellungen_Währungen_Aufruf(ByVal LBoo_Modal As Boolean)
        ' The modal flag is not used here. Settings are always opened through the chat command
        ' entry.
        KI.Chat_Eingabe("einstellungen")

    End Sub
    Public Sub Datenbank_Tools_aufrufen()

        Datenbank_Tool_Form.Show()
        Vordergrund(Datenbank_Tool_Form, VordergrundArt.BringToFront)

    End Sub

End Module
