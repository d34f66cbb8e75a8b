Imports FIMAN.FIMANDatenbank
Imports FIMAN.FIMANKontenplan
Imports FIMAN.FIMANParameter
Imports FIMANFassade.FIMANHauptmenue
Imports FIMANHelper
Imports FIMANKonstante
Imports FIMANNeu.FIMANMandantenbank
Imports FIMANNeu.FIMANSystem

Partial Module FIBU_Modul
    Public Sub Kontoloeschen(
        LInt_n As Integer,
        LInt_n2 As Integer)

        Try
            ' The file name is the data path plus "F", the account number and ".KON". For example,
            ' account 1200 gives "F1200.KON".
            Kill(GStr_Datenpfad_Buchungsjahr & "F" & KontoDB(LInt_n, LInt_n2).Nummer & ".KON") 'datei loeschen
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontoLoeschen", ex, ex.Message, True, True, False)
        End Try

        ' Removes the account row at the same KontoDB position whose number built the file name
        ' above.
        konto_loeschen(LInt_n, LInt_n2, GSQLServer)
    End Sub

    Public Sub OP_Kreditoren_aufrufen()

        ' Nothing happens without the household-book licence. A code above 10 is never checked
        ' against T_Code and also shows no message. Kein_Zugriff only appears when the code is in
        ' range but lacks the right.
        If GBoo_Lizenz_Haushaltsbuch Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN Then
                    OP_Kreditoren_verwalten.MdiParent = Hauptmenue_MDIForm
                    OP_Kreditoren_verwalten.WindowState = FormWindowState.Maximized
                    OP_Kreditoren_verwalten.Show()
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub OP_Debitoren_aufrufen()

        If GBoo_Lizenz_Haushaltsbuch Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN Then
                    OP_Debitoren_verwalten.MdiParent = Hauptmenue_MDIForm
                    OP_Debitoren_verwalten.WindowState = FormWindowState.Maximized
                    OP_Debitoren_verwalten.Show()
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub Steuersaetze_aufrufen()
        If GBoo_Lizenz_Haushaltsbuch Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).STEUERSÄTZE Then
                    SteuerSätze_festlegen.Show()
                    ' The tax-rate window is not set as an MDI child here. It is only brought to
                    ' the front, and then the main menu is refreshed.
                    Vordergrund(SteuerSätze_festlegen, VordergrundArt.BringToFront)
                    Hauptmenue_MDIForm_Refresh()
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub


    Public Sub Kontokorrent_aufrufen()

        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN Then
                KontoKorrent_Berechnung.Show()
                Vordergrund(KontoKorrent_Berechnung, VordergrundArt.BringToFront)
                Hauptmenue_MDIForm_Refresh()
            Else
                Kein_Zugriff()
            End If
        End If
    End Sub
    Public Sub Kontoauszug_aufrufen(LStr_Konto As String, LStr_BuchungsJahr As String)
        Dim LStr_Liste As String = ""

        ' The row and class read below are the ones left in GInt_Konto_Suche_Zeile and
        ' GInt_Konto_Suche_Klasse once Kontopruefen succeeds.
        If Kontopruefen(LStr_BuchungsJahr, LStr_Konto) Then
            ' KontoDB is indexed only when the row is at most 330 and the class at most 9. Outside
            ' these bounds the call does nothing and shows no message.
            If GInt_Konto_Suche_Zeile <= 330 Then
                If GInt_Konto_Suche_Klasse <= 9 Then

                    If Not IsNothing(KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse)) Then
                        ' Only entries with Konto_belegt = 1 open a statement. Other values are
                        ' skipped silently, while an empty entry gets the warning below.
                        If KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Konto_belegt = 1 Then
                            GEnu_KontoArt = KontoArt.Kontoauszug
                            Kontoauszug_Auflisten.MdiParent = Hauptmenue_MDIForm
                            Kontoauszug_Auflisten.WindowState = FormWindowState.Maximized
                            ' Row and class must be set before Auflisten, which lists the account
                            ' at this position.
                            Kontoauszug_Auflisten.KontenZeile = GInt_Konto_Suche_Zeile
                            Kontoauszug_Auflisten.KontenKlasse = GInt_Konto_Suche_Klasse
                            Kontoauszug_Auflisten.Show()
                            Kontoauszug_Auflisten.Auflisten()
                            ' TopMost is set after listing, so the finished statement stays above
                            ' the other windows.
                            Kontoauszug_Auflisten.TopMost = True
                        End If
                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" & GInt_Konto_Suche_Zeile.ToString() & " / Klasse:" & GInt_Konto_Suche_Klasse.ToString() & " ) kann nicht gelesen werden.", "", False)
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub Report_aufrufen()
        Report_Anzeige.Show()
        Vordergrund(Report_Anzeige, VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub

    Public Sub NummernKreis_aufrufen()

        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).EINSTELLUNGEN Then
                ' ShowDialog blocks until the dialog closes, so GBoo_Modale_Ansicht is True
                ' exactly while the number-range dialog is open.
                GBoo_Modale_Ansicht = True
                Nummern_Kreis_Vergabe.ShowDialog()
                GBoo_Modale_Ansicht = False
            Else
                Kein_Zugriff()
            End If
        End If
    End Sub

    Public Sub Menge_Eingeben(LStr_Titel As String)
        ' OKOFF is called before the fields are hidden and the split-factor prompt is set. The
        ' dialog then opens modally.
        OKOFF()
        Mengen_Eingabe_Modul.Bezeichnung1.Visible = False
        Mengen_Eingabe_Modul.Text = LStr_Titel
        Mengen_Eingabe_Modul.Label2.Visible = False
        Mengen_Eingabe_Modul.SSOption10.Visible = False
        Mengen_Eingabe_Modul.SSOption11.Visible = False
        Mengen_Eingabe_Modul.Label3.Visible = False
        Mengen_Eingabe_Modul.Text2.Visible = False
        Mengen_Eingabe_Modul.Label1.Text = "Bitte neuen Split-Faktor eingeben:"
        Mengen_Eingabe_Modul.ShowDialog()
    End Sub

    Public Function Konto_GiroKonto_anzeigen() As String
        ' Relies on GInt_GiroKonto_Zeile and GInt_GiroKonto_Klasse set by Kontopruefen_GiroKonto.
        ' Before that, it reads whatever position they hold.
        Return KontoDB(GInt_GiroKonto_Zeile, GInt_GiroKonto_Klasse).Nummer
    End Function

    Public Sub Kontopruefen_GiroKonto(LStr_Buchungsjahr As String, LStr_Konto As String)
        ' If the check fails, the stored giro account number and position keep their previous
        ' values.
        If Kontopruefen(LStr_Buchungsjahr, LStr_Konto) Then
            GStr_GiroKonto = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Nummer
            GInt_GiroKonto_Zeile = GInt_Konto_Suche_Zeile
            GInt_GiroKonto_Klasse = GInt_Konto_Suche_Klasse
        End If
    End Sub

    Public Sub Kontopruefen_KassenKonto(LStr_Buchungsjahr As String, LStr_Konto As String)
        ' If the check fails, the stored cash account number and position keep their previous
        ' values.
        If Kontopruefen(LStr_Buchungsjahr, LStr_Konto) Then
            GStr_KassenKonto = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Nummer
            GInt_KassenKonto_Zeile = GInt_Konto_Suche_Zeile
            GInt_KassenKonto_Klasse = GInt_Konto_Suche_Klasse
        End If
    End Sub

    Public Sub FehlerKorrektur()
        FehlerKorrektur_Bearbeitung.Show()
        Vordergrund(FehlerKorrektur_Bearbeitung, VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub

    Public Sub FehlerKorrektur_Anzeige_Laden()
        FehlerKorrektur_Anzeige.Show()
        Vordergrund(FehlerKorrektur_Anzeige, VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub

    Public Sub Bilanz_GliederungExport_aufrufen()
        If GBoo_Lizenz_Haushaltsbuch Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).EXPORT Then
                    Bilanz_Gliederung_erstellen_Export.Show()
                    Vordergrund(Bilanz_Gliederung_erstellen_Export, VordergrundArt.BringToFront)
                    Hauptmenue_MDIForm_Refresh()
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub Kontenplan_Export_erstellen_aufrufen()
        If GBoo_Lizenz_Haushaltsbuch Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                ' Without the EXPORT right this window stays closed and no Kein_Zugriff message is
                ' shown, unlike the other export entry.
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).EXPORT Then
                    Kontenplan_Export_erstellen.MdiParent = Hauptmenue_MDIForm
                    Kontenplan_Export_erstellen.WindowState = FormWindowState.Maximized
                    Kontenplan_Export_erstellen.Show()
                    Vordergrund(Kontenplan_Export_erstellen, VordergrundArt.BringToFront)
                    Hauptmenue_MDIForm_Refresh()
                End If
            End If
        End If
    End Sub

    Private Function Lesen_Datensatz_GrunddatenDB(LStr_Buchungsjahr As String, Key As String, LStr_Vorgabe As String, LSQLServer As SQLDatenbank) As String
        Dim LBuchungsjahr As New FIMANBuchungsjahr
        Dim LStr_Ergebnis As String = LStr_Vorgabe

        Try
            ' If no record is found, or the read throws, the caller gets LStr_Vorgabe back
            ' unchanged.
            If LBuchungsjahr.Read(Key, LStr_Buchungsjahr, LSQLServer, GMandant) Then
                LStr_Ergebnis = LBuchungsjahr.bjText
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Lesen_Datensatz_GrunddatenDB", ex, ex.Message, True, True, False)
        End Try

        Return LStr_Ergebnis
    End Function

    Public Sub Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr As String, Key As String, Inhalt As String, nurAendern As Boolean, LSQLServer As SQLDatenbank)
        Dim LBoo_Wahr As Boolean = True
        Dim LBuchungsjahr As New FIMANBuchungsjahr

        Try
            ' False always adds a new record. True updates the record if one exists for this key
            ' and year, and adds it otherwise.
            Select Case nurAendern
                Case False
                    Speichern_Datensatz_GrunddatenDB_hinzufuegen(LBuchungsjahr, LStr_Buchungsjahr, Key, Inhalt, LSQLServer)
                Case LBoo_Wahr
                    Speichern_Datensatz_GrunddatenDB_aendern(LBuchungsjahr, LStr_Buchungsjahr, Key, Inhalt, LSQLServer)
            End Select
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FIBU_Modul:Speichern_Datensatz_GrunddatenDB", ex, ex.Message, True, False, False)
        End Try
    End Sub

    Public Function Speichern_Datensatz_GrunddatenDB_aendern(bj As FIMANBuchungsjahr, LStr_Buchungsjahr As String, Key As String, Inhalt As String, LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Ergebnis As Boolean = False

        Try
            Dim LBuchungsjahr As New FIMANBuchungsjahr
            LBuchungsjahr = bj

            ' A missing record is added, not rejected, so a change also works as a first-time
            ' save.
            If LBuchungsjahr.Read(Key, LStr_Buchungsjahr, LSQLServer, GMandant) Then
                bj.bjBuchungsjahr = LStr_Buchungsjahr
                bj.bjKey = Key
                bj.bjText = Inhalt
                LBoo_Ergebnis = bj.Change(LSQLServer, GMandant)
            Else
                bj.bjBuchungsjahr = LStr_Buchungsjahr
                bj.bjKey = Key
                bj.bjText = Inhalt
                LBoo_Ergebnis = bj.Add(False, LSQLServer, GMandant)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FIBU_Modul:Speichern_Datensatz_GrunddatenDB_aendern", ex, ex.Message, True, False, False)
        End Try

        Return LBoo_Ergebnis
    End Function

    Public Function Speichern_Datensatz_GrunddatenDB_hinzufuegen(bj As FIMANBuchungsjahr, LStr_Buchungsjahr As String, Key As String, Inhalt As String, LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Ergebnis As Boolean = False

        Try
            bj.bjBuchungsjahr = LStr_Buchungsjahr
            bj.bjKey = Key
            bj.bjText = Inhalt
            LBoo_Ergebnis = bj.Add(False, LSQLServer, GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Speichern_Datensatz_GrunddatenDB_aendern", ex, ex.Message, True, False, False)
        End Try

        Return LBoo_Ergebnis
    End Function

    Public Function X_anzeigen(LBoo_Wert As Boolean) As String
        Dim LStr_Ergebnis As String = ""

        ' Returns "X" for True and an empty string for False.
        If LBoo_Wert Then
            LStr_Ergebnis = "X"
        End If

        Return LStr_Ergebnis
    End Function

    Public Sub Kostenarten_auflisten(CbKostenart As ComboBox, CbAusgabeArt As ComboBox, CbObjekt As ComboBox)
        Try
            ' Item order is a rule: Kostenarten_Objekt_auflisten maps index 1 to the Immobilien
            ' list and index 2 to the Fuhrpark list. Inserting or reordering entries here changes
            ' which objects appear.
            CbKostenart.Items.Clear()
            CbKostenart.Items.Add("---keine Kostenzuweisung --")
            CbKostenart.Items.Add("Anlagenverwaltung")
            CbKostenart.Items.Add("Fuhrpark")
            ' Index 0 means no cost assignment, so the object list below starts with only its own
            ' "no assignment" entry.
            CbKostenart.SelectedIndex = 0

            CbAusgabeArt.Items.Clear()
            CbAusgabeArt.Items.Add("-- keine Zuweisung ---")
            CbAusgabeArt.Items.Add("Anschaffungskosten")
            CbAusgabeArt.Items.Add("Ausgaben")
            CbAusgabeArt.Items.Add("Einnahmen")
            CbAusgabeArt.SelectedIndex = 0

            Kostenarten_Objekt_auflisten(CbKostenart, CbAusgabeArt, CbObjekt)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:Kostenarten_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Kostenarten_Objekt_auflisten(CbKostenart As ComboBox, CbAusgabeArt As ComboBox, CbObjekt As ComboBox)
        Dim LStr_Filter As String
        Dim LListe_Immobilien As List(Of FIMANImmobilien)
        Dim LImmobilie As FIMANImmobilien
        Dim LListe_Fuhrpark As List(Of FIMANFuhrpark)

        Try
            CbObjekt.Items.Clear()
            CbObjekt.Text = ""
            ' Value 0 marks "no assignment". This entry is always added, so SelectedIndex = 0
            ' below is always valid, even when no objects are found.
            CbObjekt.Items.Add(New ObteNix.ListBoxItem("-- keine Zuweisung --", 0))

            LStr_Filter = ""

            ' Any index other than 1 or 2 leaves only the "no assignment" entry.
            Select Case CbKostenart.SelectedIndex
                Case 1
                    LListe_Immobilien = FIMANImmobilien.ReadListe(LStr_Filter, GSQLServer, GMandant)
                    If LListe_Immobilien.Count > 0 Then
                        For Each LImmobilie In LListe_Immobilien
                            CbObjekt.Items.Add(New ObteNix.ListBoxItem(LImmobilie.NAME, LImmobilie.Nr))
                        Next
                    End If
                Case 2
                    LListe_Fuhrpark = FIMANFuhrpark.ReadListe(LStr_Filter, GSQLServer, GMandant)
                    If LListe_Fuhrpark.Count > 0 Then
                        For Each LFuhrpark As FIMANFuhrpark In LListe_Fuhrpark
                            CbObjekt.Items.Add(New ObteNix.ListBoxItem(LFuhrpark.NAME, LFuhrpark.NR))
                        Next
                    End If
            End Select

            CbObjekt.SelectedIndex = 0
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "CreateDataTable_IMMOBILIEN", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Konto_aufrufen(LStr_Konto As String)
        If LStr_Konto <> "" Then
            If Not Kontopruefen(GStr_BuchungsJahr, LStr_Konto) Then
                MsgBox("Dieses Konto gibt es nicht !", MsgBoxStyle.Critical, "Fehler !")
            Else
                GEnu_KontoArt = KontoArt.Kontoauszug
                Kontoauszug_Auflisten.MdiParent = Hauptmenue_MDIForm
                Kontoauszug_Auflisten.WindowState = FormWindowState.Maximized
                Kontoauszug_Auflisten.KontenZeile = GInt_Konto_Suche_Zeile
                Kontoauszug_Auflisten.KontenKlasse = GInt_Konto_Suche_Klasse
                Kontoauszug_Auflisten.Show()
                Kontoauszug_Auflisten.Auflisten()
                Kontoauszug_Auflisten.TopMost = True
            End If
        End If
    End Sub

    Public Sub SchnellUpdate_aufrufen(LvProtokoll As ListView, LvImportListe As ListView, WbBrowser As WebBrowser, BtnAbbrechen As Button)
        Try
            ' The third and fourth arguments are passed on as given to INIFile.Auslesen. Their
            ' meaning lies in that helper.
            Dim LBoo_M2UEB As Boolean = INIFile.Auslesen("Aktien", "M2UEB", False, 2)

            Dim LVerlaufsanzeige As Help.Verlaufsanzeige
            ' The progress panel is started hidden. The protocol below carries it into the update.
            LVerlaufsanzeige.PanelName = Hauptmenue_MDIForm.panVerlaufsanzeige
            LVerlaufsanzeige.sichtbar = False

            Dim LProtokoll As New FIMANProtokoll
            LProtokoll.LvProtokoll = LvProtokoll
            LProtokoll.Protokoll_Art = FIMANProtokoll.Art.Hauptprotokoll
            LProtokoll.LBoo_Fenster_nach_vorne_bringen = True
            LProtokoll.PanVerlaufsanzeige = LVerlaufsanzeige

            Hauptprotokoll_anzeigen("DEBUG", LProtokoll, "DEBUG:Hauptmenue_MDIForm/SchnellUpdate_aufrufen.", AgentenSpeakIcons.Information)

            ' The update runs without its own window. Output goes to LvProtokoll and
            ' LvImportListe, and BtnAbbrechen is passed on so the update can be cancelled.
            InternetUpdate_aufrufen(FIMAN_Professional.AufrufArt.NoFenster, WbBrowser, LProtokoll, LvImportListe, LBoo_M2UEB, False, BtnAbbrechen)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "SchnellUpdate_aufrufen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Skontoberechnung_aufrufen()
        BWL_SkontoBerechnung.Show()
        Vordergrund(BWL_SkontoBerechnung, VordergrundArt.BringToFront)
    End Sub

    Public Function MonatesabschlussSumme_ermitteln(LStr_Jahr As String) As List(Of FIMANMonatsabschlussGesamtSummen)
        Dim LDbl_QuartalSoll As Double = 0
        Dim LDbl_QuartalHaben As Double = 0
        Dim LDbl_GesamtSoll As Double = 0
        Dim LDbl_GesamtHaben As Double = 0
        Dim LStr_Waehrung As String = ""
        Dim LListe As New List(Of FIMANMonatsabschlussGesamtSummen)

        Try
            ' If ReadListe throws, the error is shown and the empty list created above is
            ' returned.
            LListe = FIMANMonatsabschlussGesamtSummen.ReadListe(LStr_Jahr, GSQLServer, GMandant)

            If LListe.Count > 0 Then
                For Each LSumme As FIMANMonatsabschlussGesamtSummen In LListe
                    LDbl_GesamtSoll += LSumme.SummeSoll
                    LDbl_GesamtHaben += LSumme.SummeHaben
                    LDbl_QuartalSoll += LSumme.SummeSoll
                    LDbl_QuartalHaben += LSumme.SummeHaben

                    ' Once set to "ERR", the currency is no longer overwritten. "ERR" is set when
                    ' a month has both Soll and Haben above 0 but no currency.
                    If LStr_Waehrung <> "ERR" Then
                        LStr_Waehrung = LSumme.Waehrung
                        If LSumme.SummeSoll > 0 And LSumme.SummeHaben > 0 Then
                            If LSumme.Waehrung = "" Then
                                LStr_Waehrung = "ERR"
                            End If
                        End If
                    End If

                    ' Quarter totals are cleared after months 3, 6, 9 and 12. For example, months
                    ' 1 to 3 add up, and month 4 starts again from 0.
                    If LSumme.Monat = 3 Or LSumme.Monat = 6 Or LSumme.Monat = 9 Or LSumme.Monat = 12 Then
                        Dim LInt_Quartal As Integer = 0
                        Select Case LSumme.Monat
                            Case 1, 2, 3
                                LInt_Quartal = 1
                            Case 4, 5, 6
                                LInt_Quartal = 2
                            Case 7, 8, 9
                                LInt_Quartal = 3
                            Case 10, 11, 12
                                LInt_Quartal = 4
                        End Select

                        LDbl_QuartalSoll = 0
                        LDbl_QuartalHaben = 0
                    End If
                Next
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Monate_auflisten", ex, ex.Message, True, True, False)
        End Try

        Return LListe
    End Function

    Public Structure TYPE_DEF_BILANZ_GLIEDERUNG
        Public Nummer As String
        Public KURZZ As String
        Public soll As Double
        Public haben As Double
        Public TEXT As String
        Public summe As Double
        Public Index As Integer
        Public BERECH As Boolean
    End Structure

    Public Structure TYPE_DEF_BUCHEN
        Public ART As String
        Public BELEG As String
        Public DATUM As String
        Public SOLL As String
        Public HABEN As String
        Public BETRAG As Double
        Public TEXT1 As String
        Public TEXT2 As String
        Public TEXT3 As String
        Public SPLITTING As Integer
        Public KONTROLLE As Integer
        Public INDEX1 As Integer
        Public INDEX2 As Integer
    End Structure

    Public Structure TYPE_DEF_BUCH_ART
        Public TEXT As String
        Public CODE As String
    End Structure

    Public Structure TYPE_DEF_BUDGET
        Public Konto As String
        Public KURZZEICHEN As String
        Public BETRAG_SOLL As Double
        Public BETRAG_IST As Double
        Public Text1 As String
        Public Text2 As String
        Public Text3 As String
        Public ART As Integer
        Public Zeile As Integer
        Public Waehrung As String
    End Structure

    Public Structure TYPE_DEF_EBK
        Public NAME As String
        Public BETRAG As Double
        Public ART As Integer
    End Structure

    Public Structure TYPE_DEF_Grafik
        Public soll As Double
        Public haben As Double
        Public datum As Double
    End Structure

    Public Structure TYPE_DEF_JA_GUV
        Public Konto As String
        Public KURZZEICHEN As String
        Public soll As Double
        Public haben As Double
    End Structure

    Public Structure TYPE_DEF_JA_SBK
        Public Konto As String
        Public KURZZEICHEN As String
        Public soll As Double
        Public haben As Double
    End Structure

    ''' <summary>
    ''' VBFixedString only takes effect in Visual Basic file I/O such as FilePut/FileGet, where it
    ''' fixes each string's width in the record. Changing a width, or the order or type of any
    ''' field, shifts every later field in records stored with this layout.
    ''' </summary>
    Public Structure TYPE_DEF_JOURNALZEILEKONTO
        Public SOLLNR As Double
        Public HABENNR As Double
        ''' <summary>
        ''' Widths as declared: Beleg 9, Datum 5, Soll/Haben 15, texts 40 characters each.
        ''' </summary>
        <VBFixedString(9)> Public Beleg As String
        <VBFixedString(5)> Public Datum As String
        <VBFixedString(15)> Public Soll As String
        <VBFixedString(15)> Public Haben As String
        Public BETRAG As Double
        <VBFixedString(40)> Public Text1 As String
        <VBFixedString(40)> Public Text2 As String
        <VBFixedString(40)> Public Text3 As String
        <VBFixedString(40)> Public Text4 As String
        <VBFixedString(40)> Public Text5 As String
        <VBFixedString(40)> Public Text6 As String
        Public SPLITTING As Boolean
        Public KONTROLLE As Boolean
        Public Index1 As Short
        Public Index2 As Short
        Public Index3 As Double
        Public Index4 As Double
        Public BUCHART As Short
        <VBFixedString(15)> Public SOLL1 As String
        <VBFixedString(15)> Public SOLL2 As String
        <VBFixedString(15)> Public SOLL3 As String
        <VBFixedString(15)> Public SOLL4 As String
        <VBFixedString(15)> Public SOLL5 As String
        <VBFixedString(15)> Public SOLL6 As String
        <VBFixedString(15)> Public SOLL7 As String
        <VBFixedString(15)> Public SOLL8 As String
        <VBFixedString(15)> Public Haben1 As String
        <VBFixedString(15)> Public Haben2 As String
        <VBFixedString(15)> Public Haben3 As String
        <VBFixedString(15)> Public Haben4 As String
        <VBFixedString(15)> Public Haben5 As String
        <VBFixedString(15)> Public Haben6 As String
        <VBFixedString(15)> Public Haben7 As String
        <VBFixedString(15)> Public Haben8 As String
        Public Betrag_soll1 As Double
        Public Betrag_soll2 As Double
        Public Betrag_soll3 As Double
        Public Betrag_soll4 As Double
        Public Betrag_soll5 As Double
        Public Betrag_soll6 As Double
        Public Betrag_soll7 As Double
        Public Betrag_soll8 As Double
        Public Betrag_haben1 As Double
        Public Betrag_haben2 As Double
        Public Betrag_haben3 As Double
        Public Betrag_haben4 As Double
        Public Betrag_haben5 As Double
        Public Betrag_haben6 As Double
        Public Betrag_haben7 As Double
        Public Betrag_haben8 As Double
        Public Steuerrelevanz As Boolean
        <VBFixedString(15)> Public SteuerrelevanzKategorie As String
    End Structure

End Module
