Imports System.IO
Imports FIMAN.BetriebssystemFestellen
Imports FIMAN.Import_Modul

Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Reads a 14-column file into a list of quotes without touching the database. A missing file
    ''' gives an empty list. After an exception the rows collected so far are still returned.
    ''' </summary>
    Public Function Import_Pimco_Liste(LStr_File_Name As String, LStr_Anbieter As String, LDat_letztes_ImportDatum As Date, LBoo_EOD As Boolean, Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)
        Dim LList_importierte_Daten_ As New List(Of FIMANAktienKurs)
        Dim LInt_Zeilen_Nr As Integer = 0
        Dim LInt_SpaltenGes_Fehler_Nr As Integer = 0
        Dim LInt_Spalten_Fehler_Nr As Integer = 0
        If File.Exists(LStr_File_Name) Then
            Dim LSR_EinleseReader As StreamReader = Nothing
            Try
                'Datei wird zeilenweise eingelesen
                LSR_EinleseReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LStr_ReadLine As String = String.Empty
                ' An empty file ends the loop at once. The Amundi imports then send the error
                ' mail.
                While LSR_EinleseReader.EndOfStream = False
                    Dim LBoo_Kurs_korrekt As Boolean = True
                    ' Quotes are removed, not parsed. A semicolon inside a quoted field still
                    ' splits the line and changes the column count.
                    LStr_ReadLine = LSR_EinleseReader.ReadLine.Replace(ControlChars.Quote, "")
                    ' Lines without a separator, such as blank lines, are skipped and not counted
                    ' as column errors.
                    If LStr_ReadLine.IndexOf(";") >= 0 Then
                        Dim LStr_Spalten_Array As String() = LStr_ReadLine.Split(Char.Parse(";"))
                        ' Fourteen columns: name 0, ISIN 1, currency 3, date 7, price 8.
                        If LStr_Spalten_Array.Length = 14 Then
                            ' The number goes up before the row is validated, so dropped rows
                            ' leave gaps in NR.
                            LInt_Zeilen_Nr += 1
                            Dim LCls_Kurs As New FIMANAktienKurs
                            With LCls_Kurs
                                'Zahlen einlesen
                                .NR = LInt_Zeilen_Nr
                                Dim LStr_EndeDate As String = Datumscheck(LStr_Spalten_Array(7))
                                If Date.TryParse(LStr_EndeDate, .KursDatum) = False Then LBoo_Kurs_korrekt = False
                                .AKTIENFIRMA = LStr_Spalten_Array(0)
                                .ISIN = LStr_Spalten_Array(1)
                                Dim LStr_Gebuehr As String = PunktUmwandlung(LStr_Spalten_Array(8))
                                If Double.TryParse(LStr_Gebuehr, .KursClose) = False Then LBoo_Kurs_korrekt = False
                                .KursOpen = 0
                                .KursHigh = 0
                                .KursLow = 0
                                .Umsatz = 0
                                .WKN = ""
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                ' As in the other imports, the factor depends on the currency
                                ' column of the row.
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LStr_Spalten_Array(3), Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = LStr_Anbieter
                                .Waehrung = LStr_Spalten_Array(3)
                                ' Rows with an unparsable date or price are dropped without a log
                                ' entry.
                                If LBoo_Kurs_korrekt = True Then
                                    ' DATUM holds the OLE Automation form of the date, a Double
                                    ' counting days.
                                    .DATUM = .KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    LList_importierte_Daten_.Add(LCls_Kurs)
                                End If
                            End With
                        Else
                            ' Only this import logs each bad line as it is read. The other imports
                            ' report only the summary after the loop.
                            Hauptprotokoll_anzeigen("Import-Pimco", Protokoll,
                                                    "Die Spalten-Zahl (" & LStr_Anbieter & ") hat sich geändert: " & LStr_Spalten_Array.Length.ToString, AgentenSpeakIcons.Caution)
                            LInt_SpaltenGes_Fehler_Nr += 1
                            ' Only the most recent wrong column count is kept for the summary, not
                            ' each distinct count.
                            LInt_Spalten_Fehler_Nr = LStr_Spalten_Array.Length
                        End If
                    End If
                End While
                ' Called after the loop with the total number of bad lines and the last bad column
                ' count.
                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenGes_Fehler_Nr, 10, LInt_Spalten_Fehler_Nr, "Pimco_Liste", LStr_File_Name, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Internet_Kurs_Modul:Import_Pimco_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If LSR_EinleseReader IsNot Nothing Then LSR_EinleseReader.Close()
            End Try
        End If
        Return LList_importierte_Daten_
    End Function

    ''' <summary>
    ''' Reads a fund price file with 6 or 7 columns and writes the accepted rows to the database.
    ''' Returns True once any 6- or 7-column row was read, even if its price failed to parse or the
    ''' database step later throws. Errors are reported and never rethrown.
    ''' </summary>
    Public Function Import_AmundiETF(LStr_File_Name As String, LDat_letztes_ImportDatum As Date,
                                     Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster,
                                     LBoo_Kurse_ueberschreiben As Boolean,
                                     LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean,
                                     LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Aktienkurse_importiert As Boolean = False
        Dim LInt_DatumsNr_fuerDatumsAuswahl As Integer = 1
        ' Every row gets this date. No column of the file is read for the date.
        Dim LDat_DatumAusDatei As Date = DatumsPruefung(LInt_DatumsNr_fuerDatumsAuswahl, LeftS(RightS(LStr_File_Name, 12), 8))
        Dim LStr_Trennzeichen As String
        Dim LInt_AnzahlZeilen As Integer
        Dim LInt_SpaltenGes_Fehler_Nr As Integer = 0
        Dim LInt_Spalten_Fehler_Nr As Integer = 0
        ' These global flags stay set after the method returns. Nothing here resets them.
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.TASK Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten           'Soll nur aktualisieren, es sei den, der Benutzer will eine Übernahme ohne Neuanlage
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        ' The import table and the database step use this short name. The rows set their own
        ' PROVIDER below.
        Dim LStr_AnbieterKurzname As String = "Pioneer-Web"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        Dim LInt_Kursanzahl_Nr As Integer
        Dim LBoo_Kurs_importiert As Boolean
        ' This module-level field is shared by all imports, and each import overwrites it when it
        ' starts.
        MDou_Beginn_Zeit = Now.ToOADate
        LStr_Trennzeichen = ";"
        LInt_AnzahlZeilen = 0
        LBoo_Kurs_importiert = False
        ' The outer handler catches failures in the progress display or in table creation, before
        ' the file is opened. The inner handler covers reading and the database step.
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDT_Import As DataTable = FIMANAktienKurs.CreateImportTable(LStr_AnbieterKurzname)
            Dim LStr_Zeile As String
            Dim LSR_EinleseReader As StreamReader = Nothing
            Dim LCls_Kurse_aus_Datei As FIMANAktienKurs
            ' The Finally closes the reader even when parsing or the database step throws.
            Try
                'Datei wird zeilenweise eingelesen
                LSR_EinleseReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LStr_Zeile = String.Empty
                Dim LBoo_Kurs_korrekt As Boolean
                While LSR_EinleseReader.EndOfStream = False
                    LBoo_Kurs_korrekt = True
                    LStr_Zeile = LSR_EinleseReader.ReadLine.Replace(ControlChars.Quote, "") 'nach jeder Zeile 
                    If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then
                        Dim LStr_Datei_Spalten_Array_ As String() = LStr_Zeile.Split(CType(LStr_Trennzeichen, Char))
                        ' The count goes up for every line with a separator, before the column
                        ' check, so rejected lines are included. This count is later passed on as
                        ' the number of quotes.
                        LInt_AnzahlZeilen += 1
                        ' Six columns: name 0, ISIN 1, currency 2, price 3.
                        If LStr_Datei_Spalten_Array_.Length = 6 Then
                            LCls_Kurse_aus_Datei = New FIMANAktienKurs
                            With LCls_Kurse_aus_Datei
                                .NR = LInt_AnzahlZeilen                                                               'Nummer
                                .AKTIENFIRMA = LStr_Datei_Spalten_Array_(0)                                           'Produktname / Aktienfirma 
                                .ISIN = LStr_Datei_Spalten_Array_(1)                                                  'ISIN
                                .WKN = ""                                                                             'WKN
                                .Waehrung = LStr_Datei_Spalten_Array_(2)                                              'Währung
                                .KursDatum = LDat_DatumAusDatei                                                       'Datum
                                ' Assumes "," as the decimal separator: every point is removed
                                ' together with "?" and "€", so "1.234,56 €" parses as 1234.56
                                ' under a comma-decimal culture, but "12.50" would become 1250.
                                Dim LStr_Kurswert As String = LStr_Datei_Spalten_Array_(3).Replace(".", "").Replace("?", "").Replace("€", "")
                                If Double.TryParse(LStr_Kurswert, .KursClose) = False Then LBoo_Kurs_korrekt = False  'Kurs
                                .KursOpen = 0                                                                         'Kurs Eröffnung
                                .KursHigh = 0                                                                         'Kurs Hoch
                                .KursLow = 0                                                                          'Kurs Tief
                                .Umsatz = 0                                                                           'Volumen/Umsatz
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                ' The factor depends on the currency of the row, so Waehrung must
                                ' be set before this line.
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(.Waehrung, Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = "AmundiETF"
                                If LBoo_Kurs_korrekt = True Then
                                    .DATUM = .KursDatum.ToOADate
                                    ' The running last-import date is updated only from accepted
                                    ' rows.
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    ' The returned table replaces the local one, so later rows and
                                    ' the database step use whatever UebernahmeKurs returns.
                                    LDT_Import = .UebernahmeKurs(LDT_Import)
                                    LBoo_Kurs_importiert = True
                                End If
                                ' This is set outside the validity check, so a row whose price
                                ' failed to parse still makes the function return True.
                                LBoo_Aktienkurse_importiert = True
                            End With
                        ElseIf LStr_Datei_Spalten_Array_.Length = 7 Then
                            LCls_Kurse_aus_Datei = New FIMANAktienKurs
                            With LCls_Kurse_aus_Datei
                                .NR = LInt_AnzahlZeilen                                                               'Nummer
                                .AKTIENFIRMA = LStr_Datei_Spalten_Array_(0)                                           'Produktname        / Aktienfirma 
                                .ISIN = LStr_Datei_Spalten_Array_(1)                                                  'ISIN
                                .WKN = ""                                                                             'WKN
                                .Waehrung = LStr_Datei_Spalten_Array_(2)                                              'Währung
                                .KursDatum = LDat_DatumAusDatei                                                       'Datum
                                Dim LStr_Kurswert As String = LStr_Datei_Spalten_Array_(3).Replace(".", "").Replace("?", "").Replace("€", "")
                                If Double.TryParse(LStr_Kurswert, .KursClose) = False Then LBoo_Kurs_korrekt = False  'Kurs
                                .KursOpen = 0                                                                         'Kurs Eröffnung
                                .KursHigh = 0                                                                         'Kurs Hoch
                                .KursLow = 0                                                                          'Kurs Tief
                                .Umsatz = 0                                                                           'Volumen/Umsatz
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(.Waehrung, Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = "AmundiETF"
                                If LBoo_Kurs_korrekt = True Then
                                    .DATUM = .KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    LDT_Import = .UebernahmeKurs(LDT_Import)
                                    LBoo_Kurs_importiert = True
                                End If
                                LBoo_Aktienkurse_importiert = True
                            End With
                        Else
                            LInt_SpaltenGes_Fehler_Nr += 1
                            LInt_Spalten_Fehler_Nr = LStr_Datei_Spalten_Array_.Length
                        End If
                    End If
                End While

                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenGes_Fehler_Nr, 10, LInt_Spalten_Fehler_Nr, "Amundi", LStr_File_Name, Protokoll)
                ' The database step runs only if at least one row was accepted. Otherwise an error
                ' mail is sent.
                If LBoo_Kurs_importiert = True Then
                    LInt_Kursanzahl_Nr = LInt_AnzahlZeilen
                    ' DatumsPruefung is applied only after all rows are read, so it sees the
                    ' latest date from the whole file.
                    LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                    Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                    Dim LStr_SQLCommandKursEinspielen As String = FIMANAktienKurs.SQLCommandISIN
                    Import_KurseDataTable(LStr_SQLCommandKursEinspielen, LBoo_Kurs_importiert, LInt_ImportFenster, Protokoll,
                                        LDT_Import, LvGitter_ImportListe, LInt_Kursanzahl_Nr, LStr_File_Name,
                                        LStr_AnbieterKurzname, LDat_letztes_ImportDatum, LSQLServer)
                Else
                    ' The subject carries the current time in the form "dd.MM.yyyy  HH:mm", with
                    ' two spaces.
                    Dim LStr_BetreffTeil_Datenimport_vom As String = Konstanten.Programmname & "-Datenimport-Fehler " &
                        Format(Now, "dd.MM.yyyy  HH:mm")
                    ' LStr_Zeile still holds the last line read, already stripped of quotes, or ""
                    ' for an empty file.
                    Dim LStr_BodyText As String = "Die Datei konnte nicht importiert werden (Amundi) (" & LStr_File_Name & ") " & LStr_Zeile
                    Mail_versenden_allgemein(LStr_BetreffTeil_Datenimport_vom, LStr_BodyText)
                End If
            Catch ex As Exception
                ' The error is shown and swallowed. The caller only sees the return value.
                Fehler.Anzeige("ERROR", "Import_Amundi_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If LSR_EinleseReader IsNot Nothing Then LSR_EinleseReader.Close()
            End Try
        Catch ex As Exception
            LBoo_Kurs_importiert = False
            Fehler.Anzeige("ERROR", "Import_Pioneer_Einlesen3", ex, ex.Message, True, True, False)
        End Try

        Return LBoo_Aktienkurse_importiert
    End Function

    ''' <summary>
    ''' Import AMundi AT0000A29PP9 EZ Fund
    ''' </summary>
    Public Sub Import_Amundi(LStr_File_Name As String, LDat_letztes_ImportDatum As Date,
                             Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster,
                             LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView,
                             LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        Dim LStr_Trennzeichen As String
        Dim LInt_AnzahlZeilen As Integer
        Dim LInt_SpaltenGes_Fehler_Nr As Integer = 0
        Dim LInt_Spalten_Fehler_Nr As Integer = 0
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.TASK Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten   'Soll nur aktualisieren, es sei den, der Benutzer will eine Übernahme ohne Neuanlage
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Dim LStr_AnbieterKurzname As String = "Pioneer-Web"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        Dim LInt_Kursanzahl_Nr As Integer
        Dim LBoo_Kurs_importiert As Boolean
        MDou_Beginn_Zeit = Now.ToOADate
        LStr_Trennzeichen = ";"
        LInt_AnzahlZeilen = 0
        LBoo_Kurs_importiert = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDT_Import As DataTable = FIMANAktienKurs.CreateImportTable(LStr_AnbieterKurzname)
            Dim LStr_Zeile As String
            Dim LSR_EinleseReader As StreamReader = Nothing
            Dim LCls_Kurse_aus_Datei As FIMANAktienKurs
            Try
                'Datei wird zeilenweise eingelesen
                LSR_EinleseReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LStr_Zeile = String.Empty
                Dim LBoo_Kurs_korrekt As Boolean
                While LSR_EinleseReader.EndOfStream = False
                    LBoo_Kurs_korrekt = True
                    LStr_Zeile = LSR_EinleseReader.ReadLine.Replace(ControlChars.Quote, "") 'nach jeder Zeile 
                    If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then
                        Dim LStr_Datei_Spalten_Array_ As String() = LStr_Zeile.Split(CType(LStr_Trennzeichen, Char))
                        ' Every line with a separator is counted, including skipped and rejected
                        ' ones, and this total becomes the quote count passed to the database
                        ' step.
                        LInt_AnzahlZeilen += 1
                        ' Ten columns: name 0, ISIN 1, WKN 2, date 3, currency 4, price 6. Only
                        ' this layout passes the price through PunktUmwandlung.
                        If LStr_Datei_Spalten_Array_.Length = 10 Then
                            LCls_Kurse_aus_Datei = New FIMANAktienKurs
                            With LCls_Kurse_aus_Datei
                                .NR = LInt_AnzahlZeilen                                                       'Nummer
                                .AKTIENFIRMA = LStr_Datei_Spalten_Array_(0)                                   'Produktname        / Aktienfirma 
                                .ISIN = LStr_Datei_Spalten_Array_(1)                                          'ISIN
                                .WKN = LStr_Datei_Spalten_Array_(2)                                           'WKN
                                If Date.TryParse(LStr_Datei_Spalten_Array_(3), .KursDatum) = False Then LBoo_Kurs_korrekt = False  'Datum
                                .Waehrung = LStr_Datei_Spalten_Array_(4)                                      'Währung
                                Dim LStr_Kurswert As String = PunktUmwandlung(LStr_Datei_Spalten_Array_(6))
                                If Double.TryParse(LStr_Kurswert, .KursClose) = False Then LBoo_Kurs_korrekt = False 'Kurs
                                .KursOpen = 0                                                                 'Kurs Eröffnung
                                .KursHigh = 0                                                                 'Kurs Hoch
                                .KursLow = 0                                                                  'Kurs Tief
                                .Umsatz = 0                                                                   'Volumen/Umsatz
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(.Waehrung, Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = LStr_AnbieterKurzname
                                If LBoo_Kurs_korrekt = True Then
                                    .DATUM = .KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    LDT_Import = .UebernahmeKurs(LDT_Import)
                                    LBoo_Kurs_importiert = True
                                End If
                            End With
                        ElseIf LStr_Datei_Spalten_Array_.Length = 29 Then
                            LCls_Kurse_aus_Datei = New FIMANAktienKurs
                            With LCls_Kurse_aus_Datei
                                .NR = LInt_AnzahlZeilen                                                       'Nummer
                                .AKTIENFIRMA = LStr_Datei_Spalten_Array_(0)
                                .ISIN = LStr_Datei_Spalten_Array_(1)                                          'ISIN
                                .WKN = ""                                                                     'WKN
                                If Date.TryParse(LStr_Datei_Spalten_Array_(4), .KursDatum) = False Then LBoo_Kurs_korrekt = False  'Datum
                                .Waehrung = LStr_Datei_Spalten_Array_(3)                                      'Währung '
                                Dim LStr_Kurswert As String = LStr_Datei_Spalten_Array_(5).Replace(".", "").Replace("?", "").Replace("€", "")
                                If Double.TryParse(LStr_Kurswert, .KursClose) = False Then LBoo_Kurs_korrekt = False 'Kurs
                                .KursOpen = 0                                                                 'Kurs Eröffnung
                                .KursHigh = 0                                                                 'Kurs Hoch
                                .KursLow = 0                                                                  'Kurs Tief
                                .Umsatz = 0                                                                   'Volumen/Umsatz
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(.Waehrung, Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = LStr_AnbieterKurzname
                                If LBoo_Kurs_korrekt = True Then
                                    .DATUM = .KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    LDT_Import = .UebernahmeKurs(LDT_Import)
                                    LBoo_Kurs_importiert = True
                                End If
                            End With
                        ElseIf LStr_Datei_Spalten_Array_.Length = 30 Or LStr_Datei_Spalten_Array_.Length = 33 Then
                            LCls_Kurse_aus_Datei = New FIMANAktienKurs
                            With LCls_Kurse_aus_Datei
                                .NR = LInt_AnzahlZeilen                                                       'Nummer
                                .AKTIENFIRMA = LStr_Datei_Spalten_Array_(0)
                                .ISIN = LStr_Datei_Spalten_Array_(1)                                          'ISIN
                                .WKN = ""                                                                     'WKN
                                If Date.TryParse(LStr_Datei_Spalten_Array_(4), .KursDatum) = False Then LBoo_Kurs_korrekt = False 'Datum
                                .Waehrung = LStr_Datei_Spalten_Array_(3)                                      'Währung '
                                Dim LStr_Kurswert As String = LStr_Datei_Spalten_Array_(5).Replace(".", "").Replace("?", "").Replace("€", "")
                                If Double.TryParse(LStr_Kurswert, .KursClose) = False Then LBoo_Kurs_korrekt = False 'Kurs
                                .KursOpen = 0                                                                 'Kurs Eröffnung
                                .KursHigh = 0                                                                 'Kurs Hoch
                                .KursLow = 0                                                                  'Kurs Tief
                                .Umsatz = 0                                                                   'Volumen/Umsatz
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(.Waehrung, Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = LStr_AnbieterKurzname
                                If LBoo_Kurs_korrekt = True Then
                                    .DATUM = .KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    LDT_Import = .UebernahmeKurs(LDT_Import)
                                    LBoo_Kurs_importiert = True
                                End If
                            End With
                        ElseIf LStr_Datei_Spalten_Array_.Length = 34 Then
                            LCls_Kurse_aus_Datei = New FIMANAktienKurs
                            With LCls_Kurse_aus_Datei
                                .NR = LInt_AnzahlZeilen                                                       'Nummer
                                .AKTIENFIRMA = LStr_Datei_Spalten_Array_(0)
                                .ISIN = LStr_Datei_Spalten_Array_(1)                                          'ISIN
                                .WKN = LStr_Datei_Spalten_Array_(2)                                           'WKN
                                If Date.TryParse(LStr_Datei_Spalten_Array_(5), .KursDatum) = False Then LBoo_Kurs_korrekt = False 'Datum
                                .Waehrung = LStr_Datei_Spalten_Array_(4)                                      'Währung '
                                Dim LStr_Kurswert As String = LStr_Datei_Spalten_Array_(6).Replace(".", "").Replace("?", "").Replace("€", "")
                                If Double.TryParse(LStr_Kurswert, .KursClose) = False Then LBoo_Kurs_korrekt = False 'Kurs
                                .KursOpen = 0                                                                 'Kurs Eröffnung
                                .KursHigh = 0                                                                 'Kurs Hoch
                                .KursLow = 0                                                                  'Kurs Tief
                                .Umsatz = 0                                                                   'Volumen/Umsatz
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(.Waehrung, Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = LStr_AnbieterKurzname
                                If LBoo_Kurs_korrekt = True Then
                                    .DATUM = .KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    LDT_Import = .UebernahmeKurs(LDT_Import)
                                    LBoo_Kurs_importiert = True
                                End If
                            End With
                        ElseIf LStr_Datei_Spalten_Array_.Length = 36 Or LStr_Datei_Spalten_Array_.Length = 37 Then
                            LCls_Kurse_aus_Datei = New FIMANAktienKurs
                            With LCls_Kurse_aus_Datei
                                .NR = LInt_AnzahlZeilen                                                       'Nummer
                                .AKTIENFIRMA = LStr_Datei_Spalten_Array_(0)
                                .ISIN = LStr_Datei_Spalten_Array_(1)                                          'ISIN
                                .WKN = LStr_Datei_Spalten_Array_(2)                                           'WKN
                                .Waehrung = LStr_Datei_Spalten_Array_(4)                                      'Währung
                                If Date.TryParse(LStr_Datei_Spalten_Array_(5), .KursDatum) = False Then LBoo_Kurs_korrekt = False 'Datum
                                Dim LStr_Kurswert As String = LStr_Datei_Spalten_Array_(6).Replace(".", "").Replace("?", "").Replace("€", "")
                                If Double.TryParse(LStr_Kurswert, .KursClose) = False Then LBoo_Kurs_korrekt = False 'Kurs
                                .KursOpen = 0                                                                 'Kurs Eröffnung
                                .KursHigh = 0                                                                 'Kurs Hoch
                                .KursLow = 0                                                                  'Kurs Tief
                                .Umsatz = 0                                                                   'Volumen/Umsatz
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(.Waehrung, Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = LStr_AnbieterKurzname
                                If LBoo_Kurs_korrekt = True Then
                                    .DATUM = .KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    LDT_Import = .UebernahmeKurs(LDT_Import)
                                    LBoo_Kurs_importiert = True
                                End If
                            End With
                        Else
                            ' Lines with 3, 4, 9 or 18 columns are skipped silently. They are not
                            ' counted as column errors and not imported.
                            If LStr_Datei_Spalten_Array_.Length = 3 Then
                            ElseIf LStr_Datei_Spalten_Array_.Length = 4 Then
                            ElseIf LStr_Datei_Spalten_Array_.Length = 9 Then
                            ElseIf LStr_Datei_Spalten_Array_.Length = 18 Then
                            Else
                                LInt_SpaltenGes_Fehler_Nr += 1
                                LInt_Spalten_Fehler_Nr = LStr_Datei_Spalten_Array_.Length
                            End If
                        End If
                    End If
                End While

                ' The lengths skipped silently above never reach this count.
                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenGes_Fehler_Nr, 10, LInt_Spalten_Fehler_Nr, "Amundi", LStr_File_Name, Protokoll)
                If LBoo_Kurs_importiert = True Then
                    ' This is the number of separator lines, not the number of accepted rows.
                    LInt_Kursanzahl_Nr = LInt_AnzahlZeilen
                    LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                    Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                    Dim LStr_SQLCommandKursEinspielen As String = FIMANAktienKurs.SQLCommandISIN
                    Import_KurseDataTable(LStr_SQLCommandKursEinspielen, LBoo_Kurs_importiert, LInt_ImportFenster, Protokoll,
                                        LDT_Import, LvGitter_ImportListe, LInt_Kursanzahl_Nr, LStr_File_Name,
                                        LStr_AnbieterKurzname, LDat_letztes_ImportDatum, LSQLServer)
                Else
                    Dim LStr_BetreffTeil_Datenimport_vom As String = Konstanten.Programmname & "-Datenimport-Fehler " &
                        Format(Now, "dd.MM.yyyy  HH:mm")
                    ' The mail names the file and the last line read, which helps to see which
                    ' layout arrived.
                    Dim LStr_BodyText As String = "Die Datei konnte nicht importiert werden (Amundi) (" & LStr_File_Name & ") " & LStr_Zeile
                    Mail_versenden_allgemein(LStr_BetreffTeil_Datenimport_vom, LStr_BodyText)
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Amundi_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If LSR_EinleseReader IsNot Nothing Then LSR_EinleseReader.Close()
            End Try
        Catch ex As Exception
            LBoo_Kurs_importiert = False
            Fehler.Anzeige("ERROR", "Import_Pioneer_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Import Pioneer Web LU0212662282
    ''' </summary>
    Public Sub Import_PioneerWeb(LStr_File_Name As String, LDat_letztes_ImportDatum As Date,
                                 Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster,
                                 LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView,
                                 LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        Dim LDat_DatumAusDatei As String = ""
        Dim LStr_Trennzeichen As String
        Dim LInt_AnzahlZeilen As Integer
        Dim LInt_Fehler_Spalten_Nr As Integer = 0
        Dim LInt_Spalten_Fehler_gefunden_Nr As Integer = 0
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.TASK Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten   'Soll nur aktualisieren, es sei den, der Benutzer will eine Übernahme ohne Neuanlage
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Dim LStr_AnbieterKurzname As String = "Pioneer-Web"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        Dim LInt_Kursanzahl_Nr As Integer
        Dim LBoo_Kurs_importiert As Boolean
        MDou_Beginn_Zeit = Now.ToOADate
        LStr_Trennzeichen = ";"
        LInt_AnzahlZeilen = 0
        LBoo_Kurs_importiert = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDT_Import As DataTable = FIMANAktienKurs.CreateImportTable(LStr_AnbieterKurzname)
            Dim LStr_Zeile As String
            Dim LSR_EinleseReader As StreamReader = Nothing
            Dim LCls_Kurse_aus_Datei As FIMANAktienKurs
            Try
                'Datei wird zeilenweise eingelesen
                LSR_EinleseReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LStr_Zeile = String.Empty
                Dim LBoo_Kurs_korrekt As Boolean
                While LSR_EinleseReader.EndOfStream = False
                    LBoo_Kurs_korrekt = True
                    LStr_Zeile = LSR_EinleseReader.ReadLine.Replace(ControlChars.Quote, "") 'nach jeder Zeile 
                    ' This uses "> 0", unlike the ">= 0" in the other imports, so a line that
                    ' starts with a semicolon is skipped here without being counted as a column
                    ' error.
                    If LStr_Zeile.IndexOf(LStr_Trennzeichen) > 0 Then
                        Dim LStr_Datei_Spalten_Array_ As String() = LStr_Zeile.Split(CType(LStr_Trennzeichen, Char))
                        ' Both 29 and 34 columns use one layout: ISIN at 0, WKN at 1, name at 2,
                        ' date at 3, currency at 4, price at 6. This differs from the 29-column
                        ' layout in Import_Amundi, where the name comes first.
                        If LStr_Datei_Spalten_Array_.Length = 29 Or LStr_Datei_Spalten_Array_.Length = 34 Then
                            ' Only lines of an accepted length are counted here, so the quote
                            ' count excludes bad lines.
                            LInt_AnzahlZeilen += 1
                            LCls_Kurse_aus_Datei = New FIMANAktienKurs
                            'Zahlen einlesen
                            With LCls_Kurse_aus_Datei
                                .NR = LInt_AnzahlZeilen
                                .ISIN = LStr_Datei_Spalten_Array_(0)
                                .WKN = LStr_Datei_Spalten_Array_(1)
                                .AKTIENFIRMA = LStr_Datei_Spalten_Array_(2)
                                ' The date comes from column 3. Column 5 is read into
                                ' LDat_DatumAusDatei instead.
                                If Date.TryParse(LStr_Datei_Spalten_Array_(3), .KursDatum) = False Then LBoo_Kurs_korrekt = False    'Datum
                                .Waehrung = LStr_Datei_Spalten_Array_(4)
                                LDat_DatumAusDatei = LStr_Datei_Spalten_Array_(5)
                                Dim LStr_Kurswert As String = PunktUmwandlung(LStr_Datei_Spalten_Array_(6))
                                If Double.TryParse(LStr_Kurswert, .KursClose) = False Then LBoo_Kurs_korrekt = False    'Kurs
                                .KursOpen = 0
                                .KursHigh = 0
                                .KursLow = 0
                                .Umsatz = 0
                                .Info = ""
                                .TICKER = ""
                                .ERSATZ1 = ""
                                .ERSATZ2 = ""
                                .SPLITTINGFAKTOR = 1
                                .Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(.Waehrung, Waehrung_Nr, WaehrungDB.EZB)
                                .PROVIDER = LStr_AnbieterKurzname
                                If LBoo_Kurs_korrekt = True Then
                                    .DATUM = .KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(.KursDatum, LDat_letztes_ImportDatum)
                                    LDT_Import = .UebernahmeKurs(LDT_Import)
                                End If
                            End With
                        Else
                            LInt_Fehler_Spalten_Nr += 1
                            LInt_Spalten_Fehler_gefunden_Nr = LStr_Datei_Spalten_Array_.Length
                        End If
                    End If
                End While
                ' Called with the total number of bad lines and the last bad column count.
                Spaltenzahl_stimmt_nicht_mehr(LInt_Fehler_Spalten_Nr, 10, LInt_Spalten_Fehler_gefunden_Nr, "PioneerWeb", LStr_File_Name, Protokoll)
                ' Unlike the Amundi imports, the database step always runs here, even when no row
                ' was accepted, and no error mail is sent.
                LBoo_Kurs_importiert = True

                LInt_Kursanzahl_Nr = LInt_AnzahlZeilen
                LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                Dim LStr_SQLCommandKursEinspielen As String = FIMANAktienKurs.SQLCommandISIN
                Import_KurseDataTable(LStr_SQLCommandKursEinspielen, LBoo_Kurs_importiert, LInt_ImportFenster, Protokoll,
                                      LDT_Import, LvGitter_ImportListe, LInt_Kursanzahl_Nr, LStr_File_Name,
                                      LStr_AnbieterKurzname, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                ' The error is shown and not rethrown, so the caller of this Sub cannot see that
                ' the import failed.
                Fehler.Anzeige("ERROR", "Import_Pioneer_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If LSR_EinleseReader IsNot Nothing Then LSR_EinleseReader.Close()
            End Try
        Catch ex As Exception
            LBoo_Kurs_importiert = False
            Fehler.Anzeige("ERROR", "Import_Pioneer_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Module
