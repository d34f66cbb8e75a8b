Imports System.Data.SqlClient
Imports System.Web.HttpUtility
Imports System.Threading
Imports System.Math

Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Imports a price file line by line, in the layout chosen by MInt_Format. Each price line
    ''' becomes a FIMANAktienKurs passed to Import_Kurs. Control lines starting with "*" switch
    ''' between price import, security creation, renaming and master-data maintenance. Errors
    ''' inside the per-line Try blocks are reported and the loop continues; any other error ends
    ''' the import. The file stays locked for the whole run.
    ''' </summary>
    Public Sub Import_Methode2(ByVal LStr_File_Name As String, ByVal LStr_Kennung As String, ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Protokoll_sichern As Boolean, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As System.Windows.Forms.ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)
        HelperModul.GBoo_Berechnung_läuft = True
        Dim LInt_Laenge As Long
        Dim LLng_Zeilen_Laenge As Long
        Dim LLng_Werte_Summe As Long
        Dim LBoo_Anwenden As Boolean
        Dim LStr_Separator As String
        Dim LDat_Kurs As Date
        Dim LBoo_Aenderungsbeginn As Boolean
        Dim LBoo_Namenänderung_an As Boolean
        Dim LStr_Aktienart As String
        Dim LInt_Aktienart As Integer
        Dim LInt_Pos As Integer
        Dim LStr_Exchange As String
        Dim LInt_Kurstyp As KURSTYP
        Dim LStr_Provider As String = ""
        Dim LInt_Gesamt_Anzahl As Double
        Dim LInt_Kurse As Double
        Dim LInt_Lauf As Integer
        Dim Li_Prozent As Integer
        Dim LDou_Ende_Zeit As Double
        Dim LDou_Dauer_Zeit As Double
        Dim LStr_Data As String
        Dim LStr_Kurs_Datum As String = ""
        Dim Lint_Datei As Integer
        Dim LBoo_Datei_gesperrt As Boolean = False

        Dim LInt_Protokoll_Index As Integer = 0
        HelperModul.OKON()
        Try
            Dim LStr_Letztes_Datum As String = ""
            Dim LStr_Pflege_Wertname As String = ""
            Dim LStr_Pflege_1 As String = ""
            Dim LStr_Pflege_2 As String = ""
            Dim LStr_Feldname_1 As String = ""
            Dim LStr_feldname_2 As String = ""

            Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
            MDou_Beginn_Zeit = Now.ToOADate()
            ' GBoo_Import_NeuAnlage is a shared module flag. It starts from the caller's
            ' choice, control lines can change it for the rest of the run, and it is not
            ' restored when the import ends.
            Aktien_Modul.GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten

            Try
                Lint_Datei = FreeFile()
                FileClose(Lint_Datei)
                FileOpen(Lint_Datei, LStr_File_Name, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
                ' Lock without a record range locks the whole file for the run. It must be
                ' undone before FileClose, which the Finally block does.
                Lock(Lint_Datei)
                ' The flag turns True only after Lock succeeds, so the Finally block calls
                ' Unlock only for a lock that was actually taken.
                LBoo_Datei_gesperrt = True
            Catch LException As Exception
                Fehler.Anzeige("ERROR", "Import_Methode2", LException, LException.Message, True, True, False)
            End Try

            ' Formats 4 and up replace LStr_Separator inside the loop, and it is never set
            ' back per line. From the first such line on, rename lines are split with that
            ' format's separator instead of MStr_M2TZ.
            LStr_Separator = MStr_M2TZ
            LInt_Laenge = LOF(Lint_Datei)
            LLng_Werte_Summe = 0
            LInt_Gesamt_Anzahl = 0
            LInt_Kurse = 0

            Do While Not EOF(Lint_Datei)
                ' Cancel is checked before each line. Returning here skips the closing log
                ' and the saved import date; the Finally block still resets the run state.
                If HelperModul.GBoo_Berechnungs_Abbruch Then
                    ' Die Datei wird im Finally-Block entsperrt und geschlossen
                    Return
                End If

                ' LineInput returns the line without its CR/LF. HTML conversion runs before
                ' the length is counted for progress.
                Dim LStr_Daten_Zeile As String = LineInput(Lint_Datei)
                LStr_Daten_Zeile = Help.HTML_Wandler(LStr_Daten_Zeile)
                LInt_Gesamt_Anzahl += 1
                LLng_Zeilen_Laenge = Len(LStr_Daten_Zeile)
                LLng_Werte_Summe = LLng_Werte_Summe + LLng_Zeilen_Laenge
                ' Progress is characters read so far over the file length in bytes; for
                ' example, 500 of 2000 gives 25. Line breaks are not counted and the text is
                ' measured after HTML conversion, so the value need not end at exactly 100.
                ' For a zero-length file Li_Prozent stays 0.
                If LInt_Laenge <> 0 Then Li_Prozent = CInt(LLng_Werte_Summe / LInt_Laenge * 100)

                ' Every line is padded with spaces and cut to exactly 200 characters. This
                ' lets the Left(...) tests for control words read past a short line, and any
                ' text beyond column 200 is dropped. A 30-character line becomes its 30
                ' characters plus 170 spaces, and those spaces end up in the last split field.
                LStr_Daten_Zeile = Left(LStr_Daten_Zeile & Space(200), 200)
                ' Apostrophes are removed from the whole line, names included, before it is
                ' split.
                LStr_Daten_Zeile = LStr_Daten_Zeile.Replace("'", "")

                ' A fresh price record per line; KursDatum is today until a date from the file
                ' replaces it.
                Dim LAktienKurs As New FIMANAktienKurs
                LAktienKurs.WKN = ""
                LAktienKurs.KursDatum = Now
                LAktienKurs.DATUM = LAktienKurs.KursDatum.ToOADate()
                LAktienKurs.AKTIENFIRMA = ""
                LAktienKurs.KursOpen = 0
                LAktienKurs.KursHigh = 0
                LAktienKurs.KursLow = 0
                LAktienKurs.KursClose = 0
                LAktienKurs.Umsatz = 0
                LAktienKurs.SPLITTINGFAKTOR = 1
                LStr_Exchange = ""
                LInt_Aktienart = 0
                LAktienKurs.TICKER = ""
                LAktienKurs.ISIN = ""
                ' Reset per line; only a *BEM* line skips all processing below.
                Dim LBoo_Bemerkung As Boolean = False

                HelperModul.Wait(1)

                ' Control words are matched only at the start of the line. Apart from *BEM*, a
                ' control line is not skipped: it still runs through the parsing below, and
                ' unless it contains the separator its close price stays 0 and nothing is
                ' stored. The mode flags set here stay in force for all following lines until
                ' another control word changes them.
                If Helper.Trim(LStr_Daten_Zeile) <> "" Then
                    If Left(LStr_Daten_Zeile, 11) = "*NEUANLAGE*" Then
                        Aktien_Modul.GBoo_Import_NeuAnlage = True
                        LBoo_Anwenden = True
                        LBoo_Aenderungsbeginn = False
                        LBoo_Namenänderung_an = False
                    ElseIf Left(LStr_Daten_Zeile, 9) = "*NEUKURS*" Then
                        LBoo_Anwenden = True
                        LBoo_Aenderungsbeginn = False
                        LBoo_Namenänderung_an = False
                    ElseIf Left(LStr_Daten_Zeile, 11) = "*KEINDATUM*" Then
                        ' This clears only the remembered newest-date text. LDat_Kurs keeps
                        ' its value, so only a later line with a newer date fills the text
                        ' again; without one, no import date is saved at the end.
                        LStr_Letztes_Datum = ""
                    ElseIf Left(LStr_Daten_Zeile, 16) = "*ÄNDERUNGBEGINN*" Then
                        LBoo_Aenderungsbeginn = True
                        LBoo_Anwenden = False
                        LBoo_Namenänderung_an = False
                    ElseIf Left(LStr_Daten_Zeile, 14) = "*ÄNDERUNGENDE*" Then
                        LBoo_Aenderungsbeginn = False
                    ElseIf Left(LStr_Daten_Zeile, 18) = "*ÄNDERUNGNAMEN_AN*" Then
                        LBoo_Namenänderung_an = True
                        LBoo_Aenderungsbeginn = False
                        LBoo_Anwenden = False
                    ElseIf Left(LStr_Daten_Zeile, 19) = "*ÄNDERUNGNAMEN_AUS*" Then
                        LBoo_Namenänderung_an = False
                        LBoo_Aenderungsbeginn = False
                        LBoo_Anwenden = False
                    ElseIf Left(LStr_Daten_Zeile, 15) = "*NEUANLAGEWAHL*" Then
                        ' In window mode, creation follows the caller's master-data takeover
                        ' choice; in any other log mode it is switched off.
                        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Fenster Then
                            Aktien_Modul.GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
                        Else
                            Aktien_Modul.GBoo_Import_NeuAnlage = False
                        End If
                    ElseIf Left(LStr_Daten_Zeile, 14) = "*NEUANLAGEAUS*" Then
                        Aktien_Modul.GBoo_Import_NeuAnlage = False
                        LBoo_Anwenden = False
                    ElseIf Left(LStr_Daten_Zeile, 5) = "*BEM*" Then
                        LBoo_Namenänderung_an = False
                        LBoo_Aenderungsbeginn = False
                        LBoo_Anwenden = False
                        LBoo_Bemerkung = True
                    End If

                    If Not LBoo_Bemerkung Then
                        ' The split factor becomes 0 for every non-remark line, so a format
                        ' that reads none leaves 0 here. It is copied into LAktienName below
                        ' and changed back to 1 before the price is stored.
                        LAktienKurs.SPLITTINGFAKTOR = 0

                        If LBoo_Namenänderung_an Then
                            If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                ' Char.Parse needs a separator of exactly one character, or it
                                ' throws FormatException. Here that exception has no local
                                ' Catch, so it ends the whole import through the outer Catch.
                                Dim LArr_Namen() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                ' MStr_AlterName and MStr_NeuerName are module fields and are
                                ' never cleared. A later rename-mode line without a separator
                                ' repeats the previous pair. Rename mode leaves
                                ' LBoo_Aenderungsbeginn False, so the same line also runs
                                ' through the price parsing below.
                                MStr_AlterName = LArr_Namen(0)
                                MStr_NeuerName = LArr_Namen(1)
                            End If

                            If MStr_AlterName <> "" And MStr_NeuerName <> "" Then
                                Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Namen kann noch nicht umbenannt werden", AgentenSpeakIcons.Warnung)
                                Try
                                    Dim LAktienName_Alt As New FIMANAktienName
                                    LAktienName_Alt = Aktien_Modul.Aktienname_readAktie(MStr_AlterName, LSQLServer)
                                    If LAktienName_Alt IsNot Nothing Then
                                        Dim LAktienName_Neu As New FIMANAktienName
                                        LAktienName_Neu = Aktien_Modul.Aktienname_readAktie(MStr_NeuerName, LSQLServer)
                                        ' AktienName_aendern runs only when
                                        ' Aktienname_readAktie returns a record for the old
                                        ' name and none for the new name.
                                        If LAktienName_Neu Is Nothing Then
                                            Aktien_Modul.AktienName_aendern(MStr_AlterName, MStr_NeuerName, LSQLServer)
                                            Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, Helper.Trim(LStr_Kurs_Datum) & " Der Wert " & MStr_AlterName & " wurde in " & MStr_NeuerName & " umbenannt", AgentenSpeakIcons.Information)
                                        Else
                                            Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, Helper.Trim(LStr_Kurs_Datum) & " Der Wert " & MStr_NeuerName & " existiert bereits und kann nicht umbenannt werden.", AgentenSpeakIcons.Warnung)
                                        End If
                                    End If
                                Catch LException As Exception
                                    Fehler.Anzeige("ERROR", "Import_Methode2.2", LException, LException.Message, True, True, False)
                                End Try
                            End If
                        End If

                        If Not LBoo_Aenderungsbeginn Then
                            Dim LAktienName As FIMANAktienName

                            ' MInt_Format picks the column layout. A value without a Case here
                            ' keeps the line's defaults, so KursClose stays 0 and the line is
                            ' neither stored nor created. In every case, a line with fewer
                            ' fields than the case reads throws IndexOutOfRangeException,
                            ' which that case's own Catch reports. Fields assigned before the
                            ' failing index keep their values, so a line that already has a
                            ' close price still goes on to be imported.
                            Select Case MInt_Format
                                Case 0
                                    Try
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LStr_Kurs_Datum = LArr_Feld(0)
                                            LAktienKurs.WKN = LArr_Feld(1)
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(3)))
                                            LInt_Aktienart = 0
                                        End If
                                        LAktienKurs.PROVIDER = "Orbitnet"
                                        LStr_Provider = LAktienKurs.PROVIDER
                                        LStr_Exchange = ""
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format0", LException, LException.Message, True, True, False)
                                    End Try

                                Case 1
                                    Try
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            ' Fields read into LStr_Data are discarded. Reading
                                            ' them still requires the line to have that many
                                            ' fields.
                                            LStr_Data = LArr_Feld(0)
                                            LStr_Data = LArr_Feld(1)
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.WKN = LArr_Feld(3)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LStr_Data = LArr_Feld(4)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(5)))
                                            LStr_Data = LArr_Feld(6)
                                            LStr_Data = LArr_Feld(7)
                                            LStr_Data = LArr_Feld(8)
                                            LStr_Data = LArr_Feld(9)
                                            LStr_Data = LArr_Feld(10)
                                            ' CDate parses with the current culture and throws
                                            ' on text it can't read. The case's Catch reports
                                            ' it, and the fields after it stay unset for this
                                            ' line.
                                            LAktienKurs.KursDatum = CDate(LArr_Feld(11))
                                            LAktienKurs.DATUM = LAktienKurs.KursDatum.ToOADate()
                                            ' Format 1 never reads LStr_Kurs_Datum from the
                                            ' line, so this cleanup works on the text still held
                                            ' from before.
                                            LInt_Pos = InStr(LStr_Kurs_Datum, "..")
                                            ' This removes the first dot of the first "..",
                                            ' unless that dot is at position 1, and then keeps
                                            ' 10 characters. For example, "dd..MM.yyyy" (11
                                            ' characters) becomes "dd.MM.yyyy".
                                            If LInt_Pos > 1 Then LStr_Kurs_Datum = Left(LStr_Kurs_Datum, LInt_Pos - 1) & Mid(LStr_Kurs_Datum, LInt_Pos + 1, Len(LStr_Kurs_Datum) - LInt_Pos)
                                            LStr_Kurs_Datum = Left(LStr_Kurs_Datum, 10)
                                            LInt_Aktienart = 1
                                        End If
                                        LAktienKurs.PROVIDER = "AcidDenzer-FK3"
                                        LStr_Provider = LAktienKurs.PROVIDER
                                        LStr_Exchange = ""
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format1", LException, LException.Message, True, True, False)
                                    End Try

                                Case 3
                                    Try
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LStr_Kurs_Datum = LArr_Feld(0)
                                            LAktienKurs.WKN = LArr_Feld(1)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(3)))
                                            ' The split factor is read with Val alone, without
                                            ' Zahl_Wandel, unlike formats 71 to 74, and Val
                                            ' accepts only a dot as decimal point.
                                            LAktienKurs.SPLITTINGFAKTOR = Val(LArr_Feld(4))
                                            LInt_Aktienart = HelperModul.ConvertToInteger(LArr_Feld(5))
                                            LAktienKurs.PROVIDER = "FIMAN"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LInt_Protokoll_Index = 4
                                            LStr_Exchange = "geregelter Markt"
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format3", LException, LException.Message, True, True, False)
                                    End Try

                                Case 4
                                    Try
                                        LStr_Separator = vbTab
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(0)
                                            LAktienKurs.WKN = LArr_Feld(1)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LStr_Data = LArr_Feld(2)
                                            LStr_Kurs_Datum = HelperModul.Zahl_Wandel(LArr_Feld(3))
                                            ' Val of the converted date is 0 for an empty or
                                            ' non-numeric field, which falls back to today's
                                            ' date.
                                            If Val(LStr_Kurs_Datum) = 0 Then LStr_Kurs_Datum = Format(Now, "dd.MM.yyyy")
                                            LStr_Data = HelperModul.Zahl_Wandel(LArr_Feld(4))
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(5)))
                                            LInt_Aktienart = 1
                                            LInt_Protokoll_Index = 4
                                            LAktienKurs.PROVIDER = "ADIG_04/2000"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LStr_Exchange = "ADIG-Fonds"
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format4", LException, LException.Message, True, True, False)
                                    End Try

                                Case 5
                                    Try
                                        LStr_Separator = vbTab
                                        If InStr(1, LStr_Daten_Zeile, vbTab) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.KursOpen = Val(HelperModul.Zahl_Wandel(LArr_Feld(3)))
                                            LAktienKurs.KursHigh = Val(HelperModul.Zahl_Wandel(LArr_Feld(4)))
                                            LAktienKurs.KursLow = Val(HelperModul.Zahl_Wandel(LArr_Feld(5)))
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(6)))
                                            LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(7)))
                                            LInt_Aktienart = 0
                                            LAktienKurs.PROVIDER = "Stockquote-TAB"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LStr_Exchange = "geregelter Markt"
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format5", LException, LException.Message, True, True, False)
                                    End Try

                                Case 6
                                    Try
                                        LStr_Separator = ";"
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LStr_Data = LArr_Feld(1)
                                            LStr_Kurs_Datum = LArr_Feld(2)
                                            LAktienKurs.AKTIENFIRMA = ""
                                            LStr_Data = LArr_Feld(3)
                                            LStr_Data = LArr_Feld(4)
                                            LStr_Data = LArr_Feld(5)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(6)))
                                            LInt_Aktienart = 0
                                            LAktienKurs.PROVIDER = "Kursdaten24"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LStr_Exchange = "geregelter Markt"
                                            LInt_Protokoll_Index = 4
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format6", LException, LException.Message, True, True, False)
                                    End Try

                                Case 7
                                    Try
                                        LStr_Separator = ";"
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LInt_Protokoll_Index = 4
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.TICKER = LArr_Feld(3)
                                            LAktienKurs.ISIN = LArr_Feld(4)
                                            LInt_Kurstyp = KURSTYP.Tageskurse
                                            LStr_Exchange = LArr_Feld(5)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(6)))
                                            ' With only seven fields, reading index 7 throws
                                            ' after KursClose is already set. The price is still
                                            ' stored, with split factor 0, which is turned into
                                            ' 1 further down.
                                            LAktienKurs.SPLITTINGFAKTOR = Val(LArr_Feld(7))
                                            LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(8)))
                                            LInt_Aktienart = 0
                                            LAktienKurs.PROVIDER = "PFLEGE"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format7", LException, LException.Message, True, True, False)
                                    End Try

                                Case 71
                                    Try
                                        LStr_Separator = ";"
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LInt_Protokoll_Index = 4
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.TICKER = LArr_Feld(3)
                                            LAktienKurs.ISIN = LArr_Feld(4)
                                            LInt_Kurstyp = KURSTYP.Tageskurse
                                            LStr_Exchange = LArr_Feld(5)
                                            LStr_Aktienart = LArr_Feld(6)
                                            LInt_Aktienart = Aktien_Modul.Aktienart_Bestimmen(LStr_Aktienart)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(7)))
                                            LAktienKurs.SPLITTINGFAKTOR = Val(HelperModul.Zahl_Wandel(LArr_Feld(8)))
                                            LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(9)))
                                            LAktienKurs.PROVIDER = "PFLEGE"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format71", LException, LException.Message, True, True, False)
                                    End Try

                                Case 72
                                    Try
                                        LStr_Separator = ";"
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LInt_Protokoll_Index = 4
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.TICKER = LArr_Feld(3)
                                            LAktienKurs.ISIN = LArr_Feld(4)
                                            LInt_Kurstyp = KURSTYP.Tageskurse
                                            LStr_Exchange = LArr_Feld(5)
                                            LStr_Aktienart = LArr_Feld(6)
                                            LInt_Aktienart = Aktien_Modul.Aktienart_Bestimmen(LStr_Aktienart)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(7)))
                                            LAktienKurs.SPLITTINGFAKTOR = Val(HelperModul.Zahl_Wandel(LArr_Feld(8)))
                                            LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(9)))
                                            ' Currency, surcharge and info are taken as raw
                                            ' text, without Zahl_Wandel.
                                            LAktienKurs.Waehrung = LArr_Feld(10)
                                            LAktienKurs.Ausgabeaufschlag = LArr_Feld(11)
                                            LAktienKurs.Info = LArr_Feld(12)
                                            LAktienKurs.PROVIDER = "PFLEGE"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format72", LException, LException.Message, True, True, False)
                                    End Try

                                Case 73
                                    Try
                                        LStr_Separator = ";"
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LInt_Protokoll_Index = 4
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.TICKER = LArr_Feld(3)
                                            LAktienKurs.ISIN = LArr_Feld(4)
                                            LInt_Kurstyp = KURSTYP.Tageskurse
                                            LStr_Exchange = LArr_Feld(5)
                                            LStr_Aktienart = LArr_Feld(6)
                                            LInt_Aktienart = Aktien_Modul.Aktienart_Bestimmen(LStr_Aktienart)
                                            LAktienKurs.KursOpen = Val(HelperModul.Zahl_Wandel(LArr_Feld(7)))
                                            LAktienKurs.KursHigh = Val(HelperModul.Zahl_Wandel(LArr_Feld(8)))
                                            LAktienKurs.KursLow = Val(HelperModul.Zahl_Wandel(LArr_Feld(9)))
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(10)))
                                            LAktienKurs.SPLITTINGFAKTOR = Val(HelperModul.Zahl_Wandel(LArr_Feld(11)))
                                            LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(12)))
                                            LAktienKurs.Waehrung = LArr_Feld(13)
                                            LAktienKurs.Ausgabeaufschlag = LArr_Feld(14)
                                            LAktienKurs.Info = LArr_Feld(15)
                                            LAktienKurs.PROVIDER = "PFLEGE"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format73", LException, LException.Message, True, True, False)
                                    End Try

                                Case 74
                                    Try
                                        LStr_Separator = ";"
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LInt_Protokoll_Index = 4
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.TICKER = LArr_Feld(3)
                                            LAktienKurs.ISIN = LArr_Feld(4)
                                            LInt_Kurstyp = KURSTYP.Tageskurse
                                            LStr_Exchange = LArr_Feld(5)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(6)))
                                            LAktienKurs.SPLITTINGFAKTOR = Val(HelperModul.Zahl_Wandel(LArr_Feld(7)))
                                            LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(8)))
                                            LAktienKurs.Waehrung = LArr_Feld(9)
                                            LAktienKurs.PROVIDER = "PFLEGE"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format74", LException, LException.Message, True, True, False)
                                    End Try

                                Case 8
                                    Try
                                        LStr_Separator = ","
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LInt_Protokoll_Index = 1
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(2)
                                            LAktienKurs.KursOpen = Val(HelperModul.Zahl_Wandel(LArr_Feld(3)))
                                            LAktienKurs.KursHigh = Val(HelperModul.Zahl_Wandel(LArr_Feld(4)))
                                            LAktienKurs.KursLow = Val(HelperModul.Zahl_Wandel(LArr_Feld(5)))
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(6)))
                                            LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(7)))
                                            LInt_Aktienart = 0
                                            LAktienKurs.PROVIDER = "Stocks3-CSV"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LStr_Exchange = "geregelter Markt"
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format8", LException, LException.Message, True, True, False)
                                    End Try

                                Case 9
                                    Try
                                        LStr_Separator = ","
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LInt_Protokoll_Index = 1
                                            LAktienKurs.AKTIENFIRMA = ""
                                            LAktienKurs.KursOpen = Val(HelperModul.Zahl_Wandel(LArr_Feld(2)))
                                            LAktienKurs.KursHigh = Val(HelperModul.Zahl_Wandel(LArr_Feld(3)))
                                            LAktienKurs.KursLow = Val(HelperModul.Zahl_Wandel(LArr_Feld(4)))
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(5)))
                                            LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(6)))
                                            LInt_Aktienart = 0
                                            LAktienKurs.PROVIDER = "Stocks3-CSV"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LStr_Exchange = "geregelter Markt"
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format9", LException, LException.Message, True, True, False)
                                    End Try

                                Case 1011
                                    Try
                                        LStr_Separator = ","
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LStr_Kurs_Datum = LArr_Feld(1)
                                            LInt_Protokoll_Index = 1
                                            LStr_Data = LArr_Feld(2)
                                            LAktienKurs.AKTIENFIRMA = ""
                                            LAktienKurs.KursOpen = Val(HelperModul.Zahl_Wandel(LArr_Feld(3)))
                                            LAktienKurs.KursHigh = Val(HelperModul.Zahl_Wandel(LArr_Feld(4)))
                                            LAktienKurs.KursLow = Val(HelperModul.Zahl_Wandel(LArr_Feld(5)))
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(6)))
                                            LAktienKurs.Umsatz = 0
                                            LInt_Aktienart = 0
                                            LAktienKurs.PROVIDER = "MetaStock-CSV"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LStr_Exchange = "geregelter Markt"
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format1011", LException, LException.Message, True, True, False)
                                    End Try

                                Case 12
                                    Try
                                        LStr_Separator = ";"
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.WKN = LArr_Feld(0)
                                            LInt_Kurstyp = KURSTYP.Intradaykurse
                                            LAktienKurs.ISIN = ""
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(1)
                                            LStr_Data = LArr_Feld(2)
                                            LStr_Kurs_Datum = LArr_Feld(3)
                                            LStr_Data = LArr_Feld(4)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(5)))
                                            LAktienKurs.Umsatz = 0
                                            LAktienKurs.KursOpen = 0
                                            LAktienKurs.KursHigh = 0
                                            LAktienKurs.KursLow = 0
                                            LInt_Aktienart = 1
                                            LInt_Protokoll_Index = 3
                                            LAktienKurs.PROVIDER = "ComInvest"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LStr_Exchange = "ComInvest-Fonds"
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format12", LException, LException.Message, True, True, False)
                                    End Try

                                Case 13
                                    Try
                                        LStr_Separator = ","
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            ' Format 13 carries no name or WKN; the caller's
                                            ' LStr_Kennung identifies the series. With an empty
                                            ' LStr_Kennung every price is zeroed, so the line is
                                            ' never stored.
                                            LAktienKurs.IntradayYahoo = LStr_Kennung
                                            If LAktienKurs.IntradayYahoo <> "" Then
                                                LStr_Kurs_Datum = LArr_Feld(0)
                                                LAktienKurs.KursOpen = Val(HelperModul.Zahl_Wandel(LArr_Feld(1)))
                                                LAktienKurs.KursHigh = Val(HelperModul.Zahl_Wandel(LArr_Feld(2)))
                                                LAktienKurs.KursLow = Val(HelperModul.Zahl_Wandel(LArr_Feld(3)))
                                                LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(4)))
                                                LAktienKurs.Umsatz = Val(HelperModul.Zahl_Wandel(LArr_Feld(5)))
                                                LAktienKurs.AKTIENFIRMA = ""
                                                LAktienKurs.IntradayYahoo = LStr_Kennung
                                                LInt_Kurstyp = KURSTYP.Forex_Intraday
                                                LAktienKurs.WKN = ""
                                                LInt_Aktienart = 1
                                                LInt_Protokoll_Index = 5
                                                LAktienKurs.PROVIDER = "Yahoo"
                                                LStr_Provider = LAktienKurs.PROVIDER
                                                LStr_Exchange = "geregelter Markt"
                                            Else
                                                LAktienKurs.DATUM = 0
                                                LAktienKurs.KursOpen = 0
                                                LAktienKurs.KursHigh = 0
                                                LAktienKurs.KursLow = 0
                                                LAktienKurs.KursClose = 0
                                                LAktienKurs.Umsatz = 0
                                                LAktienKurs.AKTIENFIRMA = ""
                                                LAktienKurs.IntradayYahoo = ""
                                                LAktienKurs.WKN = ""
                                                LInt_Aktienart = 1
                                                LInt_Protokoll_Index = 5
                                                LAktienKurs.PROVIDER = "Yahoo"
                                                LStr_Provider = LAktienKurs.PROVIDER
                                                LStr_Exchange = "geregelter Markt"
                                            End If
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format13", LException, LException.Message, True, True, False)
                                    End Try

                                Case 14
                                    Try
                                        LStr_Separator = ";"
                                        If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                            Dim LArr_Feld() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                            LAktienKurs.AKTIENFIRMA = LArr_Feld(0)
                                            LAktienKurs.ISIN = LArr_Feld(1)
                                            LInt_Kurstyp = KURSTYP.Tageskurse
                                            LAktienKurs.WKN = LArr_Feld(2)
                                            LStr_Data = LArr_Feld(3)
                                            LStr_Data = LArr_Feld(4)
                                            LStr_Kurs_Datum = LArr_Feld(5)
                                            LStr_Data = LArr_Feld(6)
                                            LAktienKurs.KursClose = Val(HelperModul.Zahl_Wandel(LArr_Feld(7)))
                                            LAktienKurs.Umsatz = 0
                                            LAktienKurs.KursOpen = 0
                                            LAktienKurs.KursHigh = 0
                                            LAktienKurs.KursLow = 0
                                            LInt_Aktienart = 1
                                            LInt_Protokoll_Index = 4
                                            LAktienKurs.PROVIDER = "ComInvest-Web"
                                            LStr_Provider = LAktienKurs.PROVIDER
                                            LStr_Exchange = "ComInvest-Fonds"
                                        End If
                                    Catch LException As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2_Format14", LException, LException.Message, True, True, False)
                                    End Try
                            End Select

                            LAktienName = New FIMANAktienName
                            LAktienName.WKN = LAktienKurs.WKN
                            LAktienName.ISIN = LAktienKurs.ISIN
                            LAktienName.TICKER = LAktienKurs.TICKER
                            LAktienName.AKTIE = LAktienKurs.AKTIENFIRMA
                            LAktienName.SPLITTINGFAKTOR = LAktienKurs.SPLITTINGFAKTOR
                            ' The master-data type stays 0 here; the type read from the file
                            ' reaches creation separately as LInt_Aktienart.
                            LAktienName.AKTIENART = 0

                            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, Helper.Trim(LStr_Kurs_Datum) & " " & LAktienKurs.WKN & " " & LAktienKurs.AKTIENFIRMA, Li_Prozent, Protokoll)

                            ' Val returns 0 for text it can't read, so a missing or unreadable
                            ' close price keeps the line out of both price storage and
                            ' creation. Storing needs a positive price, while creation below
                            ' also runs for a negative one.
                            If LAktienKurs.KursClose <> 0 Then
                                ' The date comes from LStr_Kurs_Datum, checked by
                                ' Helper.DatumsPruefung using LInt_Protokoll_Index. Both are
                                ' declared outside the loop, so a format or line that doesn't
                                ' set them uses whatever an earlier line left; the index
                                ' starts at 0. Format 1 keeps the date read with CDate from
                                ' field 11.
                                If MInt_Format <> 1 Then LAktienKurs.KursDatum = Helper.DatumsPruefung(LInt_Protokoll_Index, LStr_Kurs_Datum)
                                LAktienKurs.DATUM = LAktienKurs.KursDatum.ToOADate()
                                ' LDat_Kurs starts at the Date default, so the first valid
                                ' price date always becomes the newest. After that, only later
                                ' dates replace it.
                                If LAktienKurs.KursDatum > LDat_Kurs Then
                                    LDat_Kurs = LAktienKurs.KursDatum
                                    LStr_Letztes_Datum = Format(LDat_Kurs, "dd.MM.yyyy")
                                End If

                                If LAktienKurs.DATUM <> 0 Then
                                    If LAktienKurs.KursClose > 0 Then
                                        ' LAktienName took its split factor from this record
                                        ' above, so this copies the parsed value back. A 0,
                                        ' from a format without a factor or an unreadable one,
                                        ' becomes 1.
                                        LAktienKurs.SPLITTINGFAKTOR = LAktienName.SPLITTINGFAKTOR
                                        If LAktienKurs.SPLITTINGFAKTOR = 0 Then LAktienKurs.SPLITTINGFAKTOR = 1
                                        ' The factor depends only on Help.Waehrung_Nr, so
                                        ' every line of one run gets the same value.
                                        LAktienKurs.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)
                                        ' A format whose file names no currency gives the quote
                                        ' its security's, which the price lookups ask for.
                                        If LAktienKurs.Waehrung = "" Then LAktienKurs.Waehrung = Waehrung_Wertpapier(LAktienKurs.WKN, LSQLServer)

                                        ' These come from LAktienName, which is built from
                                        ' this line alone, not read from the database.
                                        Dim TYPE_Akt_MAXMIN_tmp As Aktien_Modul.TYPE_AKTIEN_MAXMIN
                                        TYPE_Akt_MAXMIN_tmp.MAX52_Wert = LAktienName.MAX52
                                        TYPE_Akt_MAXMIN_tmp.MAX52_Datum = LAktienName.DATUM_MAX
                                        TYPE_Akt_MAXMIN_tmp.MIN52_Wert = LAktienName.MIN52
                                        TYPE_Akt_MAXMIN_tmp.MIN52_Datum = LAktienName.DATUM_MIN

                                        Try
                                            ' Import_Kurs returning True counts the line in
                                            ' LInt_Kurse. An exception is reported and the loop
                                            ' goes on with the next line.
                                            If Import_Kurs(LAktienName, LAktienKurs, LInt_Kurstyp, LBoo_Kurse_ueberschreiben, Protokoll, TYPE_Akt_MAXMIN_tmp, LSQLServer) Then LInt_Kurse += 1
                                        Catch LException As Exception
                                            Fehler.Anzeige("ERROR", "Import_Methode2.4", LException, LException.Message, True, True, False)
                                        End Try
                                    End If

                                    If Aktien_Modul.GBoo_Import_NeuAnlage Then
                                        Dim LAktienName_Suche As New FIMANAktienName
                                        Try
                                            ' Format 3 looks for an existing security by name,
                                            ' WKN and ISIN; all other formats search the line's
                                            ' WKN with Aktienname_readSuchtext.
                                            ' A new security is created only when the lookup
                                            ' returns Nothing. If the lookup throws,
                                            ' LAktienName_Suche keeps the instance made with
                                            ' New, so nothing is created.
                                            If MInt_Format < 3 Or MInt_Format >= 4 Then
                                                LAktienName_Suche = Aktien_Modul.Aktienname_readSuchtext(LAktienKurs.WKN, LSQLServer)
                                            ElseIf MInt_Format = 3 Then
                                                LAktienName_Suche = Aktien_Modul.Aktienname_readAktie(LAktienKurs.AKTIENFIRMA, LAktienKurs.WKN, LAktienKurs.ISIN, LSQLServer)
                                            End If
                                        Catch LException As Exception
                                            Fehler.Anzeige("ERROR", "Import_Methode2.3", LException, LException.Message, True, True, False)
                                        End Try

                                        If LAktienName_Suche Is Nothing Then
                                            Try
                                                Aktien_Modul.AktienStamm_NeuAnlage(LAktienName, LAktienKurs, LStr_Exchange, LInt_Aktienart, Protokoll, LSQLServer)
                                            Catch LException As Exception
                                                Fehler.Anzeige("ERROR", "Import_Methode2.6", LException, LException.Message, True, True, False)
                                            End Try
                                        End If
                                    End If
                                End If
                            End If

                        ElseIf LBoo_Aenderungsbeginn Then
                            ' Maintenance lines are handled only for formats 7 and 71. For any
                            ' other format, lines between *ÄNDERUNGBEGINN* and *ÄNDERUNGENDE*
                            ' are read and ignored. The field order is value name (used in
                            ' messages), source column, source value, target column, target
                            ' value.
                            If MInt_Format = 7 Or MInt_Format = 71 Then
                                LStr_Separator = ";"
                                If InStr(1, LStr_Daten_Zeile, LStr_Separator) > 0 Then
                                    Dim LArr_Pflege() As String = LStr_Daten_Zeile.Split(Char.Parse(LStr_Separator))
                                    ' These five variables are declared outside the loop, so a
                                    ' maintenance line without ";" reuses the previous line's
                                    ' values and repeats its update.
                                    LStr_Pflege_Wertname = LArr_Pflege(0)
                                    LStr_Feldname_1 = LArr_Pflege(1)
                                    LStr_Pflege_1 = LArr_Pflege(2)
                                    LStr_feldname_2 = LArr_Pflege(3)
                                    LStr_Pflege_2 = LArr_Pflege(4)
                                    LInt_Aktienart = 0
                                    LInt_Protokoll_Index = 4
                                    LAktienKurs.PROVIDER = "PFLEGE"
                                    LStr_Provider = LAktienKurs.PROVIDER
                                    LStr_Exchange = "geregelter Markt"
                                End If

                                Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, Helper.Trim(LStr_Kurs_Datum) & " Der Wert " & LStr_Pflege_Wertname & " wird gepflegt", Li_Prozent, Protokoll)
                                Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, Helper.Trim(LStr_Kurs_Datum) & " Der Wert " & LStr_Pflege_Wertname & " wird gepflegt", AgentenSpeakIcons.Information)

                                ' Both values must be non-empty; otherwise the line ends after
                                ' the messages above without any change.
                                If LStr_Pflege_1 <> "" And LStr_Pflege_2 <> "" Then
                                    Dim LBoo_Zielfeld_vorhanden As Boolean = False
                                    Dim LBoo_Quellfeld_vorhanden As Boolean = False
                                    ' The loop runs 0 To Aktien_Datenfelder_Anzahl inclusive,
                                    ' so Anzahl is used as the last index. Both column names
                                    ' must match an entry whose table is AKTIEN.
                                    For LInt_Lauf = 0 To FIMANDatenbank.Aktien_Datenfelder_Anzahl
                                        If LStr_feldname_2 = FIMANDatenbank.Aktien_Datenfelder_Name(LInt_Lauf).Spalte And FIMANDatenbank.Aktien_Datenfelder_Name(LInt_Lauf).Tabelle = "AKTIEN" Then LBoo_Zielfeld_vorhanden = True
                                        If LStr_Feldname_1 = FIMANDatenbank.Aktien_Datenfelder_Name(LInt_Lauf).Spalte And FIMANDatenbank.Aktien_Datenfelder_Name(LInt_Lauf).Tabelle = "AKTIEN" Then LBoo_Quellfeld_vorhanden = True
                                    Next

                                    If LBoo_Zielfeld_vorhanden And LBoo_Quellfeld_vorhanden Then
                                        Dim LAktienName_Pflege As New FIMANAktienName
                                        ' The record is found where the source column holds
                                        ' the source value. The target column then gets the
                                        ' target value, with that column's length from
                                        ' SpaltenLaenge_ermitteln passed along.
                                        LAktienName_Pflege = Aktien_Modul.Aktienname_readQUELLDB(LStr_Feldname_1, LStr_Pflege_1, LSQLServer)
                                        If LAktienName_Pflege IsNot Nothing Then
                                            Dim LInt_Spaltenlaenge As Integer = FIMANAktienName.SpaltenLaenge_ermitteln(LStr_feldname_2)
                                            ' Only a record with NR above 0 is changed;
                                            ' otherwise the same warning as for a failed update
                                            ' is logged.
                                            If LAktienName_Pflege.NR > 0 Then
                                                If Not Aktien_Modul.AktienStamm_aendern_nachFelder(LAktienName_Pflege, LStr_feldname_2, LStr_Pflege_2, LInt_Spaltenlaenge, LSQLServer) Then
                                                    Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, Helper.Trim(LStr_Kurs_Datum) & " " & LAktienKurs.AKTIENFIRMA & " Fehler: Stammdaten konnten nicht geplegt werden.", AgentenSpeakIcons.Warnung)
                                                Else
                                                    Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Das Datenfeld " & LStr_Feldname_1 & " mit dem Feld " & LStr_feldname_2 & " wurde geändert.", AgentenSpeakIcons.Information)
                                                End If
                                            Else
                                                Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, Helper.Trim(LStr_Kurs_Datum) & " " & LAktienKurs.AKTIENFIRMA & " Fehler: Stammdaten konnten nicht geplegt werden.", AgentenSpeakIcons.Warnung)
                                            End If
                                        End If
                                    Else
                                        Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Das Datenfeld " & LStr_feldname_2 & " ist nicht vorhanden.", AgentenSpeakIcons.Warnung)
                                        Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Das Datenfeld " & LStr_Feldname_1 & " ist nicht vorhanden.", AgentenSpeakIcons.Warnung)
                                        Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Bitte führen Sie ein Programmupdate durch.", AgentenSpeakIcons.Warnung)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Loop

            Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Von " & LInt_Gesamt_Anzahl.ToString() & " Datensätzen, wurden " & LInt_Kurse.ToString() & " eingelesen", AgentenSpeakIcons.Information)
            Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Von " & LInt_Gesamt_Anzahl.ToString() & " Datensätzen, wurden " & LInt_Kurse.ToString() & " eingelesen", AgentenSpeakIcons.Information)

            LDou_Ende_Zeit = Now.ToOADate()
            ' Both times are OLE Automation dates counted in days, so the difference is a
            ' fraction of a day. FromOADate turns it into a time of day for formatting: 0.0625
            ' days shows as 1:30:00. A run longer than 24 hours wraps, because "H" holds only
            ' the hours of one day.
            LDou_Dauer_Zeit = LDou_Ende_Zeit - MDou_Beginn_Zeit
            Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Importdauer: " & Format(DateTime.FromOADate(LDou_Dauer_Zeit), "H:mm:ss"), AgentenSpeakIcons.Information)
            Aktien_Modul.Hauptprotokoll_anzeigen("Import-Methode2", Protokoll, "Datenimport METHODE-2 ist beendet ...", AgentenSpeakIcons.Information)

            ' Val of the "dd.MM.yyyy" text is above 0 once a date was found; an empty text
            ' gives 0 and nothing is saved. DateValue parses with the current culture. The
            ' date is saved as the OA day number in text form, together with the provider of
            ' the last parsed line.
            If Val(LStr_Letztes_Datum) > 0 Then
                If LBoo_Protokoll_sichern Then
                    Dim LStr_Datum_Protokoll As String = DateValue(LStr_Letztes_Datum).ToOADate().ToString()
                    Aktien_Modul.Protokoll_sichern_letzter_Import(LvGitter_ImportListe, LStr_Provider, LStr_Datum_Protokoll, True, LSQLServer, 2)
                End If
            End If

        Catch LException As Exception
            Fehler.Anzeige("ERROR", "Import_Methode2.1", LException, LException.Message, True, True, False)
        Finally
            ' The run state is reset on a normal end, a cancel and an error alike.
            HelperModul.GBoo_Berechnung_läuft = False
            Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
            ' Datei muss IMMER geschlossen werden, sonst alle nachfolgenden importsequenzen
            ' GESPERRT
            '   "Prozess kann nicht auf die Datei zugreifen, da die Datei von einem anderen Prozess verwendet wird"
            If LBoo_Datei_gesperrt Then Unlock(Lint_Datei)
            ' This runs in Finally, so the file is closed on a normal end, a cancel and an
            ' error alike.
            FileClose(Lint_Datei)
        End Try
    End Sub

End Module
