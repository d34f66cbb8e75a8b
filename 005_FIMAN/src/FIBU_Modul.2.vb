Partial Module FIBU_Modul

    ''' <summary>
    ''' Konto 2-wertig
    ''' </summary>
    Private Sub Doppelbuchen_UST(
    ByVal LStr_Beleg As String, ByVal LStr_Datum As String,
    ByVal LStr_Soll_Erstellung As String, ByVal LStr_Haben_Erstellung As String,
    ByVal LStr_Soll_Ausgleich As String, ByVal LStr_Haben_Ausgleich As String,
    ByVal Ldou_Betrag As Double,
    ByVal LStr_Text1 As String, ByVal LStr_Text2 As String, ByVal LStr_Text3 As String,
    ByVal LStr_Spalte_Soll() As String, ByVal LStr_Spalte_Haben() As String,
    ByVal LDou_Betrag_SO() As Double, ByVal LDou_Betrag_HA() As Double,
    ByVal LStr_Waehrung As String, ByVal LInt_Adresse_Schluessel As Integer,
    LBoo_Steuerrelevanz As Boolean, LStr_SteuerrelevanzKategorie As String
    )
        ' Only the two Erstellung accounts are looked up here. The Ausgleich accounts go only into
        ' the journal line. Nothing is posted unless the amount is above zero.
        Dim LStr_Konto_Erstellung As String
        Dim LStr_Konto_Ausgleich As String

        ' The account is padded with spaces and cut to exactly 15 characters, so "1200" is checked
        ' as "1200" followed by 11 spaces. An empty account becomes 15 spaces.
        LStr_Konto_Erstellung = HelperModul.LeftS(LStr_Soll_Erstellung + "                                                         ", 15)
        If Not Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_Erstellung) Then
            ' -1 in both coordinates marks an account that was not found. The -1 values are passed
            ' on to BUCHEN unchanged.
            GInt_BuchenKoordinaten_ox1 = -1
            GInt_BuchenKoordinaten_oy1 = -1
        Else
            ' The row and class are read from the search fields right after a successful check.
            ' Nothing may run between the check and these reads.
            GInt_BuchenKoordinaten_ox1 = FIMANParameter.GInt_Konto_Suche_Zeile
            GInt_BuchenKoordinaten_oy1 = FIMANParameter.GInt_Konto_Suche_Klasse
        End If

        LStr_Konto_Ausgleich = HelperModul.LeftS(LStr_Haben_Erstellung + "                                                         ", 15)
        If Not Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_Ausgleich) Then
            GInt_BuchenKoordinaten_ox2 = -1
            GInt_BuchenKoordinaten_oy2 = -1
        Else
            GInt_BuchenKoordinaten_ox2 = FIMANParameter.GInt_Konto_Suche_Zeile
            GInt_BuchenKoordinaten_oy2 = FIMANParameter.GInt_Konto_Suche_Klasse
        End If

        ' A zero or negative amount writes neither a journal line nor a booking.
        If Ldou_Betrag > 0 Then
            ' The same class/row pair (0, 3) is handed to both JournalZeile and BUCHEN.
            Dim LInt_Soll_Bebuchung_Klasse As Integer = 0
            Dim LInt_Soll_Bebuchung_Zeile As Integer = 3

            Dim LJourz4 As New FIMANJournal
            ' The column and amount arrays are read at indexes 0 to 7, so each needs at least 8
            ' elements or an IndexOutOfRangeException is raised here.
            LJourz4 = JournalZeile(FIMANParameter.GStr_BuchungsJahr,
                                                          0, 0,
                                                          LStr_Beleg, LStr_Datum,
                                                          LStr_Soll_Erstellung, LStr_Haben_Erstellung,
                                                          LStr_Soll_Ausgleich, LStr_Haben_Ausgleich,
                                                          Ldou_Betrag, LStr_Text1, LStr_Text2, LStr_Text3,
                                                          True, False,
                                                          0, 0,
                                                          0.0, 0.0,
                                                          LInt_Soll_Bebuchung_Klasse, LInt_Soll_Bebuchung_Zeile,
                                                          LStr_Spalte_Soll(0), LStr_Spalte_Soll(1),
                                                          LStr_Spalte_Soll(2), LStr_Spalte_Soll(3),
                                                          LStr_Spalte_Soll(4), LStr_Spalte_Soll(5),
                                                          LStr_Spalte_Soll(6), LStr_Spalte_Soll(7),
                                                          LStr_Spalte_Haben(0), LStr_Spalte_Haben(1),
                                                          LStr_Spalte_Haben(2), LStr_Spalte_Haben(3),
                                                          LStr_Spalte_Haben(4), LStr_Spalte_Haben(5),
                                                          LStr_Spalte_Haben(6), LStr_Spalte_Haben(7),
                                                          LDou_Betrag_SO(0), LDou_Betrag_SO(1),
                                                          LDou_Betrag_SO(2), LDou_Betrag_SO(3),
                                                          LDou_Betrag_SO(4), LDou_Betrag_SO(5),
                                                          LDou_Betrag_SO(6), LDou_Betrag_SO(7),
                                                          LDou_Betrag_HA(0), LDou_Betrag_HA(1),
                                                          LDou_Betrag_HA(2), LDou_Betrag_HA(3),
                                                          LDou_Betrag_HA(4), LDou_Betrag_HA(5),
                                                          LDou_Betrag_HA(6), LDou_Betrag_HA(7),
                                                          LJourz4, LStr_Waehrung,
                                                          LInt_Adresse_Schluessel,
                                                          LBoo_Steuerrelevanz, LStr_SteuerrelevanzKategorie)

            ' The coordinates are passed as class then row (oy before ox): ox holds the row and oy
            ' holds the class.
            BUCHEN(FIMANParameter.GStr_BuchungsJahr,
                                      1, FIBU_Global.GT_BuchungsArt(GInt_Buchungsart_Ist, FIMANSprache.GInt_Sprache).Code,
                                      LInt_Soll_Bebuchung_Klasse, LInt_Soll_Bebuchung_Zeile,
                                      True, True,
                                      GInt_BuchenKoordinaten_oy1,
                                      GInt_BuchenKoordinaten_ox1,
                                      GInt_BuchenKoordinaten_oy2,
                                      GInt_BuchenKoordinaten_ox2,
                                      Ldou_Betrag, LJourz4)
        End If

    End Sub

    Public Sub BuchungInDatenbank(ByVal Konto As FIMANKontoauszug,
                                  ByVal LStr_KontoHinweisText As String)
        ' Only a result above zero counts as written. Zero or less shows an error with date,
        ' receipt and first text.
        If Konto.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) > 0 Then
            HelperModul.Info_Zeile("INFO", LStr_KontoHinweisText & Konto.Datum.ToShortDateString & " " & Konto.Beleg & " " & Konto.Text1, "", False)
        Else
            Fehler.Anzeige("Konto-Soll speichern", "Buchung_konvertieren_KontoSoll_speichernSQL", "Fehler beim Konto speichern." & Konto.Datum.ToShortDateString & " " & Konto.Beleg & " " & Konto.Text1, True, True)
        End If
    End Sub

    Public Sub BuchungInDatenbank(ByVal KontoSoll As FIMANKontoauszug,
                                  ByVal KontoHaben As FIMANKontoauszug)
        ' The Soll side is always written first. The Haben side is written even when the Soll
        ' write failed.
        BuchungInDatenbank(KontoSoll, "Konto-Soll geschrieben:")
        BuchungInDatenbank(KontoHaben, "Konto-Haben geschrieben:")
    End Sub

    Public Function Mandanten_aufrufen() As Boolean

        Dim LBoo_Mandanten_Abbruch As Boolean

        Try
            HelperModul.Hauptmenue_MDIForm_Refresh()

            Mandanten_Auswahl.ShowDialog() ' FIBU Bilanz/Einnahmen-Überschussrechnung

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Mandanten_aufrufen", ex, ex.Message, True, True)
        End Try

        ' Abbruch is read even when ShowDialog threw, so the result is whatever the form currently
        ' holds.
        LBoo_Mandanten_Abbruch = Mandanten_Auswahl.Abbruch

        Return LBoo_Mandanten_Abbruch

    End Function
    Public Function Mandanten(ByVal LStr_Buchungsjahr As String, ByVal LInt_Dummy As Integer, ByVal LvFehler As ListView) As Boolean

        Dim LBoo_Mandanten_Abbruch As Boolean

        ' The modal flag is reset only when the selection was not cancelled.
        FIMANParameter.GBoo_Modale_Ansicht = True

        ' The default is "cancelled". The result stays True when GInt_Mandanten_Auswahl is neither
        ' 0 nor 1, and after the creation assistant, because that path never assigns it.
        LBoo_Mandanten_Abbruch = True

        If FIMANMandant.GInt_Mandanten_Auswahl = 0 Then
            If FIMANMandant.GInt_neue_Mandanten = 0 Then
                HelperModul.Info_Zeile("INFO", "Mandanten anlegen", "", False)

                Mandanten_anlegen_Assistent.ShowDialog() ' FIBU Bilanz/Einnahmen-Überschussrechnung
            Else
                HelperModul.Info_Zeile("INFO", "Mandanten auswählen", "", False)
                LBoo_Mandanten_Abbruch = Mandanten_aufrufen()
            End If
        ElseIf FIMANMandant.GInt_Mandanten_Auswahl = 1 Then
            HelperModul.Info_Zeile("INFO", "Mandanten auswählen", "", False)
            LBoo_Mandanten_Abbruch = Mandanten_aufrufen()
        End If

        If Not LBoo_Mandanten_Abbruch Then
            FIMANParameter.GBoo_Modale_Ansicht = False

            ' Jahr_Anlegen2 runs only after a non-cancelled selection through Mandanten_aufrufen.
            If FIMANMandant.GBoo_Mandanten_Anlegen Then
                FIBU_Modul.Jahr_Anlegen2(FIMANMandant.GStr_Mandanten_Anlegen_Jahr, True, LvFehler, True)
            End If
        End If

        Return LBoo_Mandanten_Abbruch

    End Function

    Public Function Datei_laden(ByVal LStr_Buchungsjahr As String, ByVal LStr_Pfad As String, ByVal LStr_Mandanten_Pfad As String,
                                ByVal LSQLServer As SQLDatenbank, ByVal LvFehler As ListView, ByVal LBoo_Neuanlage As Boolean) As DatenbankFormat
        Try
            ' The path is qualified before being saved as the old path, so both hold the same
            ' form.
            FIMANParameter.GStr_Datenpfad_Buchungsjahr = Helper.QualifyPath(FIMANParameter.GStr_Datenpfad_Buchungsjahr)

            'alten Datenpfad sichern
            GStr_Alt_Datenpfad = FIMANParameter.GStr_Datenpfad_Buchungsjahr

            If FIMANParameter.GBoo_Sbk_aus_Ebk_bilden Then
                GStr_SBK_EBK_pfad = LStr_Pfad
                ' The SBK/EBK year is taken from the next year index (GInt_Gewähltes_Jahr + 1).
                GStr_SBK_EBK_jahr = FIMANMandant.FStr_Jahr(FIMANParameter.GInt_Gewähltes_Jahr + 1)
            End If

            ' The database is opened for every year loaded, also when it is open already (as EBK
            ' aus SBK leaves it): the settings of the client being loaded are read again, as at the
            ' first load after a start, for GSQLServer may hold another database meanwhile (the
            ' price update opens the one of the client then selected).
            'Datenbank_laden 

            LSQLServer = FIMAN_DB.FiBu_Datenbank_oeffnen(False, False, Aktien_Modul.ENU_FORMMODULE.FiBu_BuchungsjahrLaden, LvFehler, LBoo_Neuanlage)
            Datei_laden = LSQLServer.SQLDatenbankFormat
            If LSQLServer.SQLDatenbankFormat = DatenbankFormat.unknownFormat Then
                'Abbruch
            Else
                ' The booking year is loaded only when the database format is known.
                BuchungsJahr_LadenDB(0, LStr_Buchungsjahr, LStr_Mandanten_Pfad, LSQLServer, LvFehler, LBoo_Neuanlage)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Datei_laden", ex, ex.Message, True, True)
        End Try

    End Function

    ''' <summary>
    ''' This overload only opens the database. It does not load a booking year.
    ''' </summary>
    Public Function Datei_laden(ByVal LStr_Pfad As String, ByVal LStr_Mandanten_Pfad As String,
                                ByVal LSQLServer As SQLDatenbank, ByVal LvFehler As ListView,
                                ByVal LBoo_Neuanlage As Boolean) As DatenbankFormat
        Try
            If Not FIMAN_DB.GBoo_Datenbank_geoeffnet Then
                'Datenbank_laden 

                LSQLServer = FIMAN_DB.FiBu_Datenbank_oeffnen(False, False, Aktien_Modul.ENU_FORMMODULE.FiBu_BuchungsjahrLaden, LvFehler, LBoo_Neuanlage)
                Datei_laden = LSQLServer.SQLDatenbankFormat
                If LSQLServer.SQLDatenbankFormat = DatenbankFormat.unknownFormat Then
                    'Abbruch
                End If
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Datei_laden", ex, ex.Message, True, True)
        End Try

    End Function

    Public Function ISA(ByVal LLon_Datensatz_Nummer As Long) As String
        ISA = ""
        Try
            ' Reads one record of the file opened by a SpeicherOpen variant into
            ' GStr_Fibu_Informationen. Random-mode record numbers start at 1. On error an empty
            ' string is returned.
            FileGet(GInt_Dateinummer_SpeicherOpen, FIMANParameter.GStr_Fibu_Informationen, LLon_Datensatz_Nummer)

            ISA = FIMANParameter.GStr_Fibu_Informationen
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ISA", ex, ex.Message, True, True)
        End Try

    End Function

    Public Sub SpeicherOpen()

        GInt_Dateinummer_SpeicherOpen = FreeFile()
        FileClose(GInt_Dateinummer_SpeicherOpen)
        ' fkonten.dat uses fixed 40-byte records.
        MInt_RecordLen = 40
        Try
            ' Trim applies to the whole path including the file name.
            FileOpen(GInt_Dateinummer_SpeicherOpen, Trim(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "fkonten.dat"), OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, MInt_RecordLen)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "speicheropen", ex, ex.Message, True, True)
        End Try

    End Sub

    Public Sub SpeicherOpen2()

        GInt_Dateinummer_SpeicherOpen = FreeFile()
        FileClose(GInt_Dateinummer_SpeicherOpen)

        ' The record length is taken from the first element of DT_Alt, so the array must be
        ' allocated before this call. This line sits outside the Try.
        MInt_RecordLen = Len(DT_Alt(0, 0))

        Try
            ' fkonten.rel is opened by three routines with different record layouts. The record
            ' length must match the layout the file was written in.
            FileOpen(GInt_Dateinummer_SpeicherOpen, FIMANParameter.GStr_Datenpfad_Buchungsjahr & "fkonten.rel", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, MInt_RecordLen)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "speicheropen2", ex, ex.Message, True, True)
        End Try

    End Sub
    Public Sub speicheropen2_408()

        GInt_Dateinummer_SpeicherOpen = FreeFile()
        FileClose(GInt_Dateinummer_SpeicherOpen)
        ' Same file as SpeicherOpen2, but with the T_DT_ALT2 record length.
        MInt_RecordLen = Len(T_DT_ALT2(0, 0))

        Try
            FileOpen(GInt_Dateinummer_SpeicherOpen, FIMANParameter.GStr_Datenpfad_Buchungsjahr & "fkonten.rel", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, MInt_RecordLen)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "speicheropen2_408", ex, ex.Message, True, True)
        End Try

    End Sub
    Public Sub SpeicherOpen_aktuell_706()

        GInt_Dateinummer_SpeicherOpen = FreeFile()
        FileClose(GInt_Dateinummer_SpeicherOpen)
        ' Same file, with the T_DT record length.
        MInt_RecordLen = Len(T_DT(0, 0))

        Try
            FileOpen(GInt_Dateinummer_SpeicherOpen, FIMANParameter.GStr_Datenpfad_Buchungsjahr & "fkonten.rel", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, MInt_RecordLen)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "SpeicherOpen_aktuell_706", ex, ex.Message, True, True)
        End Try

    End Sub

    Public Sub SpeicherSatz(ByVal LStr_Buchungsjahr As String, ByVal LInt_Zeile As Integer,
                            ByVal LInt_Klasse As Integer, ByVal LSQLServer As SQLDatenbank)

        ' The save result is not passed on to the caller.
        If KontenplanDatenbank_speichern(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer) Then
            'ok
        Else
            'error
        End If

    End Sub

    Public Function KontenplanDatenbank_speichern_komplett_Aktualisierung(ByVal LStr_Buchungsjahr As String, ByVal LInt_Klasse As Integer, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LInt_Zeile As Integer
        Dim LBoo_OK As Boolean = True

        ' Rows 0 to 330 give 331 accounts per class. Across classes 0 to 9 that makes 3310
        ' accounts.
        For LInt_Zeile = 0 To 330
            ' DBpruefen runs before KontoDB is read for the info line.
            FIMANKontenplan.DBpruefen(LInt_Zeile, LInt_Klasse)
            HelperModul.Info_Zeile("INFO", "Speichere Konto (" & LInt_Zeile.ToString & "," & LInt_Klasse.ToString.ToString & "), Gesamt: " & (330).ToString & "," & (9).ToString & " : " & FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Nummer.ToString, "", False)

            If Not KontenplanDatenbank_aendern(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer) Then
                ' A failed row does not stop the loop. It only turns the overall result to False.
                LBoo_OK = False
            End If
        Next LInt_Zeile
        KontenplanDatenbank_speichern_komplett_Aktualisierung = LBoo_OK

    End Function

    Public Function KontenplanDatenbank_speichern_komplett_Aktualisierung(ByVal LStr_Buchungsjahr As String, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LInt_Klasse As Integer
        Dim LBoo_OK As Boolean
        LBoo_OK = True
        For LInt_Klasse = 0 To 9

            ' Progress is CInt(100 * class / 9). Classes 1 to 9 give 11, 22, 33, 44, 56, 67, 78,
            ' 89 and 100.
            HelperModul.FortschrittsAnzeige(0 + CInt(GCInt_Max_DB * LInt_Klasse / 9))

            If Not KontenplanDatenbank_speichern_komplett_Aktualisierung(LStr_Buchungsjahr, LInt_Klasse, LSQLServer) Then
                LBoo_OK = False
            End If
        Next LInt_Klasse

        ' Format 2 is set and stored even when some accounts failed to save.
        FIMANKontenplan.GInt_Kontenplan_Format = 2
        HelperModul.FortschrittsAnzeigeOff()

        ' The format is stored under FIMANParameter.GStr_BuchungsJahr, not under
        ' LStr_Buchungsjahr.
        Call FIMANParameter.Parameter_speichern_Kontenplan_Format(FIMANParameter.GStr_BuchungsJahr, LSQLServer)

        KontenplanDatenbank_speichern_komplett_Aktualisierung = LBoo_OK
    End Function

    Public Function KontenplanDatenbank_speichern_komplett_neu(ByVal LStr_Buchungsjahr As String, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LInt_Zeile As Integer
        Dim LInt_Klasse As Integer
        Dim LBoo_OK As Boolean = True
        ' Row is the outer loop, so the progress bar runs from 0 to 100 once for every row.
        For LInt_Zeile = 0 To 330

            For LInt_Klasse = 0 To 9

                HelperModul.FortschrittsAnzeige(0 + CInt(GCInt_Max_DB * LInt_Klasse / 9))
                FIMANKontenplan.DBpruefen(LInt_Zeile, LInt_Klasse)

                HelperModul.Info_Zeile("INFO", "Speichere Konto (" & LInt_Zeile.ToString & "," & LInt_Klasse.ToString.ToString & "), Gesamt: " & (330).ToString & "," & (9).ToString & " : " & FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Nummer.ToString, "", False)

                ' Inserts go to FIMANDatenbank.GSQLServer. LSQLServer is used only to store the
                ' format.
                If Not KontenplanDatenbank_hinzufuegen(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, FIMANDatenbank.GSQLServer) Then
                    LBoo_OK = False
                End If

            Next LInt_Klasse
        Next LInt_Zeile

        FIMANKontenplan.GInt_Kontenplan_Format = 2
        HelperModul.FortschrittsAnzeigeOff()

        Call FIMANParameter.Parameter_speichern_Kontenplan_Format(FIMANParameter.GStr_BuchungsJahr, LSQLServer)

        KontenplanDatenbank_speichern_komplett_neu = LBoo_OK
    End Function

    Public Function KontenplanDatenbank_aendern(ByVal LStr_Buchungsjahr As String, ByVal LInt_Zeile As Integer, ByVal LInt_Klasse As Integer, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LBoo_Ok As Boolean = False
        ' DBpruefen runs before the KontoDB entry is read.
        FIMANKontenplan.DBpruefen(LInt_Zeile, LInt_Klasse)

        Dim DbKonto As FIMANKontenplan = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse)

        ' The entry is stamped with class, row and year before Change. It keeps these values
        ' afterwards.
        DbKonto.kp_SPALTE = LInt_Klasse
        DbKonto.kp_ZEILE = LInt_Zeile
        DbKonto.kp_BUCHUNGSJAHR = LStr_Buchungsjahr
        LBoo_Ok = DbKonto.Change(LSQLServer, FIMANMandant.GMandant)
        KontenplanDatenbank_aendern = LBoo_Ok

    End Function

    Public Function KontenplanDatenbank_hinzufuegen(ByVal LStr_Buchungsjahr As String, ByVal LInt_Zeile As Integer, ByVal LInt_Klasse As Integer, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim dbKonto As FIMANKontenplan
        dbKonto = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse)
        ' Row, class and year are passed to Add directly. DBpruefen is not called here.
        KontenplanDatenbank_hinzufuegen = dbKonto.Add(LSQLServer, FIMANMandant.GMandant, LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse)

    End Function
    Public Function KontenplanDatenbank_speichern(ByVal LStr_Buchungsjahr As String, ByVal LInt_Zeile As Integer, ByVal LInt_Klasse As Integer, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LBoo_Ok As Boolean
        LBoo_Ok = True
        Try
            ' An exception is reported here and not rethrown.
            LBoo_Ok = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Save(LSQLServer, FIMANMandant.GMandant, LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse)
        Catch ex As Exception
            LBoo_Ok = False
            Fehler.Anzeige("ERROR", "KontenplanDatenbank_speichern", "Fehler beim Speichern des Kontos", True, True)
        End Try

        KontenplanDatenbank_speichern = LBoo_Ok

    End Function

    Public Function KontenplanDatenbank_speichern_ohneSummen(ByVal LStr_Buchungsjahr As String, ByVal LInt_Zeile As Integer, ByVal LInt_Klasse As Integer, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LBoo_Ok As Boolean
        LBoo_Ok = True
        Try
            ' Same as KontenplanDatenbank_speichern, but saves through Save_ohneSumme. The error
            ' text names KontenplanDatenbank_speichern_ohneSummen.
            LBoo_Ok = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Save_ohneSumme(LSQLServer, FIMANMandant.GMandant, LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse)
        Catch ex As Exception
            LBoo_Ok = False
            Fehler.Anzeige("ERROR", "KontenplanDatenbank_speichern_ohneSummen", "Fehler beim Speichern des Kontos", True, True)
        End Try

        KontenplanDatenbank_speichern_ohneSummen = LBoo_Ok

    End Function

End Module
