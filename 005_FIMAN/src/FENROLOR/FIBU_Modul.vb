Imports FIMAN
Imports FENROLOR.FENROLORNachbearbeitung
Imports FENROLOR.FENROLORBuchhalter

Namespace Global.FIMAN
Partial Module FIBU_Modul
#Region "BUCHUNGSJAHR"

    ''' <summary>
    ''' Loads the year record and its settings. It checks access, loads or converts the chart of
    ''' accounts and journal, and checks the database. Then it shows the opening balance or creates
    ''' the new year from the closing balance. Nothing is loaded when GBoo_Exist is already True.
    ''' </summary>
    Public Sub BuchungsJahr_LadenDB(ByVal LInt_EBK_aus_SBK As Integer, ByVal LStr_Buchungsjahr As String, ByVal LStr_Mandanten_Pfad As String, ByVal LSQLServer As SQLDatenbank, ByVal LvFehler As ListView, ByVal LBoo_Neuanlage As Boolean)
        Dim LBoo_Programmfehler As Boolean = False
        Dim LStr_Version As String
        Dim Lint_buch_jahr As Integer ' Eingabevariable
        Dim LBoo_Code As Boolean
        Dim Lint_Spalte, Lint_Zeile As Integer
        Dim LStr_Laufwerk As String
        Dim LBoo_Erweiterung_Versucht As Boolean = False
        Dim LStr_KennwortAbfrage As String
        Dim LStr_verschlüsselt As String
        Dim Lint_ZugriffsBerechtigung_Code As Integer
        Dim LBoo_Datenbanken_OK As Boolean = False
        HelperModul.Info_Zeile("INFO", "Buchungsjahr wird geladen", "", False)
        HelperModul.Info_Zeile("INFO", "Buchungsjahr aus Datenbank laden", "", False)
        ' When the year is already loaded, only the closing block runs. LBoo_Datenbanken_OK is
        ' still False there.
        If GBoo_Exist = False Then
            Try
                HelperModul.OKON()
                Call FIMANParameter.Parameter_Laden(True, LStr_Mandanten_Pfad, Hauptmenue_MDIForm.NotifyIcon1)
                Try
                    HelperModul.OKON()
                    Dim LListe_Buchungsjahr As Dictionary(Of String, String) = FIMANBuchungsjahr.ReadListe(LStr_Buchungsjahr, LSQLServer, FIMANMandant.GMandant)
                    ' An empty list means the year has no record in the database.
                    If LListe_Buchungsjahr.Count > 0 Then
                        ' Dictionary.Item throws for a missing key. The inner handler catches this
                        ' and resets the year state.
                        LStr_Version = LListe_Buchungsjahr.Item("Versionsnummer")
                        If LStr_Version <> "" Then
                            HelperModul.Info_Zeile("INFO", "Buchungsjahr kann Datenbank geladen werden", "", False)
                            GStr_BuchungsJahr = LListe_Buchungsjahr.Item("Buchungsjahr")
                            ' Only versions starting with "FIBU" go through login and settings.
                            If Left(LStr_Version, 4) = "FIBU" Then
                                GStr_BuchungsJahr = LListe_Buchungsjahr.Item("Buchungsjahr")
                                ' Comparing a String with Nothing via <> treats Nothing as "". An
                                ' empty year therefore also takes the Else branch.
                                If GStr_BuchungsJahr <> Nothing Then
                                    T_Code(1).BENUTZERNAME = Trim(LListe_Buchungsjahr.Item("BENUTZERNAME"))
                                    T_Code(1).KENNWORT = Trim(LListe_Buchungsjahr.Item("KENNWORT"))
                                    LStr_KennwortAbfrage = LListe_Buchungsjahr.Item("Kennwortabfrage")
                                    HelperModul.Info_Zeile("INFO", "Buchungsjahr laden: Kennung prüfen", "", False)
                                    If LStr_KennwortAbfrage <> Nothing Then
                                        ' Values above 32000 go through CodeWandeln, and the
                                        ' result is kept only in LStr_verschlüsselt. In that case
                                        ' GBoo_KennwortAbfrage keeps whatever value it held before
                                        ' this call.
                                        If Val(LStr_KennwortAbfrage) > 32000 Then
                                            LStr_verschlüsselt = CodeWandeln(LStr_KennwortAbfrage, False)
                                        Else
                                            ' The text is converted to Boolean. "True", "False"
                                            ' and numeric text convert, with 0 as False. Any other
                                            ' text throws, and the handler at the end of this Try
                                            ' catches it.
                                            GBoo_KennwortAbfrage = LListe_Buchungsjahr.Item("Kennwortabfrage")
                                        End If
                                    Else
                                        GBoo_KennwortAbfrage = False
                                    End If
                                    If GBoo_KennwortAbfrage = True Then
                                        Call Code_Laden()
                                        LBoo_Code = False
                                        GBoo_Modale_Ansicht = True
                                        HelperModul.Info_Zeile("INFO", "Buchungsjahr laden: Kennwort abfragen", "", False)
                                        HelperModul.OKOFF()
                                        Zugangs_Berechtigung_abfragen.ÜbergabeTitel = "Willkommen"
                                        Zugangs_Berechtigung_abfragen.ÜbergabeText = "Geben Sie einen Benutzernamen und ein Kennwort ein, die für dieses System gültig sind."
                                        ' The fields are cleared so the dialog never starts with
                                        ' the previous entries.
                                        Zugangs_Berechtigung_abfragen.UserName = ""
                                        Zugangs_Berechtigung_abfragen.UserKennwort = ""
                                        Zugangs_Berechtigung_abfragen.Pool = ""
                                        Zugangs_Berechtigung_abfragen.ShowDialog()
                                        HelperModul.OKON()
                                        GBoo_Modale_Ansicht = False
                                        GInt_ZugangsBerechtigungs_Code_Nr = 10
                                        LBoo_Code = KennwortCheck(Zugangs_Berechtigung_abfragen.UserName, Zugangs_Berechtigung_abfragen.UserKennwort)
                                    Else ' wenn keine Abfrage ist, dann muss man als Administrator...
                                        ' Without a password prompt, slot 1 is marked as a valid
                                        ' code word and the login passes.
                                        GInt_ZugangsBerechtigungs_Code_Nr = 1
                                        T_Code(GInt_ZugangsBerechtigungs_Code_Nr).CODEWORT = True
                                        LBoo_Code = True
                                    End If
                                    ' Administrator access overrides the outcome of the password
                                    ' check. The login counts as passed and the code number
                                    ' becomes 0.
                                    If GBoo_Administrator_Zugriff = True Then
                                        Lint_ZugriffsBerechtigung_Code = 1
                                        GInt_ZugangsBerechtigungs_Code_Nr = 0
                                        LBoo_Code = True
                                    End If

                                    ' When the login fails, nothing below is loaded and only an
                                    ' error is shown. The database check further down still runs.
                                    If LBoo_Code = True Then ' nur wenn OK
                                        GInt_Menues_anzeigen_FIBU_Nutzung = ConvertToInteger(LListe_Buchungsjahr.Item("Menues_anzeigen_FIBU_Nutzung"))
                                        ' When a new year is built from the closing balance, the
                                        ' basic defaults are not reset. The values already in
                                        ' memory are kept.
                                        If GBoo_Sbk_aus_Ebk_bilden = False Then
                                            ' Hier die Grundeinstellungen.....
                                            Main_Grundwerte_Festlegung_FIBU()
                                        End If
                                        ' Parameter laden
                                        HelperModul.Info_Zeile("INFO", "Buchungsjahr-Grunddaten aus Datenbank werden geladen", "", False)
                                        ' All settings share one Try, so a missing key or a bad
                                        ' conversion stops the reads at that key. Values read
                                        ' before it stay set, the error is shown, and loading
                                        ' carries on with the rest. Val reads only a leading
                                        ' number with "." as the decimal sign in any culture. For
                                        ' example, Val("1234.50") is 1234.5 and Val("1234,50") is
                                        ' 1234. Text without a leading number gives 0.
                                        Try
                                            GDou_Buchungsjahr_Datum_Beginn = Val(LListe_Buchungsjahr.Item("Buchungsjahr_Datum_Beginn"))
                                            GDou_Buchungsjahr_Datum_Ende = Val(LListe_Buchungsjahr.Item("Buchungsjahr_Datum_Ende"))
                                            GInt_FIMAN_Anzahl_Konten = ConvertToInteger(LListe_Buchungsjahr.Item("Plan_Max_Zeilen"))
                                            GInt_FIMAN_Anzahl_Klasse = ConvertToInteger(LListe_Buchungsjahr.Item("Plan_Max_Klassen"))
                                            GInt_AbSchluss = ConvertToInteger(LListe_Buchungsjahr.Item("AbSchluss"))
                                            GDou_BILANZKENNZAHL_neuer_Gewinn = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_neuer_Gewinn"))
                                            GDou_BILANZKENNZAHL_neues_Kapital = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_neues_Kapital"))
                                            GDou_BILANZKENNZAHL_altes_Kapital = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_altes_Kapital"))
                                            GInt_Journal_Änderungen_gegenüber_HGB = ConvertToInteger(LListe_Buchungsjahr.Item("Journal_Änderungen_gegenüber_HGB"))
                                            GStr_Datum_HGB_Verstoss = LListe_Buchungsjahr.Item("Datum_HGB_Verstoss")
                                            GDou_BILANZKENNZAHL_Summe_Aktiv_Konten = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Summe_Aktiv_Konten"))
                                            GDou_BILANZKENNZAHL_Summe_Passiv_Konten = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Summe_Passiv_Konten"))
                                            GDou_BILANZKENNZAHL_Ertrag = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Ertrag"))
                                            GDou_BILANZKENNZAHL_Aufwand = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Aufwand"))
                                            GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Summe_kurzfr_Fremdkapital"))
                                            GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Summe_langfr_Fremdkapital"))
                                            GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Summe_kurzfr_Forderungen"))
                                            GDou_BILANZKENNZAHL_Summe_langfr_Forderungen = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Summe_langfr_Forderungen"))
                                            GDou_BILANZKENNZAHL_Summe_Bankkonten = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Summe_Bankkonten"))
                                            GDou_BILANZKENNZAHL_Summe_Kassenkonten = Val(LListe_Buchungsjahr.Item("BILANZKENNZAHL_Summe_Kassenkonten"))

                                            GStr_SystemKonto_EBK = Trim(LListe_Buchungsjahr.Item("SystemKonto_EBK"))
                                            GStr_SystemKonto_GUV = Trim(LListe_Buchungsjahr.Item("SystemKonto_GuV"))
                                            GStr_SystemKonto_EigenKapital = Trim(LListe_Buchungsjahr.Item("SystemKonto_EigenKapital"))
                                            GStr_SystemKonto_SBK = Trim(LListe_Buchungsjahr.Item("SystemKonto_SBK"))
                                            GInt_JournalVersion = Val(Trim(LListe_Buchungsjahr.Item("JournalVersion")))
                                            GInt_KontoauszugVersion = Val(Trim(LListe_Buchungsjahr.Item("KontoauszugVersion")))

                                            FIMANProgramm.Mindestversion = Trim(LListe_Buchungsjahr.Item("MindestVersion"))
                                        Catch ex As Exception
                                            Fehler.Anzeige("ERROR", "BuchungsJahr_LadenDB_Grunddaten", ex, ex.Message, True, True, False)
                                        End Try
                                        Dim LBoo_KontenplanErstellung_ok As Boolean = False
                                        ' Only format 2 skips the dialog. Any other stored value
                                        ' asks the user again and saves the new choice.
                                        Call FIMANParameter.Parameter_Laden_Kontenplan_Format(GStr_BuchungsJahr, LSQLServer)
                                        If GInt_Kontenplan_Format <> 2 Then ' Keine Neuanlage
                                            Fibu_Format_Wahl.ShowDialog()
                                            GInt_Kontenplan_Format = Fibu_Format_Wahl.Kontenplan_Format
                                            HelperModul.OKON()
                                            Call FIMANParameter.Parameter_speichern_Kontenplan_Format(GStr_BuchungsJahr, LSQLServer)
                                        End If
                                        Select Case GInt_Kontenplan_Format
                                            Case 0  ' Keine Bearbeitung der Kontodateien notwendig
                                            Case 1 ' Kontenplan aus dem alten Format - 706 - laden und erweitern. (Variable X2_Kontenplan und X2_Kontoblatt wird berücksichtigt.
                                                ' wenn Kontenplan Aus alten Format laden alles ok
                                                If Kontenplan_laden_Format706() = True Then LBoo_KontenplanErstellung_ok = True
                                                ' wandeln der variablen KontoDB in das neue Format
                                                If LBoo_KontenplanErstellung_ok = True Then
                                                    KontenplanDatenbank_konvertieren_aus_Format706()
                                                    If KontenplanDatenbank_speichern_komplett_neu(GStr_BuchungsJahr, LSQLServer) = False Then
                                                        LBoo_KontenplanErstellung_ok = False
                                                    End If
                                                End If
                                            Case 2 ' Daten sind schon im Datenbankformat
                                                ' A Nothing result means the chart of accounts could
                                                ' not be loaded.
                                                KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", LSQLServer)
                                                If Not IsNothing(KontoDB) Then LBoo_KontenplanErstellung_ok = True Else
                                        End Select

                                        If LBoo_KontenplanErstellung_ok = True Then
                                            HelperModul.OKON()
                                            Call System_Konten_suchen()
                                            ' False means the file is in use. The year is then no
                                            ' longer treated as existing and its closing state
                                            ' drops back to 0.
                                            If RelOeffnen() = False Then
                                                MsgBox("Datei wird bereits benutzt ! Bitte beenden !", MsgBoxStyle.Critical, "Fehler !")
                                                GBoo_Exist = False
                                                GInt_AbSchluss = 0
                                            End If
                                        Else
                                            Fehler.Anzeige("ERROR", "BuchungsJahr_laden", "Der Kontenplan konnte nicht geladen werden.", True, True, False)
                                        End If
                                        ' A missing or non-numeric JournalVersion also gives 0
                                        ' through Val, which starts the journal conversion.
                                        If GInt_JournalVersion = 0 Then
                                            ' nach Datanbank konvertieren!!!!
                                            HelperModul.OKON()
                                            Call Journal_nach_Datenbank_konvertieren(GStr_BuchungsJahr, LvFehler)
                                            LBoo_Erweiterung_Versucht = True
                                        End If
                                        ' While the new year is being built from the closing
                                        ' balance, the files are not updated.
                                        If GBoo_Sbk_aus_Ebk_bilden = False Then
                                            Update_Dateien()
                                        End If
                                        ' After a journal conversion the year record is saved and
                                        ' the balance list recalculated. This keeps the stored
                                        ' state in line with the converted journal. The year
                                        ' exists, so its rows are changed, not added again.
                                        If LBoo_Erweiterung_Versucht = True Then
                                            BuchungsJahr_speichernDB(GStr_BuchungsJahr, True, LSQLServer)
                                            SaldenListe_berechnen(GStr_BuchungsJahr, LSQLServer)
                                        End If
                                    Else
                                        Fehler.Anzeige("ERROR", "BuchungsJahr_laden", "In der fkonten.dat konnte das Buchungsjahr nicht ermittelt werden.", True, True, False)
                                        LBoo_Programmfehler = True
                                    End If ' OK 
                                Else
                                    Lint_buch_jahr = 0
                                End If
                            End If

                            ' This check runs on every path that has a version, including a failed
                            ' login and versions not starting with "FIBU". Those paths skip the
                            ' settings and chart-of-accounts steps.
                            LBoo_Datenbanken_OK = Datenbank_Check(LSQLServer, LBoo_Neuanlage)
                            If LBoo_Programmfehler = True Then
                                ' After a failed login the year is neither marked loaded nor created.
                            ElseIf LBoo_Datenbanken_OK = True Then
                                If GBoo_Sbk_aus_Ebk_bilden = False Then
                                    ' wenn keine neuanlage vorgenommen, dann ja
                                    If GInt_AbSchluss = 2 Then ' EBK ist schon gebucht!!
                                        GBoo_Exist = True
                                        GBoo_Mandanten_geladen = True
                                        HelperModul.OKON()
                                        Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten()
                                        HelperModul.Info_Zeile("INFO", "Eröffnungsbilanz aufrufen", "", False)
                                        EBK_Buchen_zeigen() ' muss hier stehen
                                    ElseIf GInt_AbSchluss = 0 Or GInt_AbSchluss = 1 Then
                                        If GBoo_Exist = True Then
                                            GBoo_Mandanten_geladen = True
                                        End If
                                    End If
                                Else
                                    HelperModul.OKON()
                                    MStr_Pfad = GStr_SBK_EBK_pfad
                                    ' The first two characters are taken as the drive. For
                                    ' example, "C:\Mandant\" gives "C:".
                                    LStr_Laufwerk = Left(GStr_SBK_EBK_pfad, 2)
                                    MBoo_Anlegen = Jahr_Anlegen(LStr_Laufwerk, MStr_Pfad, GStr_SBK_EBK_jahr)
                                    If MBoo_Anlegen = True Then
                                        HelperModul.Info_Zeile("INFO", "Grundbuchungen durchführen", "", False)
                                        ' The year is appended directly to the path, so
                                        ' GStr_SBK_EBK_pfad is expected to end with its separator.
                                        GStr_Neu_Datenpfad = QualifyPath(GStr_SBK_EBK_pfad & GStr_SBK_EBK_jahr)
                                        GStr_Datenpfad_Buchungsjahr = GStr_Neu_Datenpfad
                                        ' Both bounds are inclusive, so rows 0 to Anzahl_Konten
                                        ' and columns 0 to Anzahl_Klasse are visited. For example,
                                        ' 100 and 9 give 101 by 10 cells, and KontoDB must cover
                                        ' them all. Each occupied account gets an entry dated
                                        ' today as dd.MM.yyyy, and then the journal gets one.
                                        For Lint_Zeile = 0 To GInt_FIMAN_Anzahl_Konten
                                            For Lint_Spalte = 0 To GInt_FIMAN_Anzahl_Klasse
                                                If KontoDB(Lint_Zeile, Lint_Spalte).Konto_belegt = CSho_KONTOBELEGT Then Buchenanlegen(GStr_BuchungsJahr, KontoDB(Lint_Zeile, Lint_Spalte).Nummer, Format(DateAndTime.Now, "dd.MM.yyyy"))
                                            Next
                                        Next
                                        Buchenanlegen(GStr_BuchungsJahr, "JOURNAL", Format(DateAndTime.Now, "dd.MM.yyyy") & ":angelegt")
                                        HelperModul.OKON()
                                        Call Kontenarten_speichern(GStr_BuchungsJahr)
                                        KontenplanDatenbank_speichern_komplett_neu(GStr_BuchungsJahr, LSQLServer)
                                        Steuern_save()
                                        ' AbSchluss is set to 2 before saving. The saved year is
                                        ' then marked as having its opening entries before
                                        ' SBK_EBK_buchen books them.
                                        GInt_AbSchluss = 2
                                        BuchungsJahr_speichernDB(GStr_BuchungsJahr, True, LSQLServer)
                                        EBK_aus_SBK_Übernahme.SBK_EBK_buchen()
                                        GBoo_Mandanten_geladen = True
                                    Else
                                        ' When the year cannot be created, all load state is
                                        ' reset.
                                        GBoo_Exist = False
                                        GInt_AbSchluss = 0
                                        GBoo_Mandanten_geladen = False
                                    End If
                                End If
                            Else
                                HelperModul.Agenten_Speak("Fehler bei Datenbankprüfung", "Die Datenbank konnte nicht korrekt erweitert werden", True, True, AgentenSpeakIcons.Err)
                            End If
                        Else
                            HelperModul.Agenten_Speak("Fehler bei Datenbankprüfung", "Die Versionsangabe für die Datenbank konnte nicht korrekt geladen werden, vielleicht gibt es dieses Jahr noch nicht in der Datenbank.", True, True, AgentenSpeakIcons.Err)
                            ' When the version is empty, the load falls back to BuchungsJahr_Laden
                            ' with the same client path. That is the only place where
                            ' LInt_EBK_aus_SBK is used.
                            BuchungsJahr_Laden(LInt_EBK_aus_SBK, LStr_Mandanten_Pfad, LSQLServer, LvFehler)
                        End If

                    Else
                        HelperModul.Agenten_Speak("Fehler beim Laden der Buchungsjahre.", "Die Datenbank konnte nicht korrekt geladen werden, es gibt keine Buchungsjahrangaben.", True, True, AgentenSpeakIcons.Err)
                    End If

                Catch ex2 As Exception
                    LBoo_Programmfehler = True
                    Fehler.Anzeige("ERROR", "FIBU_Modul:BuchungsJahr_LadenDB2", ex2, ex2.Message, True, True, False)
                    GBoo_Exist = False
                    GInt_AbSchluss = 0
                    GBoo_Mandanten_geladen = False
                End Try
            Catch exGl As Exception
                Fehler.Anzeige("ERROR", "FIBU_Modul:BuchungsJahr_LadenDB3", exGl, exGl.Message, True, True, False)
            End Try
        End If  'GBoo_Exist = False 

        ' Recurring bookings are checked only after a run without an inner error. Their own
        ' exceptions are ignored.
        If LBoo_Programmfehler = False Then 'ok
            If LBoo_Datenbanken_OK = True Then
                ' wenn keine neuanlage vorgenommen
                HelperModul.OKON()
                Try
                    Dauerbuchungen_pruefen()
                Catch ex As Exception

                End Try

                HelperModul.Info_Zeile("", "", "", False)
            Else
                HelperModul.Agenten_Speak("Fehler bei Datenbankprüfung", "Die Datenbank konnte nicht korrekt erweitert werden", True, True, AgentenSpeakIcons.Err)
            End If
        End If
        ' This runs on every path, after the OKON calls above.
        HelperModul.OKOFF()
    End Sub

    ''' <summary>
    ''' Loads a year that the database holds no version for from the record file fkonten.dat of the
    ''' older versions: the records that BuchungsJahr_speichern writes, then the accounts through
    ''' LadenKonten408. Only a file whose first record starts with "FIBU" counts as a year.
    ''' </summary>
    Public Sub BuchungsJahr_Laden(ByVal LInt_EBK_aus_SBK As Integer, ByVal LStr_Mandanten_Pfad As String, ByVal LSQLServer As SQLDatenbank, ByVal LvFehler As ListView)
        If Not DB_allg_Modul.FileExist(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "fkonten.dat") Then Exit Sub
        HelperModul.Info_Zeile("INFO", "Buchungsjahr aus Datei laden", "", False)
        Try
            SpeicherOpen()
            Dim LInt_Datei As Integer = GInt_Dateinummer_SpeicherOpen
            If Strings.Left(Lesen_Datensatz_Grunddaten(1, LInt_Datei), 4) = "FIBU" Then
                GStr_BuchungsJahr = Lesen_Datensatz_Grunddaten(2, LInt_Datei)
                GBoo_KennwortAbfrage = Lesen_Datensatz_Grunddaten(3, LInt_Datei)
                GDou_Buchungsjahr_Datum_Beginn = Lesen_Datensatz_Grunddaten(8, LInt_Datei)
                GDou_Buchungsjahr_Datum_Ende = Lesen_Datensatz_Grunddaten(9, LInt_Datei)
                GInt_AbSchluss = Lesen_Datensatz_Grunddaten(13, LInt_Datei)
                GDou_BILANZKENNZAHL_neuer_Gewinn = Lesen_Datensatz_Grunddaten(16, LInt_Datei)
                GInt_Menues_anzeigen_FIBU_Nutzung = Lesen_Datensatz_Grunddaten(17, LInt_Datei)
                GDou_BILANZKENNZAHL_neues_Kapital = Lesen_Datensatz_Grunddaten(18, LInt_Datei)
                GDou_BILANZKENNZAHL_altes_Kapital = Lesen_Datensatz_Grunddaten(19, LInt_Datei)
                GInt_Journal_Änderungen_gegenüber_HGB = Lesen_Datensatz_Grunddaten(23, LInt_Datei)
                GStr_Datum_HGB_Verstoss = Lesen_Datensatz_Grunddaten(24, LInt_Datei)
                GDou_BILANZKENNZAHL_Summe_Aktiv_Konten = Lesen_Datensatz_Grunddaten(25, LInt_Datei)
                GDou_BILANZKENNZAHL_Summe_Passiv_Konten = Lesen_Datensatz_Grunddaten(26, LInt_Datei)
                GDou_BILANZKENNZAHL_Ertrag = Lesen_Datensatz_Grunddaten(27, LInt_Datei)
                GDou_BILANZKENNZAHL_Aufwand = Lesen_Datensatz_Grunddaten(28, LInt_Datei)
                GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital = Lesen_Datensatz_Grunddaten(29, LInt_Datei)
                GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital = Lesen_Datensatz_Grunddaten(30, LInt_Datei)
                GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen = Lesen_Datensatz_Grunddaten(31, LInt_Datei)
                GDou_BILANZKENNZAHL_Summe_langfr_Forderungen = Lesen_Datensatz_Grunddaten(32, LInt_Datei)
                GDou_BILANZKENNZAHL_Summe_Bankkonten = Lesen_Datensatz_Grunddaten(33, LInt_Datei)
                GDou_BILANZKENNZAHL_Summe_Kassenkonten = Lesen_Datensatz_Grunddaten(34, LInt_Datei)
                T_Code(1).BENUTZERNAME = Lesen_Datensatz_Grunddaten(39, LInt_Datei)
                T_Code(1).KENNWORT = Lesen_Datensatz_Grunddaten(40, LInt_Datei)
                GInt_JournalVersion = Val(Lesen_Datensatz_Grunddaten(41, LInt_Datei))
                GInt_KontoauszugVersion = Val(Lesen_Datensatz_Grunddaten(42, LInt_Datei))
                FileClose(LInt_Datei)
                LadenKonten408()
                GBoo_Exist = True
            Else
                FileClose(LInt_Datei)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FIBU_Modul:BuchungsJahr_Laden", ex, ex.Message, True, True, False)
        End Try
        HelperModul.Info_Zeile("", "", "", False)
    End Sub

    ''' <summary>One record of the year file, as Speichern_Datensatz_Grunddaten wrote it.</summary>
    Private Function Lesen_Datensatz_Grunddaten(ByVal LLon_DatenSatz As Long, ByVal LInt_FileNummer As Integer) As String
        Dim LStr_Text As String = ""
        FileGet(LInt_FileNummer, LStr_Text, LLon_DatenSatz, False)
        Return Trim(LStr_Text)
    End Function

#End Region

End Module
End Namespace
