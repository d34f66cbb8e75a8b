Option Strict Off
Option Explicit On
Imports FIMAN.SQLDatenbank

Partial Module FIBU_Modul


	'============Daten  GB / Buchungsjahr
    Public Sub BuchungsJahr_speichernDB(ByVal LStr_Buchungsjahr As String, ByVal nurAendern As Boolean, ByVal LSQLServer As SQLDatenbank)
        ' OKOFF runs after the Try block, so it is reached even when a save throws.
        OKON()
        Try
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Versionsnummer", "FIBU" & MeineVersion_FIBU, nurAendern, LSQLServer)                                                            'Satz 1

            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Buchungsjahr", GStr_BuchungsJahr, nurAendern, LSQLServer)              'Name des Buchungsjahr
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Kennwortabfrage", GBoo_KennwortAbfrage.ToString, nurAendern, LSQLServer)                     'Ständige Kennwortabfrage bei Änderungen 
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Datenbankpfad_Buchungsjahr", GStr_Datenpfad_Buchungsjahr, nurAendern, LSQLServer)                   'Aktueller Datenbankpfad

            ' Double.ToString uses the current culture, so the decimal separator in stored dates
            ' and figures depends on the machine that saved them.
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Buchungsjahr_Datum_Beginn", GDou_Buchungsjahr_Datum_Beginn.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Buchungsjahr_Datum_Ende", GDou_Buchungsjahr_Datum_Ende.ToString, nurAendern, LSQLServer)                         'Bei kurzem Geschäftsjahr
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Plan_Max_Zeilen", GCInt_Max_Zeile.ToString, nurAendern, LSQLServer)                                    'Anzahl Zeilen
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Plan_Max_Klassen", GCInt_Max_Klasse.ToString, nurAendern, LSQLServer)                                   'Anzahl Klassen
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "AbSchluss", GInt_AbSchluss.ToString, nurAendern, LSQLServer)                                          'Absschluss ist 0=nein 1=ja
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_neuer_Gewinn", GDou_BILANZKENNZAHL_neuer_Gewinn.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Menues_anzeigen_FIBU_Nutzung", GInt_Menues_anzeigen_FIBU_Nutzung.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_neues_Kapital", GDou_BILANZKENNZAHL_neues_Kapital.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_altes_Kapital", GDou_BILANZKENNZAHL_altes_Kapital.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Journal_Änderungen_gegenüber_HGB", GInt_Journal_Änderungen_gegenüber_HGB.ToString, nurAendern, LSQLServer)            'Ab hier die verboten Bleistift-Ändernden  vorgenommen wurden
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "Datum_HGB_Verstoss", GStr_Datum_HGB_Verstoss, nurAendern, LSQLServer)

            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Summe_Aktiv_Konten", GDou_BILANZKENNZAHL_Summe_Aktiv_Konten.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Summe_Passiv_Konten", GDou_BILANZKENNZAHL_Summe_Passiv_Konten.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Ertrag", GDou_BILANZKENNZAHL_Ertrag.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Aufwand", GDou_BILANZKENNZAHL_Aufwand.ToString, nurAendern, LSQLServer)

            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Summe_kurzfr_Fremdkapital", GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Summe_langfr_Fremdkapital", GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Summe_kurzfr_Forderungen", GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Summe_langfr_Forderungen", GDou_BILANZKENNZAHL_Summe_langfr_Forderungen.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Summe_Bankkonten", GDou_BILANZKENNZAHL_Summe_Bankkonten.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BILANZKENNZAHL_Summe_Kassenkonten", GDou_BILANZKENNZAHL_Summe_Kassenkonten.ToString, nurAendern, LSQLServer)


            ' System accounts are stored by account number, not by their row and class in KontoDB,
            ' so the coordinates must point at valid entries before saving.
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "SystemKonto_EBK", KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "SystemKonto_GuV", KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Nummer, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "SystemKonto_EigenKapital", KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Nummer, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "SystemKonto_SBK", KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Nummer, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "BENUTZERNAME", T_Code(1).BENUTZERNAME, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "KENNWORT", T_Code(1).KENNWORT, nurAendern, LSQLServer)

            ' Journal version is always saved as 1, and the in-memory value is changed to match.
            GInt_JournalVersion = 1
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "JournalVersion", GInt_JournalVersion.ToString, nurAendern, LSQLServer)
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "KontoauszugVersion", GInt_KontoauszugVersion.ToString, nurAendern, LSQLServer)

            ' This runs last, after KontoauszugVersion has already been written above.
            Speichern_Datensatz_GrunddatenDB_Mindestversion(LStr_Buchungsjahr, LSQLServer)
        Catch ex As Exception
            ' The error is shown, not rethrown, so the remaining keys after the failing one are
            ' not saved.
            Fehler.Anzeige("ERROR", "FIBU_Modul:BuchungsJahr_speichernDB", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Sub
	Public Sub Speichern_Datensatz_GrunddatenDB_Mindestversion(ByVal LStr_Buchungsjahr As String, ByVal LSQLServer As SQLDatenbank)

        ' Sets the global Mindestversion as a side effect, and BuchungsJahr_speichern later writes
        ' that value to record 43.
        FIMANProgramm.Mindestversion = Trim(Lesen_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "KontoauszugVersion", "0", LSQLServer))
        ' Only an empty value after trimming leads to a new entry (nurAendern False); any other
        ' value, including the default "0", updates the existing one.
        If FIMANProgramm.Mindestversion = "" Then
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "MindestVersion", MeineVersion_FIBU, False, LSQLServer)
        Else
            Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "MindestVersion", MeineVersion_FIBU, True, LSQLServer)
        End If

    End Sub

    ''' <summary>
    ''' Writes the same fields as BuchungsJahr_speichernDB to a record file, by number instead of by
    ''' key.
    ''' </summary>
    Public Sub BuchungsJahr_speichern(ByVal LStr_Buchungsjahr As String, ByVal LInt_Dummy As Integer)

        OKON()

        Try

            ' The name test ignores case, so an old fkonten.dat is deleted whatever case its name
            ' has on disk.
            If UCase(Dir(GStr_Datenpfad_Buchungsjahr & "fkonten.dat")) = UCase("fkonten.dat") Then
                Kill(GStr_Datenpfad_Buchungsjahr & "fkonten.dat")
                Info_Zeile("Alte FKONTEN.DAT wurde gelöscht !", "", "", False)
            End If

            Info_Zeile("INFO", "Buchungsjahr wird gespeichert", "", False)

            ' The open call leaves its file number in GInt_Dateinummer_SpeicherOpen, which Lock,
            ' every record write and FileClose use.
            SpeicherOpen()
            Lock(GInt_Dateinummer_SpeicherOpen)

            ' Record numbers are fixed positions in the record file, so a value must keep its
            ' number here or older files will read wrong fields.
            Speichern_Datensatz_Grunddaten(1, "FIBU" & MeineVersion_FIBU, GInt_Dateinummer_SpeicherOpen)                                                            'Satz 1

            Speichern_Datensatz_Grunddaten(2, GStr_BuchungsJahr, GInt_Dateinummer_SpeicherOpen)              'Name des Buchungsjahr
            Speichern_Datensatz_Grunddaten(3, GBoo_KennwortAbfrage.ToString, GInt_Dateinummer_SpeicherOpen)                     'Ständige Kennwortabfrage bei Änderungen 
            ' Records 4 to 6, 12, 14, 15 and 20 to 22 are always written as "0" so that the
            ' records around them stay at their numbers.
            Speichern_Datensatz_Grunddaten(4, "0", GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(5, "0", GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(6, "0", GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(7, GStr_Datenpfad_Buchungsjahr, GInt_Dateinummer_SpeicherOpen)                   'Aktueller Datenbankpfad

            Speichern_Datensatz_Grunddaten(8, GDou_Buchungsjahr_Datum_Beginn.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(9, GDou_Buchungsjahr_Datum_Ende.ToString, GInt_Dateinummer_SpeicherOpen)                         'Bei kurzem Geschäftsjahr
            Speichern_Datensatz_Grunddaten(10, GCInt_Max_Zeile.ToString, GInt_Dateinummer_SpeicherOpen)                                    'Anzahl Zeilen
            Speichern_Datensatz_Grunddaten(11, GCInt_Max_Klasse.ToString, GInt_Dateinummer_SpeicherOpen)                                   'Anzahl Klassen
            Speichern_Datensatz_Grunddaten(12, "0", GInt_Dateinummer_SpeicherOpen)

            Speichern_Datensatz_Grunddaten(13, GInt_AbSchluss.ToString, GInt_Dateinummer_SpeicherOpen)                                          'Absschluss ist 0=nein 1=ja
            Speichern_Datensatz_Grunddaten(14, "0", GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(15, "0", GInt_Dateinummer_SpeicherOpen)


            Speichern_Datensatz_Grunddaten(16, GDou_BILANZKENNZAHL_neuer_Gewinn.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(17, GInt_Menues_anzeigen_FIBU_Nutzung.ToString, GInt_Dateinummer_SpeicherOpen)


            Speichern_Datensatz_Grunddaten(18, GDou_BILANZKENNZAHL_neues_Kapital.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(19, GDou_BILANZKENNZAHL_altes_Kapital.ToString, GInt_Dateinummer_SpeicherOpen)

            Speichern_Datensatz_Grunddaten(20, "0", GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(21, "0", GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(22, "0", GInt_Dateinummer_SpeicherOpen)

            Speichern_Datensatz_Grunddaten(23, GInt_Journal_Änderungen_gegenüber_HGB.ToString, GInt_Dateinummer_SpeicherOpen)            'Ab hier die verboten Bleistift-Ändernden  vorgenommen wurden
            Speichern_Datensatz_Grunddaten(24, GStr_Datum_HGB_Verstoss, GInt_Dateinummer_SpeicherOpen)

            Speichern_Datensatz_Grunddaten(25, GDou_BILANZKENNZAHL_Summe_Aktiv_Konten.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(26, GDou_BILANZKENNZAHL_Summe_Passiv_Konten.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(27, GDou_BILANZKENNZAHL_Ertrag.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(28, GDou_BILANZKENNZAHL_Aufwand.ToString, GInt_Dateinummer_SpeicherOpen)

            Speichern_Datensatz_Grunddaten(29, GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(30, GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(31, GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(32, GDou_BILANZKENNZAHL_Summe_langfr_Forderungen.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(33, GDou_BILANZKENNZAHL_Summe_Bankkonten.ToString, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(34, GDou_BILANZKENNZAHL_Summe_Kassenkonten.ToString, GInt_Dateinummer_SpeicherOpen)

            Speichern_Datensatz_Grunddaten(35, KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(36, KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Nummer, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(37, KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Nummer, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(38, KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Nummer, GInt_Dateinummer_SpeicherOpen)

            Speichern_Datensatz_Grunddaten(39, T_Code(1).BENUTZERNAME, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(40, T_Code(1).KENNWORT, GInt_Dateinummer_SpeicherOpen)

            GInt_JournalVersion = 1
            ' GInt_JournalVersion and GInt_KontoauszugVersion are Integers passed as String, which
            ' Option Strict Off allows.
            Speichern_Datensatz_Grunddaten(41, GInt_JournalVersion, GInt_Dateinummer_SpeicherOpen)
            Speichern_Datensatz_Grunddaten(42, GInt_KontoauszugVersion, GInt_Dateinummer_SpeicherOpen)

            ' This writes whatever the global Mindestversion holds, which is the value last read
            ' in Speichern_Datensatz_GrunddatenDB_Mindestversion, not the running version.
            Speichern_Datensatz_Grunddaten(43, FIMANProgramm.Mindestversion, GInt_Dateinummer_SpeicherOpen)

            Unlock(GInt_Dateinummer_SpeicherOpen)
            FileClose(GInt_Dateinummer_SpeicherOpen)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FIBU_Modul:BuchungsJahr_speichern", ex, ex.Message, True, True, False)
        End Try

        ' Clears the info line even when saving failed.
        Info_Zeile("", "", "", False)

        OKOFF()

    End Sub
	''' <summary>
	''' Writes every KontoDB entry through SpeicherSatz while the file from SpeicherOpen_aktuell_706
	''' is locked.
	''' </summary>
	Public Sub SpeicherKonten(ByVal LStr_Buchungsjahr As String, ByVal LSQLServer As SQLDatenbank)

		Dim LInt_Zeile As Integer
		Dim LInt_Klasse As Integer

		Try
            SpeicherOpen_aktuell_706()
            Lock(GInt_Dateinummer_SpeicherOpen)

            ' Both loops include their upper bound, so every row 0 to GCInt_Max_Zeile of every
            ' class 0 to GCInt_Max_Klasse is written.
            For LInt_Klasse = 0 To GCInt_Max_Klasse
                ' Progress is GCInt_Max_DB * class / 9, for example class 3 gives 100 * 3 / 9 = 33
                ' and class 9 gives 100.
                FortschrittsAnzeige(0 + CInt(GCInt_Max_DB * LInt_Klasse / 9))

                For LInt_Zeile = 0 To GCInt_Max_Zeile
                    SpeicherSatz(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer)

                Next LInt_Zeile

            Next LInt_Klasse

            Unlock(GInt_Dateinummer_SpeicherOpen)
            FileClose(GInt_Dateinummer_SpeicherOpen)

            ' The progress display is switched off only on success, while OKOFF below runs in both
            ' cases.
            FortschrittsAnzeigeOff()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "SpeicherKonten", ex, ex.Message, True, True, False)
        End Try

        OKOFF()

    End Sub

    Public Sub Speichern_Datensatz_Grunddaten(ByVal LLon_DatenSatz As Long, ByVal LStr_Text As String, ByVal LInt_FileNummer As Integer)

        Try
            ' Writes the string at record number LLon_DatenSatz. With False, the string is written
            ' as variable length.
            FilePut(LInt_FileNummer, LStr_Text, LLon_DatenSatz, False)

        Catch ex As Exception

            ' Errors are reported per record and not rethrown, so the caller goes on with the next
            ' record.
            Fehler.Anzeige("ERROR", "Speichern_Datensatz_Grunddaten", ex, ex.Message, True, True, False)

        End Try

    End Sub

End Module
