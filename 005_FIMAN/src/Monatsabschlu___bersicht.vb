Imports System.Data.SqlClient
Imports ObteNix.clsListBoxItem
Imports System.Windows.Forms.DataVisualization.Charting
Imports FIMANFassade

''' <summary>
''' Monthly closing screen: lists the booking years, shows Soll and Haben rows per month, per
''' quarter and for the year, and draws four monthly charts.
''' </summary>
Public Class Monatsabschluß_Übersicht
    Private tp As New TabPage(My.Resources.SpracheRessource.strMonatsabschluss)

    Private pForm As Hauptmenue_MDIForm

    Private MInt_Anzeige As Integer

    Private Const CInt_Jahr_Max As Integer = 50
    ''' <summary>
    ''' The bound CInt_Jahr_Max gives indices 0 to 50. Buchungsjahre_auflisten fills 1 to 50.
    ''' </summary>
    Private MStr_Jahre(CInt_Jahr_Max) As String
    Private MInt_Jahr_Anzahl As Integer

    ' Listview in die Zwischenablage und Drucken
    Dim PrintListView As New PrintListView

    Private MInt_Update_Zaehler As Integer

    ''' <summary>
    ''' Set while listing, calculating or charting. Modul_beenden will not close the form while it
    ''' is True.
    ''' </summary>
    Private MBoo_Berechnung_laeuft As Boolean = False

    Private MInt_KontenZeile As Integer
    Private MInt_KontenKlasse As Integer

    ' Beendet das aktuelle Modul
    Public Sub Modul_beenden()
        ' Closing is refused while the flag is set, and the user gets a message instead.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            HelperModul.Agenten_Speak("Monatsabschluß", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Info)
        End If
    End Sub


    '  Aktualisiert die Menü- und Toolbarsituationen - aktiviert bzw. deaktiviert einzelne Punkte
    Private Sub Monatsabschluß_Übersicht_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Monatsabschluß_Übersicht_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strMonatsabschluss, Modul.FIBU_Monatsabschluß, True, pForm, tp)
    End Sub

    ' Anwendungsoberfläche aufbereiten
    Public Sub Monatsabschluß_Übersicht_SetMode()
        ' Einstellungen der Form
        Dim LAns_Ansicht As New FIMANAnsicht
        LAns_Ansicht.Titel = My.Resources.SpracheRessource.strMonatsabschluss
        LAns_Ansicht.TabStart = True
        LAns_Ansicht.GroupModul = True
        LAns_Ansicht.TextExit = My.Resources.SpracheRessource.strModulBeenden

        LAns_Ansicht.GroupAnsichtDrucken = True
        LAns_Ansicht.GroupAktionen = True
        LAns_Ansicht.GroupAktion1 = True
        LAns_Ansicht.GroupAktion2 = False
        LAns_Ansicht.GroupAktion3 = True
        LAns_Ansicht.GroupAktion4 = True
        LAns_Ansicht.GroupAktion5 = False
        LAns_Ansicht.GroupAnsichtGrafik = True
        LAns_Ansicht.TextGrafik = My.Resources.SpracheRessource.strGrafik
        LAns_Ansicht.Assistent = True
        LAns_Ansicht.TextAktion1 = My.Resources.SpracheRessource.strAlleBerechnen
        LAns_Ansicht.TextAktion3 = My.Resources.SpracheRessource.strLaden
        LAns_Ansicht.TextAktion4 = My.Resources.SpracheRessource.strUebersichtErfolgskonten

        Hauptmenue_MDIForm.SetMode(LAns_Ansicht)
    End Sub

    Private Sub Monatsabschluß_Übersicht_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    Private Sub Monatsabschluß_Übersicht_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Einstellungen speichern
        Me.Spaltenbreite_speichern()
        TabSteuerungRemove(pForm, tp)
    End Sub

    '  Farben festlegen
    Public Sub FarbenFestlegen()
        Try
            ' Dies ist die Einstellungen für die form bzw. Panel
            Me.DoubleBuffered = True
            FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Eingabeform)
            ' Alle Textbox, Labels, Gruppenfelder usw. aufbereiten
            FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Eingabeform)
            FIMANFarben.TitelAnpassung(Me.lblJahresangabe, FormArt.Eingabeform)

            FIMANFarben.ListViewAnpassung(Me.LvMonatsabschluss, True, FormArt.Eingabeform, False, False, FormName.Standart)

            FIMANFarben.ListBoxAnpassung(Me.LbJahre, False, FormArt.Eingabeform, BorderStyle.None, FormName.Standart)

            '' Grafikanpassungen 
            FIMANFarben.ChartsAnpassung(Me.ChaAufwendungen, FormArt.Eingabeform, True)
            FIMANFarben.ChartsAnpassung(Me.ChaErtraege, FormArt.Eingabeform, True)
            FIMANFarben.ChartsAnpassung(Me.ChaVerluste, FormArt.Eingabeform, True)
            FIMANFarben.ChartsAnpassung(Me.ChaGewinne, FormArt.Eingabeform, True)


            '' Tab Anpassung
            FIMANFarben.TabAnpassungen(Me.TabMonatsabschluss, FormArt.Eingabeform)
            FIMANFarben.TabPageAnpassung(Me.PagUebersicht, False, FormArt.Eingabeform)
            FIMANFarben.TabPageAnpassung(Me.PagAufwendungen, False, FormArt.Eingabeform)
            FIMANFarben.TabPageAnpassung(Me.PagErtraege, False, FormArt.Eingabeform)
            FIMANFarben.TabPageAnpassung(Me.PagGewinne, False, FormArt.Eingabeform)
            FIMANFarben.TabPageAnpassung(Me.PagVerluste, False, FormArt.Eingabeform)

        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Monatsabschluss_Uebersicht_FarbenFestlegen",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try

    End Sub

    ' Anzeige ändern.
    Public Sub Währungs_Anzeige_Monatsabschluß_Übersicht_Eingabe_Modul()
        Try
            ' Buchungsjahre auflisten
            Me.Spaltenbreite_setzen()
            ' The year is read before relisting so the refresh stays on the year currently shown.
            Dim LStr_aktuelles_Jahr As String = Me.lblJahresangabe.Text
            Me.Buchungsjahre_auflisten(FIMANMandant.GMandant.Datenpfad, FIMANMandant.GStr_Mandant_Name)
            Me.Monate_auflisten(LStr_aktuelles_Jahr)
        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Währungs_Anzeige_Monatsabschluß_Übersicht_Eingabe_Modul",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try
    End Sub

    ' Modul Hilfe 
    Public Sub Hilfe_Assistent()
        Dim LAsi_Hilfe As New AssistentAllgemein
        LAsi_Hilfe.ModulName = "Assistent für 'Monatsabschluß'"
        LAsi_Hilfe.ModulVerwendung = "'Monatsabschluß' verwenden"
        LAsi_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'Monatsabschluß'"
        LAsi_Hilfe.Info = "Hier sehen Sie die monatlichen Auswertungen der Buchhaltung." +
                          " Der Monatsabschluß muß manuell berechnet werden." +
                          " Es werden alle Buchungen addiert, die in den jeweiligen Monat gehören;" +
                          " egal, wann diese gebucht wurden."
        LAsi_Hilfe.OfflineHilfe = "OFFLINE_HILFE_Monatsabschluss"
        LAsi_Hilfe.Show()
        HelperModul.Vordergrund(LAsi_Hilfe, HelperModul.VordergrundArt.BringToFront)

    End Sub


    '  Die Buchungsjahre auflisten:
    '  Es wird vollkommen lokal gerechnet
    Private Sub Buchungsjahre_auflisten(ByVal LStr_Pfad As String, ByVal LStr_Mandant As String)
        '  Str_Pfad = Verzeichnis in dem ALLE Jahresordner stehen
        Dim LInt_ZaehlerJahre As Integer
        Dim LStr_Pfad_Kopf As String
        Dim LStr_Mandant_Aktuell As String

        MBoo_Berechnung_laeuft = True

        Try
            ' A trailing backslash is ensured so the year folder name can be appended directly.
            If Helper.RightS(LStr_Pfad, 1) <> "\" Then
                LStr_Pfad_Kopf = LStr_Pfad + "\"
            Else
                LStr_Pfad_Kopf = LStr_Pfad
            End If

            If Helper.RightS(LStr_Mandant, 1) <> "\" Then
                LStr_Mandant_Aktuell = LStr_Mandant + "\"
            Else
                LStr_Mandant_Aktuell = LStr_Mandant
            End If


            Dim LStr_Pfad_Suche As String = LStr_Pfad_Kopf
            Dim LInt_ZaehlerAnzahlJahre As Integer = 0

            ' Cleared first so repeated calls do not list a year twice.
            LbJahre.Items.Clear()
            LInt_ZaehlerAnzahlJahre = 0
            '  Sucht die Unterverzeichnisse ab, ob das Buchungsjahr vorhanden ist. Und listet sie ggf auf

            For LInt_ZaehlerJahre = FIMANMandant.GInt_MAX_Buchungs_Jahre To 0 Step -1
                ' Dir$ with the Directory attribute returns the matching name. Comparing in upper
                ' case accepts folders whose name differs only in letter case.
                If UCase$(Dir$(LStr_Pfad_Suche & FIMANMandant.FStr_Jahr(LInt_ZaehlerJahre), FileAttribute.Directory)) = UCase$(FIMANMandant.FStr_Jahr(LInt_ZaehlerJahre)) Then
                    ' Mehr als 50 Jahre sollte ausreichen
                    If LInt_ZaehlerAnzahlJahre < CInt_Jahr_Max Then
                        LbJahre.Items.Add(FIMANMandant.FStr_Jahr(LInt_ZaehlerJahre))
                        LInt_ZaehlerAnzahlJahre = LInt_ZaehlerAnzahlJahre + 1
                        ' The counter is raised before storing, so MStr_Jahre is filled from index
                        ' 1 up to 50 and index 0 stays unused.
                        MStr_Jahre(LInt_ZaehlerAnzahlJahre) = FIMANMandant.FStr_Jahr(LInt_ZaehlerJahre)
                    End If
                End If
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Buchungsjahre_auflisten",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try
        MBoo_Berechnung_laeuft = False
    End Sub


    ' Die Monate der aktuellen Verzeichnis auflisten
    Public Sub Monatsabschluss_berechnen()
        Dim LStr_aktuelles_Jahr As String = Me.lblJahresangabe.Text

        Try
            ' An empty label means no year has been chosen yet.
            If LStr_aktuelles_Jahr <> "" Then
                '  Monatsabschluss für alle Monate berechnen
                Me.Monatsabschluss_alle_berechnen(LStr_aktuelles_Jahr, FIMANDatenbank.GSQLServer)
            Else
                HelperModul.Agenten_Speak("fehlende Auswahl", "Bitte erst ein Buchungsjahr auswählen", True, True, AgentenSpeakIcons.Warnung)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Monatsabschluss_berechnen",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try
    End Sub


    ' Den Monartsabschluss berechnen aller Monate
    Private Sub Monatsabschluss_alle_berechnen(ByVal LStr_aktuelles_Jahr As String, ByVal LSQLServer As SQLDatenbank)
        ' Computes every month, then the whole year ("GUV", months 1 to 12, index 1), then the
        ' four quarters. The table is relisted after each step.
        Dim LInt_Monat As Integer
        Dim LInt_Monat_Von, LInt_Monat_Bis, LInt_Quartal As Integer
        Dim ListeFIMANMonatsabschluss As New List(Of FIMANMonatsabschlussGesamtSummen)

        MBoo_Berechnung_laeuft = True


        ' Berechne für alle Monate

        OKON()

        Try
            ' Berechnung der Monate
            LInt_Monat = 1
            LInt_Quartal = 0
            Dim LInt_Index_Konto As Integer = 0
            ' Every month call gets quarter 0 and index 0, with the month as both start and end.
            Do
                LInt_Quartal = 0
                LInt_Index_Konto = 0

                FIMAN.FIBU_Modul.MonatsAbschluss_berechnen_Monat(FIMANParameter.GStrF_Monate(LInt_Monat), LStr_aktuelles_Jahr, LInt_Monat, LInt_Monat, LInt_Quartal, LInt_Index_Konto, LSQLServer)
                ' Only the list from the last pass, read after the final month, reaches the
                ' charts, so it covers the whole year.
                ListeFIMANMonatsabschluss = Me.Monate_auflisten(LStr_aktuelles_Jahr)

                LInt_Monat = LInt_Monat + 1
            Loop Until LInt_Monat > MonateProJahr

            Me.Grafik_Einzel_Übersicht(ListeFIMANMonatsabschluss)


            LInt_Monat_Von = 1
            LInt_Monat_Bis = 12
            LInt_Quartal = 0
            LInt_Index_Konto = 1
            FIMAN.FIBU_Modul.MonatsAbschluss_berechnen_Monat("GUV", LStr_aktuelles_Jahr, LInt_Monat_Von, LInt_Monat_Bis, LInt_Quartal, LInt_Index_Konto, LSQLServer)

            '  Berechnung der Quartale
            LInt_Quartal = 1
            Do
                LInt_Index_Konto = 0
                Dim LStr_aktuelleQuartalAngabe = FIMANParameter.GStrF_Quartal(LInt_Quartal)
                ' Quarter q covers months 3q-2 to 3q: q = 2 gives 4 to 6, and q = 4 gives 10 to
                ' 12.
                LInt_Monat_Von = (LInt_Quartal - 1) * 3 + 1
                LInt_Monat_Bis = (LInt_Quartal - 1) * 3 + 3
                FIMAN.FIBU_Modul.MonatsAbschluss_berechnen_Monat(LStr_aktuelleQuartalAngabe, LStr_aktuelles_Jahr, LInt_Monat_Von, LInt_Monat_Bis, LInt_Quartal, LInt_Index_Konto, LSQLServer)
                Me.Monate_auflisten(LStr_aktuelles_Jahr)
                LInt_Quartal = LInt_Quartal + 1
            Loop Until LInt_Quartal > 4

            Me.Monate_auflisten(LStr_aktuelles_Jahr)
            Me.Refresh()
        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Monatsabschluss_alle_berechnen",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try
        ' Placed after the Catch, so it also runs when a step fails.
        OKOFF()


        MBoo_Berechnung_laeuft = False
    End Sub

    '  Aufruf der Gesamterfolgskonten
    Public Sub Monatsabschluss_Uebesicht_Erfolgskonten()
        ' Set before Show so the value is in place when that form loads.
        FIMAN_Professional.GInt_GesamtÜbersichtErfolgskonten_Berechnung = 1
        Gesamt_Übersicht_Erfolgskonten.MdiParent = Hauptmenue_MDIForm
        Gesamt_Übersicht_Erfolgskonten.WindowState = FormWindowState.Maximized
        Gesamt_Übersicht_Erfolgskonten.Show()
        HelperModul.Vordergrund(Gesamt_Übersicht_Erfolgskonten, HelperModul.VordergrundArt.BringToFront)
    End Sub

    ' Den Monartsabschluss grafisch anzeigen
    Public Sub Monatsabschluss_Grafik()
        Dim str_Aktuelles_Jahr As String = Me.lblJahresangabe.Text
        ModulAufrufe.Aufrufen_Monatsabschluß_Grafik_Anzeige(str_Aktuelles_Jahr)
    End Sub

    '  Den Monartsabschluss drucken
    Public Sub Monatsabschluss_drucken()
        Dim lStr_Jahr As String
        Try
            ' Aktuelles Jahr abfragen
            lStr_Jahr = Me.lblJahresangabe.Text
            ' Druckeinstellungen aufrufen (Größe, Orientierung, Header, Informationen)
            Einstellungen_Drucker.Ueberschrift = "Monatsabschluss " + lStr_Jahr
            Einstellungen_Drucker.Landscape = True
            Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.AutoSizeColumns
            Einstellungen_Drucker.ShowDialog()

            'Ausdruck erstellen
            OKON()
            PrintListView = New PrintListView(Me.LvMonatsabschluss)
            PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
            PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
            PrintListView.Landscape = Einstellungen_Drucker.Landscape
            PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
            PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
            PrintListView.Preview(Einstellungen_Drucker.Drucker)
            OKOFF()
        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Monatsabschluss_drucken",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try
    End Sub

    '  Daten in die Eingabemaske ziehen
    Public Sub Monatsabschluss_laden()
        ' Monat Wahlformular aufrufen:
        GBoo_Modale_Ansicht = True
        Monatwahl_Anzeige.ShowDialog()
        GBoo_Modale_Ansicht = False
        Try
            ' Wahlart 0 means month, and month 0 stands for the year ("GuV"). Wahlart 1 means
            ' quarter. Any other value leaves GStr_Konto as it was.
            If GInt_MonatQuartal_Wahlart = 0 Then
                ' Die Monatsberechnung aufrufen
                If GInt_Monat > 0 Then
                    GStr_Konto = GStrF_Monate(GInt_Monat)
                Else
                    GStr_Konto = "GuV"
                End If
            ElseIf GInt_MonatQuartal_Wahlart = 1 Then
                GStr_Konto = GStrF_Quartal(GInt_Quartal)
            End If
            GEnu_KontoArt = KontoArt.Monatsabschluss

            ' If the form is already open, Close disposes it, so the next use of the default
            ' instance builds a fresh form for the new account.
            Kontoauszug_Auflisten.Close()
            Kontoauszug_Auflisten.MdiParent = Hauptmenue_MDIForm
            Kontoauszug_Auflisten.WindowState = FormWindowState.Maximized
            Kontoauszug_Auflisten.KontenZeile = 0
            Kontoauszug_Auflisten.KontenKlasse = 0

            Kontoauszug_Auflisten.Show()
            Kontoauszug_Auflisten.Auflisten()
            HelperModul.Vordergrund(Kontoauszug_Auflisten, HelperModul.VordergrundArt.BringToFront)

        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Monatsabschluss_laden",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try

    End Sub


    '  Darstellung der einzelnen eingabemaske für Grafiken - Anzeige der Monate eines bestimmten Buchungsjahres     
    Public Sub Grafik_Einzel_Übersicht(ByVal MonatssummenListe As List(Of FIMANMonatsabschlussGesamtSummen))
        ' LDou_Min stays 0 throughout and is passed unchanged to every chart.
        Dim LDou_Max, LDou_Min As Double
        Dim LDou_Balken(MonateProJahr) As Double
        Dim LDou_Summen(MonateProJahr) As Double
        Dim LDou_MWST(MonateProJahr) As Double
        Dim LInt_Monat As Integer

        MBoo_Berechnung_laeuft = True

        Try
            ' Die Summen sind nicht abgrenzt wie wie einzelnen Konten. Dort kann es auch positive und negative Werte geben

            Dim DoubleSummeSaldo(MonateProJahr) As Double
            Dim DoubleSummeMWST(MonateProJahr) As Double
            LDou_Max = 0
            LDou_Min = 0

            If Not IsNothing(MonatssummenListe) Then
                If MonatssummenListe.Count > 0 Then
                    Try
                        ' The list is read by position, not by its Monat field: index 0 is charted
                        ' as January. So the list must hold the months in order from January with
                        ' none missing. More entries than the arrays hold (MonateProJahr + 1) end
                        ' in the Catch.
                        For LInt_Monat = 0 To MonatssummenListe.Count - 1
                            ' Den größten Wert bestimmen für beide Konten bestimemn.
                            DoubleSummeSaldo(LInt_Monat) = 0
                            DoubleSummeMWST(LInt_Monat) = 0

                            ' Each month lands in exactly one of the two differences, and the
                            ' other stays 0. If Soll is at least Haben, Soll minus Haben goes to
                            ' DoubleSummeSaldo (loss chart); otherwise Haben minus Soll goes to
                            ' DoubleSummeMWST (gain chart). Example: Soll 1200 and Haben 1000 give
                            ' 200 in DoubleSummeSaldo and 0 in DoubleSummeMWST.
                            If (MonatssummenListe(LInt_Monat).SummeSoll >= MonatssummenListe(LInt_Monat).SummeHaben) Then
                                DoubleSummeSaldo(LInt_Monat) = MonatssummenListe(LInt_Monat).SummeSoll - MonatssummenListe(LInt_Monat).SummeHaben
                            Else
                                DoubleSummeMWST(LInt_Monat) = MonatssummenListe(LInt_Monat).SummeHaben - MonatssummenListe(LInt_Monat).SummeSoll
                            End If
                            ' LDou_Max ends as the largest absolute value among all sums and
                            ' differences of all months. All four charts get this same maximum so
                            ' their bars stay comparable.
                            If System.Math.Abs(MonatssummenListe(LInt_Monat).SummeSoll) > LDou_Max Then LDou_Max = Math.Abs((MonatssummenListe(LInt_Monat).SummeSoll))
                            If System.Math.Abs(MonatssummenListe(LInt_Monat).SummeHaben) > LDou_Max Then LDou_Max = Math.Abs((MonatssummenListe(LInt_Monat).SummeHaben))
                            If System.Math.Abs(DoubleSummeSaldo(LInt_Monat)) > LDou_Max Then LDou_Max = Math.Abs((DoubleSummeSaldo(LInt_Monat)))
                            If System.Math.Abs(DoubleSummeMWST(LInt_Monat)) > LDou_Max Then LDou_Max = Math.Abs((DoubleSummeMWST(LInt_Monat)))

                        Next LInt_Monat
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR",
                                           "Monatsabschluß_Übersicht:Grafik_Einzel_Übersicht:Summeermittlung",
                                           ex, ex.Message,
                                           True,
                                           True,
                                           False)
                    End Try

                    '  Aufwendungen
                    Try
                        Dim lStr_Werttext = "monatl. Aufwendungen in " + FIMANWaehrung.GStr_Währung_Name(Waehrung_Nr)
                        ' LDou_Balken is reused for all four charts. Each loop rewrites only the
                        ' first Count entries, and the rest stay 0 because no loop ever writes
                        ' them.
                        For LInt_Monat = 0 To MonatssummenListe.Count - 1
                            LDou_Balken(LInt_Monat) = System.Math.Abs(MonatssummenListe(LInt_Monat).SummeSoll)
                        Next LInt_Monat
                        Dim LStr_Name As String = "Aufwand"
                        Me.Chart_anzeigen(ChaAufwendungen, LDou_Max, LDou_Min, lStr_Werttext, LStr_Name, LDou_Balken, Color.Aqua)
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR",
                                           "Monatsabschluß_Übersicht:Grafik_Einzel_Übersicht:Aufwand",
                                           ex, ex.Message,
                                           True,
                                           True,
                                           False)
                    End Try

                    '  Ertrag
                    Try
                        Dim lStr_Werttext = "monatl. Erträge in " + FIMANWaehrung.GStr_Währung_Name(Waehrung_Nr)
                        For LInt_Monat = 0 To MonatssummenListe.Count - 1
                            LDou_Balken(LInt_Monat) = System.Math.Abs(MonatssummenListe(LInt_Monat).SummeHaben)
                        Next LInt_Monat
                        Dim LStr_Name As String = "Ertrag"
                        Me.Chart_anzeigen(ChaErtraege, LDou_Max, LDou_Min, lStr_Werttext, LStr_Name, LDou_Balken, Color.Aquamarine)
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR",
                                           "Monatsabschluß_Übersicht:Grafik_Einzel_Übersicht:Ertrag",
                                           ex, ex.Message,
                                           True,
                                           True,
                                           False)
                    End Try

                    '  Verluste
                    Try
                        Dim lStr_Werttext = "monatl. Verluste in " + FIMANWaehrung.GStr_Währung_Name(Waehrung_Nr)
                        For LInt_Monat = 0 To MonatssummenListe.Count - 1
                            ' Verlust takes the Soll surplus and Gewinn the Haben surplus worked
                            ' out above.
                            LDou_Balken(LInt_Monat) = System.Math.Abs(DoubleSummeSaldo(LInt_Monat))
                        Next LInt_Monat
                        Dim LStr_Name As String = "Verlust"
                        Me.Chart_anzeigen(ChaVerluste, LDou_Max, LDou_Min, lStr_Werttext, LStr_Name, LDou_Balken, Color.Red)
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR",
                                           "Monatsabschluß_Übersicht:Grafik_Einzel_Übersicht:Verlust",
                                           ex, ex.Message,
                                           True,
                                           True,
                                           False)
                    End Try

                    '  Gewinne

                    Try
                        Dim lStr_Werttext = "monatl. Gewinne in " + FIMANWaehrung.GStr_Währung_Name(Waehrung_Nr)
                        For LInt_Monat = 0 To MonatssummenListe.Count - 1
                            LDou_Balken(LInt_Monat) = System.Math.Abs(DoubleSummeMWST(LInt_Monat))
                        Next LInt_Monat
                        Dim LStr_Name As String = "Gewinn"
                        Me.Chart_anzeigen(ChaGewinne, LDou_Max, LDou_Min, lStr_Werttext, LStr_Name, LDou_Balken, Color.Blue)
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR",
                                           "Monatsabschluß_Übersicht:Grafik_Einzel_Übersicht:Gewinn",
                                           ex, ex.Message,
                                           True,
                                           True,
                                           False)
                    End Try
                End If
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Grafik_Einzel_Übersicht",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try

        MBoo_Berechnung_laeuft = False
    End Sub


    '  Ein einzelnes Chart soll angezeigt werden
    Public Sub Chart_anzeigen(ByVal GraphControl As Chart, ByVal LDou_Max As Double, ByVal LDou_Min As Double, ByVal LStr_TitelText As String, ByVal LStr_BarName As String, ByVal LDou_Werte() As Double, ByVal LCol_Balkenfarbe As Color)
        Dim LInt_Monat As Integer

        Try
            GraphControl.Series("Monat").Points.Clear()
            For LInt_Monat = 0 To MonateProJahr - 1
                ' Labels are the first three letters of each month name. LDou_Werte must hold at
                ' least MonateProJahr values.
                GraphControl.Series("Monat").Points.AddXY(FIMANParameter.GStrF_Monate(LInt_Monat + 1).Substring(0, 3), LDou_Werte(LInt_Monat))
            Next LInt_Monat
            GraphControl.Series("Monat").ChartType = DataVisualization.Charting.SeriesChartType.Column
            GraphControl.Series("Monat").Color = LCol_Balkenfarbe
            GraphControl.Series("Monat").LegendText = LStr_BarName
            GraphControl.Series("Monat").IsVisibleInLegend = False
            GraphControl.Series("Monat").IsValueShownAsLabel = False
            GraphControl.Series("Monat")("BarLabelStyle") = "Center"
            GraphControl.Series("Monat")("DrawingStyle") = "Cylinder"

            ' The series "Monat" and Titles(0) come from the designer. Renaming or removing them
            ' there breaks this method, and the Catch only reports it.
            GraphControl.Titles(0).Text = LStr_TitelText
        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Chart_anzeigen2",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try
    End Sub

    ' Die 12 Monate des aktuellen Jahrs auflisten. Die einzelnen Monate auflisten
    Private Function Monate_auflisten(ByVal LStr_Jahr As String) As List(Of FIMANMonatsabschlussGesamtSummen)
        ' This read sits outside the Try, so an exception from it goes straight to the caller.
        Dim listFIMANMonatsabschlussGesamtSummen As List(Of FIMANMonatsabschlussGesamtSummen) = FIBU_Modul.MonatesabschlussSumme_ermitteln(LStr_Jahr)

        Dim LDou_Summe_Soll_Quartal As Double = 0
        Dim LDou_Summe_Haben_Quartal As Double = 0

        Dim LDou_Summe_Soll_Durchschnitt As Double = 0
        Dim LDou_Summe_Haben_Durschnitt As Double = 0

        Dim LStr_Waehrung_akt As String = ""

        MBoo_Berechnung_laeuft = True

        Try
            ' Setting the label here makes every listed year the current year for calculating,
            ' printing, charts and the breakdown.
            Me.lblJahresangabe.Text = LStr_Jahr
            Me.LvMonatsabschluss.Items.Clear()
            ' If the read returned Nothing, Count throws and the Catch reports it. Nothing is then
            ' returned, which Grafik_Einzel_Übersicht accepts.
            If listFIMANMonatsabschlussGesamtSummen.Count > 0 Then
                Try
                    For Each monatsabschluss In listFIMANMonatsabschlussGesamtSummen
                        Me.Monatszeile_anzeigen(FIMANParameter.GStrF_Monate(monatsabschluss.Monat), monatsabschluss.SummeSoll, monatsabschluss.SummeHaben, monatsabschluss.Datum.ToShortDateString, monatsabschluss.Waehrung, monatsabschluss.Monat, False)

                        ' These two add up all months for the year row.
                        LDou_Summe_Soll_Durchschnitt = LDou_Summe_Soll_Durchschnitt + monatsabschluss.SummeSoll
                        LDou_Summe_Haben_Durschnitt = LDou_Summe_Haben_Durschnitt + monatsabschluss.SummeHaben

                        LDou_Summe_Soll_Quartal = LDou_Summe_Soll_Quartal + monatsabschluss.SummeSoll
                        LDou_Summe_Haben_Quartal = LDou_Summe_Haben_Quartal + monatsabschluss.SummeHaben

                        ' Prüfung ob die Waährung vorhanden ist.
                        If LStr_Waehrung_akt <> "ERR" Then
                            LStr_Waehrung_akt = monatsabschluss.Waehrung
                            If monatsabschluss.SummeSoll > 0 And monatsabschluss.SummeHaben > 0 Then
                                If monatsabschluss.Waehrung = "" Then
                                    LStr_Waehrung_akt = "ERR"
                                End If
                            End If
                        End If

                        ' A subtotal row follows months 3, 6, 9 and 12, holding the running sums
                        ' since the previous subtotal. Example: months 4, 5 and 6 with Soll 100,
                        ' 200 and 300 give "Q 2" with Soll 600. The sums follow list order, so if
                        ' month 3 were absent the first quarter would fold into the second.
                        If (monatsabschluss.Monat = 3 Or monatsabschluss.Monat = 6 Or monatsabschluss.Monat = 9 Or monatsabschluss.Monat = 12) Then
                            Dim quartal As Integer = 0
                            Select Case monatsabschluss.Monat
                                Case 1, 2, 3 : quartal = 1
                                Case 4, 5, 6 : quartal = 2
                                Case 7, 8, 9 : quartal = 3
                                Case 10, 11, 12 : quartal = 4
                            End Select

                            ' Tag -quartal marks a quarter row, month rows carry the month number
                            ' and the year row carries 0. MonatsAuswahl reads these signs to pick
                            ' month, quarter or year.
                            Me.Monatszeile_anzeigen("Q " & quartal.ToString, LDou_Summe_Soll_Quartal, LDou_Summe_Haben_Quartal, monatsabschluss.Datum.ToShortDateString, monatsabschluss.Waehrung, -quartal, True)
                            Me.Monatszeile_anzeigen("", 0, 0, "", "", 0, False)

                            ' Reset only after the subtotal row is written, so the next quarter
                            ' starts from 0.
                            LDou_Summe_Soll_Quartal = 0
                            LDou_Summe_Haben_Quartal = 0
                        End If

                    Next

                Catch ex As Exception
                    Fehler.Anzeige("ERROR",
                                   "Monatssummeerrechnung",
                                   ex, ex.Message,
                                   True,
                                   True,
                                   False)
                End Try
                ' Placed after the inner Catch, so if one month fails the year row still appears
                ' with the sums gathered so far.
                Me.Monatszeile_anzeigen("Jahresergebnis", LDou_Summe_Soll_Durchschnitt, LDou_Summe_Haben_Durschnitt, "", LStr_Waehrung_akt, 0, True)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Monate_auflisten",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try

        MBoo_Berechnung_laeuft = False

        Return listFIMANMonatsabschlussGesamtSummen
    End Function

    ' Eine einzelne Zeile anzeigen 
    Private Sub Monatszeile_anzeigen(ByVal LStr_Text As String,
                                     ByVal LDou_Soll As Double,
                                     ByVal LDou_Haben As Double,
                                     ByVal LStr_Datum As String,
                                     ByVal LStr_Waehrung As String,
                                     ByVal LInt_Wert As Integer,
                                     ByVal LBoo_Farbaenderung As Boolean)

        Dim LDou_Prozent As Double

        ' Adds eight cells in the order of the eight designer columns. A change here must match
        ' the headers.
        Dim lLvi_zeile As New ListViewItem(LStr_Text)
        lLvi_zeile.SubItems.Add(Helper.Zahlformat(LDou_Soll, ZAHLFORMAT_ART.Standard, False, False, 2))
        lLvi_zeile.SubItems.Add(Helper.Zahlformat(LDou_Haben, ZAHLFORMAT_ART.Standard, False, False, 2))
        ' Only one of the two difference columns is filled. Equal sums show 0.00 in the first.
        If LDou_Soll >= LDou_Haben Then
            lLvi_zeile.SubItems.Add(Helper.Zahlformat(LDou_Soll - LDou_Haben, ZAHLFORMAT_ART.Standard, False, False, 2))
            lLvi_zeile.SubItems.Add("")
        Else
            lLvi_zeile.SubItems.Add("")
            lLvi_zeile.SubItems.Add(Helper.Zahlformat(LDou_Haben - LDou_Soll, ZAHLFORMAT_ART.Standard, False, False, 2))
        End If
        ' Share of Haben left after Soll: Soll 800 and Haben 1000 give 20.00, while Soll 1200 and
        ' Haben 1000 give -20.00. Haben 0 shows 0 instead of dividing by zero.
        If LDou_Haben <> 0 Then
            LDou_Prozent = (LDou_Haben - LDou_Soll) / LDou_Haben * 100
        Else
            LDou_Prozent = 0
        End If
        lLvi_zeile.SubItems.Add(Helper.Zahlformat(LDou_Prozent, ZAHLFORMAT_ART.Standard, False, False, 2))
        lLvi_zeile.SubItems.Add(LStr_Datum)
        lLvi_zeile.SubItems.Add(LStr_Waehrung)
        lLvi_zeile.Tag = LInt_Wert
        lLvi_zeile.ToolTipText = LStr_Text

        If LBoo_Farbaenderung Then
            lLvi_zeile.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Eingabeform)
        End If

        Me.LvMonatsabschluss.Items.Add(lLvi_zeile)
    End Sub

    ''' <summary>
    ''' The label is set first because Monatswahl reads the year from it.
    ''' </summary>
    Private Sub List1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbJahre.Click
        Me.lblJahresangabe.Text = Me.LbJahre.Text
        Me.Monatswahl()
    End Sub

    Public Sub Monatswahl()
        Dim MonatssummenListe As List(Of FIMANMonatsabschlussGesamtSummen)
        MonatssummenListe = Me.Monate_auflisten(Me.lblJahresangabe.Text)
        Me.Grafik_Einzel_Übersicht(MonatssummenListe)
    End Sub


    '  Liest die Monatssumme ein und listet diese auf, über welche der User entscheiden kann
    '   LStr_BuchungsJahr: Jahr (wird direkt übergeben)
    '   LInt_Zeile: Die Position in der Liste
    Public Sub MonatsAuswahl(ByVal LStr_BuchungsJahr As String, ByVal LInt_Zeile As Integer)
        Dim LZaehlerZeile As Integer
        Dim LlistMonatsabschlussSummen As New List(Of FIMANMonatsabschlussSummen)
        Dim LInt_Monat As Integer = 0
        Dim LInt_Quartal As Integer = 0
        Dim LBoo_Gesamt_Ueberschuss As Integer
        Dim LDouSummeSoll As Double
        Dim LDouSummeHaben As Double
        Dim LDoubleSaldoSoll As Double
        Dim LDoubleSaldohaben As Double

        Try
            LInt_Monat = 0
            LInt_Quartal = 0

            LBoo_Gesamt_Ueberschuss = 0

            '  Es kann vorkommen, dass die Position negativ ist. Dann ist es für die Anzeige des Monatsabschluss eines Quartals vorgesehen
            ' Es kann auch vorkommen, dass die Position null ist. Dann ist es ein Gesamtergebnis
            If LInt_Zeile > 0 Then
                LInt_Monat = LInt_Zeile
            ElseIf LInt_Zeile < 0 Then
                ' The quarter stays negative here. Math.Abs below turns it back into 1 to 4.
                LInt_Quartal = LInt_Zeile
            ElseIf LInt_Zeile = 0 Then
                LBoo_Gesamt_Ueberschuss = 1
            End If

            If LInt_Monat > 0 Then
                Monatsabschluß_Gliederungssummen.lbMonat.Text = FIMANParameter.GStrF_Monate(LInt_Monat)
                Monatsabschluß_Gliederungssummen.lbMonatszahl.Text = LInt_Monat.ToString

                LlistMonatsabschlussSummen = FIMANMonatsabschlussSummen.ReadListeMonat(LStr_BuchungsJahr, LInt_Monat, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            End If

            If LInt_Quartal > 0 Or LInt_Quartal < 0 Then
                Monatsabschluß_Gliederungssummen.lbMonat.Text = "Quartal:" + Math.Abs(LInt_Quartal).ToString
                Monatsabschluß_Gliederungssummen.lbMonatszahl.Text = Math.Abs(LInt_Quartal).ToString

                LlistMonatsabschlussSummen = FIMANMonatsabschlussSummen.ReadListeQuartal(LStr_BuchungsJahr, System.Math.Abs(LInt_Quartal), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            End If

            If LBoo_Gesamt_Ueberschuss = 1 Then
                Monatsabschluß_Gliederungssummen.lbMonat.Text = "Jahressumme"
                Monatsabschluß_Gliederungssummen.lbMonatszahl.Text = ""

                LlistMonatsabschlussSummen = FIMANMonatsabschlussSummen.ReadListeGuV(LStr_BuchungsJahr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            End If

            If Not IsNothing(LlistMonatsabschlussSummen) Then
                If LlistMonatsabschlussSummen.Count > 0 Then

                    OKON()

                    LDouSummeSoll = 0.0
                    LDouSummeHaben = 0.0
                    LDoubleSaldoSoll = 0.0
                    LDoubleSaldohaben = 0.0

                    Monatsabschluß_Gliederungssummen.LvKontenarten.Items.Clear()

                    For LZaehlerZeile = 0 To LlistMonatsabschlussSummen.Count - 1
                        '+ übertragen
                        '- Kapital vorläufig 
                        '- Gewinn 
                        '- Verlust
                        '- Privat
                        '- Rückstellungen und Verbindlichkeiten
                        '- Gewinn
                        '- Verlust

                        If LlistMonatsabschlussSummen(LZaehlerZeile).Kontenart <> "" Then
                            Dim lLvi_LVerStrName As New ListViewItem(LlistMonatsabschlussSummen(LZaehlerZeile).Kontenart)
                            lLvi_LVerStrName.SubItems.Add(Helper.Zahlformat(LlistMonatsabschlussSummen(LZaehlerZeile).SummeSoll, ZAHLFORMAT_ART.Standard, False, False, 2))
                            lLvi_LVerStrName.SubItems.Add(Helper.Zahlformat(LlistMonatsabschlussSummen(LZaehlerZeile).SummeHaben, ZAHLFORMAT_ART.Standard, False, False, 2))
                            lLvi_LVerStrName.SubItems.Add(Helper.Zahlformat(LlistMonatsabschlussSummen(LZaehlerZeile).SaldoSoll, ZAHLFORMAT_ART.Standard, False, False, 2))
                            lLvi_LVerStrName.SubItems.Add(Helper.Zahlformat(LlistMonatsabschlussSummen(LZaehlerZeile).SaldoHaben, ZAHLFORMAT_ART.Standard, False, False, 2))
                            lLvi_LVerStrName.Tag = LlistMonatsabschlussSummen(LZaehlerZeile).Kontenart
                            LDouSummeSoll = LDouSummeSoll + LlistMonatsabschlussSummen(LZaehlerZeile).SummeSoll
                            LDouSummeHaben = LDouSummeHaben + LlistMonatsabschlussSummen(LZaehlerZeile).SummeHaben
                            LDoubleSaldoSoll = LDoubleSaldoSoll + LlistMonatsabschlussSummen(LZaehlerZeile).SaldoSoll
                            LDoubleSaldohaben = LDoubleSaldohaben + LlistMonatsabschlussSummen(LZaehlerZeile).SaldoHaben
                            lLvi_LVerStrName.ToolTipText = LlistMonatsabschlussSummen(LZaehlerZeile).Kontenart

                            Monatsabschluß_Gliederungssummen.LvKontenarten.Items.Add(lLvi_LVerStrName)
                        End If
                    Next LZaehlerZeile

                    Dim lLvi_Summe As New ListViewItem("Summe")
                    lLvi_Summe.SubItems.Add(Helper.Zahlformat(LDouSummeSoll, ZAHLFORMAT_ART.Standard, False, False, 2))
                    lLvi_Summe.SubItems.Add(Helper.Zahlformat(LDouSummeHaben, ZAHLFORMAT_ART.Standard, False, False, 2))
                    lLvi_Summe.SubItems.Add(Helper.Zahlformat(LDoubleSaldoSoll, ZAHLFORMAT_ART.Standard, False, False, 2))
                    lLvi_Summe.SubItems.Add(Helper.Zahlformat(LDoubleSaldohaben, ZAHLFORMAT_ART.Standard, False, False, 2))
                    lLvi_Summe.Tag = ""
                    lLvi_Summe.ToolTipText = "Summe"

                    Monatsabschluß_Gliederungssummen.LvKontenarten.Items.Add(lLvi_Summe)


                    Monatsabschluß_Gliederungssummen.MdiParent = Hauptmenue_MDIForm
                    Monatsabschluß_Gliederungssummen.WindowState = FormWindowState.Maximized
                    Monatsabschluß_Gliederungssummen.Show()
                Else
                    ' Es gibt noch keinen Monatsabschluss
                    HelperModul.Agenten_Speak("Monatssummen", "Es gibt noch keinen Monatsabschluss", False, False, AgentenSpeakIcons.Fehler)
                End If
            Else
                ' Es gibt noch keinen Monatsabschluss
                HelperModul.Agenten_Speak("Monatssummen", "Es gibt noch keinen Monatsabschluss", False, False, AgentenSpeakIcons.Fehler)

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "MonatsAuswahl",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try

        ' OKOFF runs on every path, including when the list was empty and OKON was never reached.
        OKOFF()

    End Sub

    ' Das Hilfsfenster offline aufrufen
    Public Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Monatsabschluss")
    End Sub

    ' Aktualisierungen in regelmäßigen Abständen
    Private Sub TimerUpdate_Darstellung_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUpdate_Darstellung.Tick
        ' The flag is checked on every tick, so clearing it stops refreshes even while the timer
        ' keeps running.
        If GBoo_Update_Monatsabschluss Then
            MInt_Update_Zaehler = MInt_Update_Zaehler + 1
            If MInt_Update_Zaehler >= GInt_Update_Zeit Then
                HelperModul.Info_Zeile("INFO", "Der Monatsabschluß wird aktualisiert.", "", False)

                ' Die Buchungen der Übersicht
                Me.Währungs_Anzeige_Monatsabschluß_Übersicht_Eingabe_Modul()
                ' Restarting at 0 keeps every refresh GInt_Update_Zeit ticks apart. The interval is
                ' 60000 ms, so with GInt_Update_Zeit 5 refreshes come at minutes 5, 10 and 15.
                MInt_Update_Zaehler = 0
            End If
        End If
    End Sub
    Public Sub Spaltenbreite_setzen()
        With LvMonatsabschluss
            ' Keys SPALTE01 to SPALTE07 must match the ones Spaltenbreite_speichern writes. The
            ' eighth column (currency) is neither read nor saved.
            .Columns(0).Width = INIFile.Auslesen("Fenster", "Moantsabschluss_TAB_SPALTE01", 140, 0)
            .Columns(1).Width = INIFile.Auslesen("Fenster", "Moantsabschluss_TAB_SPALTE02", 140, 0)
            .Columns(2).Width = INIFile.Auslesen("Fenster", "Moantsabschluss_TAB_SPALTE03", 140, 0)
            .Columns(3).Width = INIFile.Auslesen("Fenster", "Moantsabschluss_TAB_SPALTE04", 140, 0)
            .Columns(4).Width = INIFile.Auslesen("Fenster", "Moantsabschluss_TAB_SPALTE05", 140, 0)
            .Columns(5).Width = INIFile.Auslesen("Fenster", "Moantsabschluss_TAB_SPALTE06", 140, 0)
            .Columns(6).Width = INIFile.Auslesen("Fenster", "Moantsabschluss_TAB_SPALTE07", 110, 0)
        End With
    End Sub


    '  Spaltenbreite in der Ini-Datei speichern
    Public Sub Spaltenbreite_speichern()
        Dim LInt_Zaehler As Integer
        Dim LInt_ChO As Integer
        With LvMonatsabschluss
            For LInt_Zaehler = 1 To 7
                ' Builds a two-digit key: "00" + "7" is "007", whose right two characters give
                ' "07".
                LInt_ChO = INIFile.Schreiben("Fenster", "Moantsabschluss_TAB_SPALTE" + Helper.RightS("00" + Helper.Trim(LInt_Zaehler.ToString), 2), .Columns(LInt_Zaehler - 1).Width, 0)
            Next LInt_Zaehler
        End With
    End Sub


    '  Den aktuell markierten Monat auswählen
    Public Sub Monat_auswaehlen()

        Dim LInt_Zeile As Integer

        ' Without a selected row nothing happens.
        If Me.LvMonatsabschluss.SelectedItems.Count > 0 Then
            LInt_Zeile = Helper.Get_Tag(LvMonatsabschluss)
            Dim LStr_Jahr As String = Me.lblJahresangabe.Text

            MonatsAuswahl(LStr_Jahr, LInt_Zeile)
        End If
    End Sub

    Public Sub New()
        MyBase.New()

        ' Initialisierungen:
        ' -----------------
        Try

            InitializeComponent()

            FarbenFestlegen()
        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Monatsabschluss_Uebersicht_New",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try
    End Sub

    Private Sub lbMonate_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles LbJahre.SelectedIndexChanged
    End Sub

    Private Sub Monatsabschluß_Übersicht_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Initialisierungen:
            '-----------------
            pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

            HelperModul.Info_Zeile("DEBUG", "--- Monatsabschluß wurde aufgerufen ---", "", False)

            ' Opens on the current calendar year, whether or not a folder for it was found.
            Me.lblJahresangabe.Text = Now.Year.ToString
            Dim LStr_aktuelles_Jahr As String = Me.lblJahresangabe.Text

            HelperModul.Info_Zeile("Monatsabschluß " + LStr_aktuelles_Jahr, "", "", False)

            ' Fills the year list and the table. Monatswahl then lists again and draws the charts.
            Me.Währungs_Anzeige_Monatsabschluß_Übersicht_Eingabe_Modul()

            Me.Monatswahl()

            Me.Show()

            Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Monatsabschluss")

            ' The timer runs only if updates are enabled at load time.
            Me.TimerUpdate_Darstellung.Enabled = GBoo_Update_Monatsabschluss
        Catch ex As Exception
            Fehler.Anzeige("ERROR",
                           "Monatsabschluss_Uebersicht_Load",
                           ex, ex.Message,
                           True,
                           True,
                           False)
        End Try
        ' After the Catch, so it also runs when loading fails.
        OKOFF()
    End Sub

    Private Sub LvMonatsabschluss_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvMonatsabschluss.DoubleClick
        Monat_auswaehlen()

    End Sub
End Class
