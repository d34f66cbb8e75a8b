Imports System.Xml.XPath
Imports ObteNix
Imports System.IO
Imports System.Web
Imports System.ServiceModel.Channels
Imports System.Security.Cryptography

Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Reads a semicolon price list line by line into the import table of provider "Pflege". It can
    ''' also create missing securities. It then hands the table to Import_KurseDataTable.
    ''' </summary>
    Sub Import_FIMAN_WKN(LStr_File_Name As String, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)

        Dim LBoo_Datum_korrekt As Boolean
        Dim LStr_Add_Kursname As String = ""

        Dim Lint_1, L_Integer As Integer
        Dim lBoo_Zukunftskurs, LBoo_Kurs_ja_nein As Boolean
        Dim LArr_Strings() As String
        Dim LDat_Import As Date
        Dim LStr_Aktienname As String
        Dim LAKT As FIMANAktienName
        Dim LList_Kurse As FIMANAktienKursListe
        Dim LInt_Anzahl_Import_Gesamt As Integer
        Dim LInt_fehlerhafteImportdateien, LInt_Anzahl_korrekte_Spalten As Integer

        GBoo_Berechnung_läuft = True

        ' Only Protokoll_Art 0 may create master data. Any other protocol kind never creates
        ' securities, whatever the caller passes in LBoo_UebernahmeInStammdaten.
        If Protokoll.Protokoll_Art = 0 Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        'Ocon = Formular Pflege SQL-Verbindung auf
        OKON()

        Dim LStr_Anbieter As String = "Pflege"

        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        Dim Ldat_beginn As Date = Now
        ' Taken before the file is opened, so the reported duration includes reading and writing.
        MDou_Beginn_Zeit = Ldat_beginn.ToOADate

        Dim LStr_Trennzeichen As String = ";"
        Dim LBoo_Datenimport_korrekt As Boolean

        Dim LInt_Anzahl_gelesene_Datensaetze As Integer = 0

        Dim LDat_ältestesImportDatum, LDat_neustesImportDatum As Date

        LBoo_Datenimport_korrekt = False

        Try

            'im Explorer angegebenen Datei öffnen:
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            'zuerst Tabellenformat nach Source anpassen:

            'Felder eine Tabelle erstellen: Spalten übereinstimmend wie in Datei
            Dim LdataTable As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Anbieter)

            'los geht es:
            Dim LStreamReader As System.IO.StreamReader
            Try
                ' Encoding.Default is the system ANSI code page, so names with umlauts must be
                ' stored in that code page.
                LStreamReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)

                Dim LStr_einzelne_Zeile As String = String.Empty


                'Tabelle einlesen:

                Dim LBoo_DateTime_ok As Boolean


                While Not LStreamReader.EndOfStream

                    LBoo_DateTime_ok = True

                    'Zeile einlesen und sofort "," durch ; ersetzen
                    LStr_einzelne_Zeile = LStreamReader.ReadLine.Replace(ControlChars.Quote & "," & ControlChars.Quote, ";")
                    ' The line before turns "A","B" into "A;B". This line strips the remaining
                    ' quotes, giving A;B. A comma inside a quoted field is not turned into a
                    ' separator.
                    LStr_einzelne_Zeile = LStr_einzelne_Zeile.Replace(ControlChars.Quote, "")

                    ' Lines without any semicolon, such as blank lines, are skipped. They are not
                    ' counted anywhere.
                    If LStr_einzelne_Zeile.IndexOf(";") < 0 Then
                        'nicht in Ordnung
                    Else

                        'umwandeln in Felder-Array
                        LArr_Strings = LStr_einzelne_Zeile.Split(";"c)

                        ' Only lines with exactly 9 fields are taken. All others go to the else
                        ' branch and are counted there.
                        If LArr_Strings.Length = 9 Then

                            'Laufzähler der Datensätz
                            LInt_Anzahl_gelesene_Datensaetze += 1

                            'Daten in Klasse kopieren und an Übernahme weitergeben:
                            '-------------------------------------------------------
                            Dim Lcls_Kurse As New FIMANAktienKurs
                            ' NR is the 1-based running number of accepted lines. Lines later
                            ' rejected for date or price still use up a number.
                            Lcls_Kurse.NR = LInt_Anzahl_gelesene_Datensaetze
                            Lcls_Kurse.WKN = LArr_Strings(0)

                            Dim LDat_test_Datum As String = LArr_Strings(1)   '7.1.2013
                            ' Date.TryParse uses the current culture, so the day and month order
                            ' follows the Windows settings.
                            LBoo_Datum_korrekt = Date.TryParse(LDat_test_Datum, Lcls_Kurse.KursDatum)

                            ' A bad date does not end the line. It only keeps the row out of the
                            ' import table further down.
                            If LBoo_Datum_korrekt = False Then LBoo_DateTime_ok = False

                            Lcls_Kurse.AKTIENFIRMA = LArr_Strings(2)

                            Lcls_Kurse.TICKER = LArr_Strings(3)
                            Lcls_Kurse.ISIN = LArr_Strings(4)

                            Dim LStr_Aktienart As String = LArr_Strings(5)
                            Dim LInt_Aktienart As Integer = Aktienart_Bestimmen(LStr_Aktienart)

                            Dim LStr_Segment As String = LArr_Strings(6)

                            Dim LStr_wert As String = PunktUmwandlung(LArr_Strings(7))
                            ' The converted text is parsed in the current culture. Its decimal
                            ' separator must match that culture, or the row is rejected.
                            Dim LBoo_Kurs_test As Boolean = Double.TryParse(LStr_wert, Lcls_Kurse.KursClose)

                            If LBoo_Kurs_test = False Then LBoo_DateTime_ok = False

                            Lcls_Kurse.SPLITTINGFAKTOR = Helper.ConvertToDouble(LArr_Strings(8))
                            ' The 9-field line carries no turnover and no currency column, so
                            ' the quote takes its security's currency.
                            Lcls_Kurse.Umsatz = 0
                            Lcls_Kurse.Waehrung = Waehrung_Wertpapier(Lcls_Kurse.WKN, LSQLServer)

                            ' The file carries only a closing price, so open, high and low are
                            ' stored as 0.
                            Lcls_Kurse.KursOpen = 0
                            Lcls_Kurse.KursHigh = 0
                            Lcls_Kurse.KursLow = 0

                            Lcls_Kurse.Info = ""
                            Lcls_Kurse.ERSATZ1 = ""
                            Lcls_Kurse.ERSATZ2 = ""

                            Lcls_Kurse.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(Lcls_Kurse.Waehrung, Help.Waehrung_Nr, WaehrungDB.EUR)
                            Lcls_Kurse.PROVIDER = LStr_Anbieter

                            ' Rows without an ISIN carry the WKN in the ISIN field. The key is
                            ' then never empty while a WKN is given.
                            If Lcls_Kurse.ISIN = "" Then
                                Lcls_Kurse.ISIN = Lcls_Kurse.WKN
                            End If

                            ' Rows with an unreadable date or price are counted but never reach
                            ' the import table or the master data.
                            If LBoo_DateTime_ok = True Then

                                ' The date is also kept as an OLE Automation serial. Whole days
                                ' are integers, so two consecutive days differ by exactly 1.
                                Lcls_Kurse.DATUM = Lcls_Kurse.KursDatum.ToOADate


                                'Kursdatum auf aktuelles Datum checken: Datumswerte älter als bereits eingescannte Kurse?
                                LDat_ältestesImportDatum = ImportDatum_checken(Lcls_Kurse.KursDatum, LDat_ältestesImportDatum)


                                ' The returned table replaces the local one, so every appended row
                                ' is kept for the final write.
                                LdataTable = Lcls_Kurse.UebernahmeKurs(LdataTable)

                                If GBoo_Import_NeuAnlage = True Then

                                    Dim LClsAktieName As New FIMANAktienName
                                    Try
                                        LClsAktieName = Aktienname_readWKN(Lcls_Kurse.WKN, LSQLServer)

                                    Catch ex As Exception
                                        Fehler.Anzeige("ERROR", "Import_Methode2.3", ex, ex.Message, True, True, False)
                                    End Try

                                    ' A new security is created only when the lookup returned
                                    ' Nothing. If the lookup throws, the instance from the line
                                    ' before stays assigned, and nothing is created for this row.
                                    If LClsAktieName Is Nothing Then
                                        Try
                                            LClsAktieName = New FIMANAktienName
                                            LClsAktieName.AKTIE = Lcls_Kurse.AKTIENFIRMA
                                            LClsAktieName.AKTIENART = LInt_Aktienart
                                            LClsAktieName.ISIN = Lcls_Kurse.ISIN
                                            LClsAktieName.SEGMENT = LStr_Segment
                                            LClsAktieName.SPLITTINGFAKTOR = Lcls_Kurse.SPLITTINGFAKTOR
                                            LClsAktieName.TICKER = Lcls_Kurse.TICKER
                                            LClsAktieName.WAEHRUNG = Lcls_Kurse.Waehrung
                                            LClsAktieName.WKN = Lcls_Kurse.WKN

                                            ' A failure here is shown, and the loop goes on with
                                            ' the next line.
                                            AktienStamm_NeuAnlageWKN(LClsAktieName, Lcls_Kurse, LStr_Segment, LInt_Aktienart, Protokoll, LSQLServer)

                                        Catch ex2 As Exception
                                            Fehler.Anzeige("ERROR", "Import_Methode2.6", ex2, ex2.Message, True, True, False)
                                        End Try


                                    End If

                                End If

                            End If


                        Else

                            LInt_Anzahl_korrekte_Spalten += 1
                            ' Keeps only the field count of the last line that did not match. It
                            ' is shown as the example value.
                            LInt_fehlerhafteImportdateien = LArr_Strings.Length

                        End If

                    End If

                End While

                'alles eingelesen:
                LBoo_Datenimport_korrekt = True

                ' The total passed on counts every 9-field line, including those rejected for date
                ' or price.
                LInt_Anzahl_Import_Gesamt = LInt_Anzahl_gelesene_Datensaetze

                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)


                Dim LStr_SQLCommand As String = FIMANAktienKurs.SQLCommandISIN
                Import_KurseDataTable(LStr_SQLCommand, LBoo_Datenimport_korrekt, LInt_ImportFenster, Protokoll, LdataTable, LvGitter_ImportListe, LInt_Anzahl_Import_Gesamt, LStr_File_Name, LStr_Anbieter, LDat_ältestesImportDatum, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_FIMAN_ISIN", ex, ex.Message, True, True, False)

            Finally


                'Dateien schliessen
                LStreamReader.Close()


            End Try


        Catch ex As Exception

            ' Reached when preparing the table or reporting progress fails before the file is
            ' read.
            LBoo_Datenimport_korrekt = False

            Fehler.Anzeige("ERROR", "Import_FIMAN_ISIN2", ex, ex.Message, True, True, False)
        End Try


    End Sub

    ''' <summary>
    ''' Reads fund-issuer daily listings. The layout is recognised by the number of fields: 9, 66,
    ''' 67 or 68. Lines with 31 or 43 fields are ignored as another file type. Any other count is
    ''' reported as a wrong column count. Returns True only when at least one row reached the import
    ''' table.
    ''' </summary>
    Function Import_Blackrock(LStr_File_Name As String, LDat_letztes_ImportDatum As Date, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As Boolean


        Dim LBoo_Kurs_eingelesen As Boolean = False
        Dim Lint_1 As Integer
        Dim LArr_Strings() As String

        Dim LAKT As FIMANAktienName
        Dim LList_Kurse As FIMANAktienKursListe

        Dim Lint_Anzahl_Import_Gesamt As Integer

        Dim LStr_Add_Kursname As String = ""
        Dim LInt_fehlerhafteImportdateien, LInt_Anzahl_korrekte_Spalten As Integer

        GBoo_Berechnung_läuft = True

        ' Only Protokoll_Art 0 may create master data.
        If Protokoll.Protokoll_Art = 0 Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If


        'Ocon = Formular Pflege SQL-Verbindung auf
        OKON()

        Dim cls_Akt_name As FIMANAktienName

        'Anbieter festlegen
        Dim Lstr_Anbieter As String = "Blackrock-Web"
        Dim LBoo_Datum_korrekt As Boolean


        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        Dim Ldat_beginn As Date = Now

        MDou_Beginn_Zeit = Ldat_beginn.ToOADate

        Dim LStr_Trennzeichen As String = ";"

        Dim LInt_Anzahl_gelesene_Datensaetze As Integer = 0

        Dim LBoo_Datenimport_korrekt As Boolean


        LBoo_Datenimport_korrekt = False

        Try


            'im Explorer angegebenen Datei öffnen:
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            'Tabellenformat festlegen

            'Felder eine Tabelle erstellen: Spalten übereinstimmend wie in Datei
            Dim LdataTable As DataTable = FIMANAktienKurs.CreateImportTable(Lstr_Anbieter)



            'los geht es:
            Dim LStreamReader As System.IO.StreamReader
            Try
                LStreamReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)

                Dim LStr_einzelne_Zeile As String = String.Empty
                Dim LBoo_korrekte_Wert_Zeit As Boolean

                'Tabelle einlesen:
                '****************************************************

                While Not LStreamReader.EndOfStream

                    ' Reset for each line, so a bad value in one line does not block the next.
                    LBoo_korrekte_Wert_Zeit = True

                    'Zeile einlesen und sofort "," durch ; ersetzen
                    LStr_einzelne_Zeile = LStreamReader.ReadLine.Replace(ControlChars.Quote & "," & ControlChars.Quote, ";")
                    LStr_einzelne_Zeile = LStr_einzelne_Zeile.Replace(ControlChars.Quote, "")

                    If LStr_einzelne_Zeile.IndexOf(";") < 0 Then
                        'nicht in Ordnung
                    Else

                        'umwandeln in Felder-Array
                        LArr_Strings = LStr_einzelne_Zeile.Split(";"c)

                        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                        '' neue Datenstrukturen
                        '16.11.2015 62 Zeilen
                        '12.02.2016 58 Zeilen

                        If LArr_Strings.Length = 9 Then

                            'Laufzähler der Datensätz
                            LInt_Anzahl_gelesene_Datensaetze += 1

                            'Daten in Klasse kopieren und an Übernahme weitergeben:
                            '-------------------------------------------------------
                            Dim Lcls_Kurse As New FIMANAktienKurs
                            Lcls_Kurse.NR = LInt_Anzahl_gelesene_Datensaetze

                            ' 9-field layout: name in field 0, price in 3, currency in 4, ISIN in
                            ' 7, date text in 8.
                            Lcls_Kurse.AKTIENFIRMA = LArr_Strings(0)

                            Dim LStr_Kurs As String = PunktUmwandlung(LArr_Strings(3))
                            Dim LBool_Kurs As Boolean = Double.TryParse(LStr_Kurs, Lcls_Kurse.KursClose)
                            If LBool_Kurs = False Then LBoo_korrekte_Wert_Zeit = False

                            Lcls_Kurse.Waehrung = LArr_Strings(4)
                            Lcls_Kurse.ISIN = LArr_Strings(7)

                            Dim Lstr_tagesdatum As String = LArr_Strings(8)

                            'kann direkt umgewandelt weden
                            If Lstr_tagesdatum.Length > 18 Then

                                ' Mid is 1-based, so starting at Length - 10 and taking 11
                                ' characters keeps the last 11 characters. For a 20-character
                                ' field that is characters 10 to 20. Date fields of 18 characters
                                ' or fewer leave the line counted but not imported.
                                Lstr_tagesdatum = Mid(Lstr_tagesdatum, Lstr_tagesdatum.Length - 10, 11) ' bisher 10, nun 11 Zeichen

                                Lstr_tagesdatum = Datumscheck(Lstr_tagesdatum)

                                LBoo_Datum_korrekt = Date.TryParse(Lstr_tagesdatum, Lcls_Kurse.KursDatum)

                                If LBoo_Datum_korrekt = False Then LBoo_korrekte_Wert_Zeit = False

                                Lcls_Kurse.KursOpen = 0
                                Lcls_Kurse.KursHigh = 0
                                Lcls_Kurse.KursLow = 0
                                Lcls_Kurse.Umsatz = 0
                                Lcls_Kurse.WKN = ""
                                Lcls_Kurse.Info = ""
                                Lcls_Kurse.TICKER = ""
                                Lcls_Kurse.ERSATZ1 = ""
                                Lcls_Kurse.ERSATZ2 = ""
                                ' Neutral splitting factor, because these listings carry none.
                                Lcls_Kurse.SPLITTINGFAKTOR = 1

                                Lcls_Kurse.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(Lcls_Kurse.Waehrung, Help.Waehrung_Nr, WaehrungDB.EUR)
                                Lcls_Kurse.PROVIDER = Lstr_Anbieter


                                If LBoo_korrekte_Wert_Zeit = True Then

                                    Lcls_Kurse.DATUM = Lcls_Kurse.KursDatum.ToOADate

                                    'Kursdatum auf aktuelles Datum checken: Datumswerte älter als bereits eingescannte Kurse?
                                    LDat_letztes_ImportDatum = ImportDatum_checken(Lcls_Kurse.KursDatum, LDat_letztes_ImportDatum)

                                    LdataTable = Lcls_Kurse.UebernahmeKurs(LdataTable)

                                    ' Drives the return value. Set only after a row really went
                                    ' into the table.
                                    LBoo_Kurs_eingelesen = True

                                End If

                            End If


                        Else

                            'File 31.10.2015:  "Iwk_DailyListing_DE0005933949_MSCI_World_20151030.csv   
                            'File 31.10.2015:  "Iwk_DailyListing_IE00B1FXNJ70_MSCI_World_Financial_20151030.csv
                            'File 31.10.2015:  Iwk_DailyListing_LU0038655650_Franklin_Templeton_Eastern_Europe_Fund_A_EUR_20151030.csv

                            If LArr_Strings.Length = 66 Then

                                '=========================================================================================
                                'File 30.04.2016:  Iwk_DailyListing_DE0008475096_MSCI_World_20160429.csv
                                '=========================================================================================
                                'File 30.09.2016: Iwk_DailyListing_IE00B1FXNJ70_MSCI_World_Financial_20160930.csv
                                'File 30.04.2016: Iwk_DailyListing_IE00B1FXNJ70_MSCI_World_Financial_20160331.csv
                                'File 30.09.2016: Iwk_DailyListing_IE00BJLPMH43_MSCI_World_Sm_Standard_20160902.csv
                                'File 30.09.2016: Iwk_DailyListing_LU0096810925_Robeco_Global_Absolute_Return_E_Quity.csv
                                '=========================================================================================
                                'File 31.10.2015:  Iwk_DailyListing_DE0008475096_MSCI_World_20151030.csv   
                                '=========================================================================================
                                LInt_Anzahl_gelesene_Datensaetze += 1

                                ' 66-field layout: name in field 0, ISIN in 1, ticker in 3, price
                                ' in 4, date text in 5, currency in 10.
                                Dim Lcls_Kurse As New FIMANAktienKurs
                                Lcls_Kurse.NR = LInt_Anzahl_gelesene_Datensaetze

                                Lcls_Kurse.AKTIENFIRMA = LArr_Strings(0)
                                Lcls_Kurse.ISIN = LArr_Strings(1)
                                Lcls_Kurse.TICKER = LArr_Strings(3)

                                Dim LStr_Kurs As String = PunktUmwandlung(LArr_Strings(4))
                                Dim LBool_Kurs As Boolean = Double.TryParse(LStr_Kurs, Lcls_Kurse.KursClose)
                                If LBool_Kurs = False Then LBoo_korrekte_Wert_Zeit = False

                                Lcls_Kurse.Waehrung = LArr_Strings(10)

                                Dim LStr_Datum As String = LArr_Strings(5)

                                ' The date text must have at least 11 characters, and only its
                                ' last 11 are used. Shorter text leaves the line counted but not
                                ' imported.
                                If LStr_Datum.Length >= 11 Then

                                    'kann direkt umgewandelt weden
                                    LStr_Datum = Mid(LStr_Datum, LStr_Datum.Length - 10, 11)
                                    LStr_Datum = Datumscheck(LStr_Datum)

                                    LBoo_Datum_korrekt = Date.TryParse(LStr_Datum, Lcls_Kurse.KursDatum)

                                    If LBoo_Datum_korrekt = False Then LBoo_korrekte_Wert_Zeit = False

                                    Lcls_Kurse.KursOpen = 0
                                    Lcls_Kurse.KursHigh = 0
                                    Lcls_Kurse.KursLow = 0
                                    Lcls_Kurse.Umsatz = 0
                                    Lcls_Kurse.WKN = ""
                                    Lcls_Kurse.Info = ""
                                    Lcls_Kurse.ERSATZ1 = ""
                                    Lcls_Kurse.ERSATZ2 = ""
                                    Lcls_Kurse.SPLITTINGFAKTOR = 1

                                    Lcls_Kurse.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(Lcls_Kurse.Waehrung, Help.Waehrung_Nr, WaehrungDB.EUR)
                                    Lcls_Kurse.PROVIDER = Lstr_Anbieter


                                    If LBoo_korrekte_Wert_Zeit = True Then

                                        Lcls_Kurse.DATUM = Lcls_Kurse.KursDatum.ToOADate

                                        'Kursdatum auf aktuelles Datum checken: Datumswerte älter als bereits eingescannte Kurse?
                                        LDat_letztes_ImportDatum = ImportDatum_checken(Lcls_Kurse.KursDatum, LDat_letztes_ImportDatum)

                                        LdataTable = Lcls_Kurse.UebernahmeKurs(LdataTable)

                                        LBoo_Kurs_eingelesen = True

                                    End If

                                End If


                            ElseIf LArr_Strings.Length = 67 Then

                                '=========================================================================================
                                'File 31.10.2015:  "Iwk_DailyListing_IE00B1FXNJ70_MSCI_World_Financial_20151030.csv
                                'File 30.04.2016:  Iwk_DailyListing_IE00B1FXNJ70_MSCI_World_Financial_20160331.csv
                                'File 30.09.2016: Iwk_DailyListing_IE00B1FXNJ70_MSCI_World_Financial_20160930.csv
                                'File 30.09.2016: Iwk_DailyListing_IE00BJLPMH43_MSCI_World_Sm_Standard_20160902.csv
                                'File 30.09.2016: Iwk_DailyListing_LU0096810925_Robeco_Global_Absolute_Return_E_Quity.csv
                                'File 30.12.2016: Iwk_DailyListing_DE0008475096_MSCI_World_20161229.csv()........
                                '=========================================================================================

                                LInt_Anzahl_gelesene_Datensaetze += 1

                                ' The 67-field layout uses the same field positions as the
                                ' 66-field layout.
                                Dim Lcls_Kurse As New FIMANAktienKurs
                                Lcls_Kurse.NR = LInt_Anzahl_gelesene_Datensaetze

                                Lcls_Kurse.AKTIENFIRMA = LArr_Strings(0)
                                Lcls_Kurse.ISIN = LArr_Strings(1)
                                Lcls_Kurse.TICKER = LArr_Strings(3)

                                Dim LStr_Kurs As String = PunktUmwandlung(LArr_Strings(4))
                                Dim LBool_Kurs As Boolean = Double.TryParse(LStr_Kurs, Lcls_Kurse.KursClose)
                                If LBool_Kurs = False Then LBoo_korrekte_Wert_Zeit = False
                                Lcls_Kurse.Waehrung = LArr_Strings(10)

                                Dim LStr_Datum As String = LArr_Strings(5)
                                If LStr_Datum.Length >= 11 Then

                                    'kann direkt umgewandelt weden
                                    LStr_Datum = Mid(LStr_Datum, LStr_Datum.Length - 10, 11)
                                    LStr_Datum = Datumscheck(LStr_Datum)

                                    LBoo_Datum_korrekt = Date.TryParse(LStr_Datum, Lcls_Kurse.KursDatum)

                                    If LBoo_Datum_korrekt = False Then LBoo_korrekte_Wert_Zeit = False

                                    Lcls_Kurse.KursOpen = 0
                                    Lcls_Kurse.KursHigh = 0
                                    Lcls_Kurse.KursLow = 0
                                    Lcls_Kurse.Umsatz = 0
                                    Lcls_Kurse.WKN = ""
                                    Lcls_Kurse.Info = ""
                                    Lcls_Kurse.ERSATZ1 = ""
                                    Lcls_Kurse.ERSATZ2 = ""
                                    Lcls_Kurse.SPLITTINGFAKTOR = 1

                                    Lcls_Kurse.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(Lcls_Kurse.Waehrung, Help.Waehrung_Nr, WaehrungDB.EUR)
                                    Lcls_Kurse.PROVIDER = Lstr_Anbieter


                                    If LBoo_korrekte_Wert_Zeit = True Then

                                        Lcls_Kurse.DATUM = Lcls_Kurse.KursDatum.ToOADate

                                        'Kursdatum auf aktuelles Datum checken: Datumswerte älter als bereits eingescannte Kurse?
                                        LDat_letztes_ImportDatum = ImportDatum_checken(Lcls_Kurse.KursDatum, LDat_letztes_ImportDatum)

                                        LdataTable = Lcls_Kurse.UebernahmeKurs(LdataTable)

                                        LBoo_Kurs_eingelesen = True

                                    End If

                                End If

                            ElseIf LArr_Strings.Length = 68 Then

                                '=========================================================================================
                                'File 30.09.2016: Iwk_DailyListing_DE0008471009_MSCI_Europe.csv
                                '=========================================================================================

                                LInt_Anzahl_gelesene_Datensaetze += 1

                                Dim Lcls_Kurse As New FIMANAktienKurs

                                'neu: 16.10.2015:
                                Lcls_Kurse.NR = LInt_Anzahl_gelesene_Datensaetze
                                ' 68-field layout, shifted one field to the right: name in field
                                ' 1, ISIN in 2, ticker in 4, price in 5, date in 6, currency in
                                ' 11.
                                Lcls_Kurse.AKTIENFIRMA = LArr_Strings(1)
                                Lcls_Kurse.ISIN = LArr_Strings(2)
                                Lcls_Kurse.TICKER = LArr_Strings(4)

                                Dim LStr_Kurs As String = PunktUmwandlung(LArr_Strings(5))
                                Dim LBool_Kurs As Boolean = Double.TryParse(LStr_Kurs, Lcls_Kurse.KursClose)
                                If LBool_Kurs = False Then LBoo_korrekte_Wert_Zeit = False

                                Lcls_Kurse.Waehrung = LArr_Strings(11)

                                Dim LStr_Datum As String = LArr_Strings(6)
                                ' Here the date must be exactly 10 characters. It is used whole,
                                ' not cut.
                                If LStr_Datum.Length = 10 Then

                                    LStr_Datum = Datumscheck(LStr_Datum)

                                    LBoo_Datum_korrekt = Date.TryParse(LStr_Datum, Lcls_Kurse.KursDatum)

                                    If LBoo_Datum_korrekt = False Then LBoo_korrekte_Wert_Zeit = False

                                    Lcls_Kurse.KursOpen = 0
                                    Lcls_Kurse.KursHigh = 0
                                    Lcls_Kurse.KursLow = 0
                                    Lcls_Kurse.Umsatz = 0
                                    Lcls_Kurse.WKN = ""
                                    Lcls_Kurse.Info = ""
                                    Lcls_Kurse.ERSATZ1 = ""
                                    Lcls_Kurse.ERSATZ2 = ""
                                    Lcls_Kurse.SPLITTINGFAKTOR = 1

                                    Lcls_Kurse.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(Lcls_Kurse.Waehrung, Help.Waehrung_Nr, WaehrungDB.EUR)
                                    Lcls_Kurse.PROVIDER = Lstr_Anbieter


                                    If LBoo_korrekte_Wert_Zeit = True Then

                                        Lcls_Kurse.DATUM = Lcls_Kurse.KursDatum.ToOADate

                                        'Kursdatum auf aktuelles Datum checken: Datumswerte älter als bereits eingescannte Kurse?
                                        LDat_letztes_ImportDatum = ImportDatum_checken(Lcls_Kurse.KursDatum, LDat_letztes_ImportDatum)

                                        LdataTable = Lcls_Kurse.UebernahmeKurs(LdataTable)

                                        LBoo_Kurs_eingelesen = True

                                    End If

                                End If

                            ElseIf LArr_Strings.Length = 31 Or LArr_Strings.Length = 43 Then
                                'anderer File-Typ!!!

                            Else

                                ' Counts lines with an unknown field count. The next line keeps
                                ' the count of the last such line for the report.
                                LInt_Anzahl_korrekte_Spalten += 1
                                LInt_fehlerhafteImportdateien = LArr_Strings.Length


                            End If


                        End If

                    End If

                End While

                '30.12.2016: Darstellung obernimmt Spaltenzahl_stimmt_nicht_mehr
                Spaltenzahl_stimmt_nicht_mehr(LInt_Anzahl_korrekte_Spalten, 10, LInt_fehlerhafteImportdateien, "Blackrock", LStr_File_Name, Protokoll)

                LBoo_Datenimport_korrekt = True

                ' Counts every line with a known layout, including rows rejected for date or
                ' price.
                Lint_Anzahl_Import_Gesamt = LInt_Anzahl_gelesene_Datensaetze

                'Datum prüfen:
                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)

                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim LStr_SQLCommand As String = FIMANAktienKurs.SQLCommandISIN
                Import_KurseDataTable(LStr_SQLCommand, LBoo_Datenimport_korrekt, LInt_ImportFenster, Protokoll, LdataTable, LvGitter_ImportListe, Lint_Anzahl_Import_Gesamt, LStr_File_Name, Lstr_Anbieter, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Blackrock_Einlesen", ex, ex.Message, True, True, False)

            Finally

                'Dateien schliessen
                LStreamReader.Close()

            End Try


        Catch ex As Exception

            LBoo_Datenimport_korrekt = False

            Fehler.Anzeige("ERROR", "Import_Blackrock_Einlesen3", ex, ex.Message, True, True, False)

        End Try

        ' False also when reading failed before any row was taken.
        Return LBoo_Kurs_eingelesen

    End Function
    ''' <summary>
    ''' Reads a tab-separated fund price file with classic VB file I/O. The price date comes from a
    ''' "Datum:" line within the first 14 lines. If none is found, the user is asked for it. Each
    ''' price line is imported directly for securities that already exist.
    ''' </summary>
    Sub Import_NORDINVEST(LStr_File_Name As String, LDat_Datum As Date, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)

        Dim L_Long, LLng_Gelesen, L_Long_len As Long
        Dim L_Integer_p As Integer
        Dim L_Integer As Integer
        Dim xDat_zukunft As Date
        Dim LDat_Datum_IN As Date
        Dim LDou_Kurs As Double
        Dim LStr_ISIN As String
        Dim LStr_Aktienname As String
        Dim LStr_File As String
        Dim LStr_temp, LStr_Datum As String
        Dim LStr_Add_Kursname As String
        Dim LList_Kurse As FIMANAktienKursListe
        Dim LKursArt As KURSTYP

        Dim lboo_OK, LBoo_Kurs_ja_nein As Boolean
        Dim Llng_file As Integer
        Dim Lint_Anzahl_Import_gesamt, Lint_Anzahl_import_korrekt, L_Integer_Prozent As Integer

        Dim LStr_Zeile As String = String.Empty

        GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = 0 Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If


        Try
            ' FreeFile gives an unused file number. Lock without a range locks the whole file for
            ' as long as the import runs.
            Llng_file = FreeFile()
            FileClose(Llng_file)
            FileOpen(Llng_file, LStr_File_Name, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            Lock(Llng_file)
        Catch ex As Exception
            ' An open failure is shown, the file number is closed, and the method ends.
            Fehler.Anzeige("ERROR", "Import_NORDINVEST", ex, ex.Message, True, True, False)
            FileClose(Llng_file)
            Exit Sub
        End Try

        'sicherheitshalber
        LDat_Datum = Nothing

        'Datum muss oben stehen:
        lboo_OK = False
        Dim LStr_Trennzeichen As String = vbTab
        ' At most 14 lines are read looking for the date. Lines read here, the "Datum:" line
        ' included, are consumed and never imported. Once the date is found, no further line is
        ' read in this loop.
        For L_Integer = 1 To 14

            If lboo_OK = False AndAlso Not EOF(Llng_file) Then

                LStr_Zeile = LineInput(Llng_file)

                If Left(LStr_Zeile, 6) = "Datum:" Then

                    ' The header line is split on the tab. Field 1 holds the date text.
                    Dim LArrStr As String() = LStr_Zeile.Split(Char.Parse(LStr_Trennzeichen))

                    LStr_Aktienname = LArrStr(0)
                    LDat_Datum = Helper.ConvertToDate(LArrStr(1))
                    lboo_OK = True

                End If

            End If
        Next

        ' An unset Date equals Nothing. So a missing header and an unconvertible date both lead to
        ' the dialog.
        If LDat_Datum = Nothing Then
            DatumsAbfrage.ShowDialog()
            ' On cancel, the file is unlocked and closed, and the method ends without any protocol
            ' entry.
            If DatumsAbfrage.AbfrageOk = True Then
                LDat_Datum = DatumsAbfrage.Datum
            Else
                Unlock(Llng_file) : FileClose(Llng_file)
                Exit Sub
            End If
        End If

        ' Kept for the final protocol entry, so the date reported is the one chosen before import.
        LDat_Datum_IN = LDat_Datum


        OKON()

        ' File length from LOF, used as the denominator for the progress bar.
        L_Long_len = LOF(Llng_file)
        LLng_Gelesen = 0


        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate

        ' A date later than now skips all price lines. The summary and protocol below still run,
        ' with zero imported.
        If LDat_Datum <= Now Then
            If LDat_Datum <> Nothing Then

                LStr_Trennzeichen = vbTab

                While Not EOF(Llng_file)
                    ' A cancel closes the file and leaves at once. The summary and protocol below
                    ' are skipped.
                    If GBoo_Berechnungs_Abbruch = True Then

                        'Dateien schliessen
                        FileClose(Llng_file)

                        Exit Sub

                    End If

                    Dim LCls_File_Kurse As New FIMANAktienKurs
                    ' Every line gets the one header date. The date column of the line is never
                    ' used for the price.
                    LCls_File_Kurse.KursDatum = LDat_Datum
                    LCls_File_Kurse.DATUM = LCls_File_Kurse.KursDatum.ToOADate

                    LStr_Zeile = LineInput(Llng_file)


                    ' Counts every line after the header, blank lines included.
                    Lint_Anzahl_Import_gesamt += 1
                    Wait(1)
                    ' Len counts characters, not bytes, and leaves out the line break. The running
                    ' sum therefore stays below LOF, and the bar ends short of 100.
                    L_Long = Len(LStr_Zeile)  'Zeilenlänge in Byte
                    LLng_Gelesen = LLng_Gelesen + L_Long

                    If L_Long_len <> 0 Then
                        ' For example, 5000 of 20000 read gives 25. The guard avoids dividing by
                        ' zero for an empty file.
                        L_Integer_Prozent = CInt(LLng_Gelesen / L_Long_len * 100) ' Prozentbalken-Anteil
                    End If

                    LStr_Zeile = LStr_Zeile.Replace("'", "")     ' Hochkommata raus

                    ' Pads to exactly 200 characters and cuts longer lines at 200. The last field
                    ' therefore carries trailing spaces.
                    LStr_Zeile = Left(LStr_Zeile & Space(200), 200) ' Stringverlängerung auf 200 Stellen

                    ' After padding, a blank line is all spaces, and it is skipped here.
                    If Helper.Trim(LStr_Zeile) = "" Then
                        'Leerzeile, tue nichts.., => übergehen..
                    Else

                        'Test auf Trennzeichen

                        If InStr(1, LStr_Zeile, LStr_Trennzeichen) > 0 AndAlso LStr_Zeile.Split(Char.Parse(LStr_Trennzeichen)).Length >= 5 Then


                            ' Fields: 0 name, 1 WKN, 2 kept in LStr_temp, 3 price, 4 read into
                            ' LStr_Datum.
                            Dim LArr_Strings As String() = LStr_Zeile.Split(Char.Parse(LStr_Trennzeichen))

                            LCls_File_Kurse.WKN = ""
                            LCls_File_Kurse.AKTIENFIRMA = ""

                            LCls_File_Kurse.KursOpen = 0
                            LCls_File_Kurse.KursHigh = 0
                            LCls_File_Kurse.KursLow = 0
                            LCls_File_Kurse.KursClose = 0
                            LCls_File_Kurse.Umsatz = 0
                            LCls_File_Kurse.SPLITTINGFAKTOR = 1               '30.04.2019   

                            LStr_ISIN = ""
                            LCls_File_Kurse.TICKER = ""
                            LCls_File_Kurse.ISIN = ""

                            LCls_File_Kurse.AKTIENFIRMA = LArr_Strings(0)
                            LCls_File_Kurse.WKN = LArr_Strings(1)

                            LKursArt = KURSTYP.ST

                            LStr_temp = LArr_Strings(2)

                            ' Val reads up to the first character it cannot use and always takes a
                            ' dot as the decimal separator. Val("12.5") is 12.5, Val("12,5") is
                            ' 12, and Val("abc") is 0.
                            LCls_File_Kurse.KursClose = Val(Zahl_Wandel(LArr_Strings(3)))

                            LStr_Datum = LArr_Strings(4)

                        End If
                        LCls_File_Kurse.PROVIDER = "NORDINVEST"
                        LStr_Add_Kursname = "NORDINVEST-Fonds"

                        Prozent_Anzeige(LInt_ImportFenster, Format(LCls_File_Kurse.KursDatum, "dd.MM.yyyy") & " " & LCls_File_Kurse.AKTIENFIRMA, L_Integer_Prozent, Protokoll)

                        ' A price of 0, including text Val could not read, skips the line.
                        If LCls_File_Kurse.KursClose = 0 Then
                        Else

                            'Datum muss oben stehen:
                            LCls_File_Kurse.KursDatum = LDat_Datum
                            LCls_File_Kurse.DATUM = LCls_File_Kurse.KursDatum.ToOADate

                            '******************************************************************************
                            'Aktienname aufbereiten für Archiveintrag
                            Dim LClsAktieName As New FIMANAktienName
                            ' Only an existing security gets a price. The branch below can create
                            ' master data but imports no price for this line.
                            LClsAktieName = Aktienname_readSuchtext(LCls_File_Kurse.WKN, LSQLServer)

                            If LClsAktieName Is Nothing Then

                                If GBoo_Import_NeuAnlage = True Then
                                    LClsAktieName = New FIMANAktienName
                                    Dim LCls_Aktien_Kurs As New FIMANAktienKurs
                                    ' Returns False when no match is found, and then the security
                                    ' is created. When a match exists, it is created only if
                                    ' overwriting is allowed.
                                    lboo_OK = LCls_Aktien_Kurs.ReadAktienfirmaIsinWknKuerzel(LCls_File_Kurse.AKTIENFIRMA, LCls_File_Kurse.NR_Aktien, LCls_File_Kurse.ISIN, LCls_File_Kurse.WKN, LCls_File_Kurse.TICKER, LSQLServer, LClsAktieName.SPLITTINGFAKTOR, LClsAktieName.AKTIENART, FIMANMandant.GMandant)


                                    If lboo_OK = False Then
                                        LBoo_Kurs_ja_nein = True
                                    Else
                                        If LBoo_Kurse_ueberschreiben = True Then
                                            LBoo_Kurs_ja_nein = True
                                        Else
                                            LBoo_Kurs_ja_nein = False
                                        End If
                                    End If

                                    'Neuen Aktienname anlegen
                                    If LBoo_Kurs_ja_nein = True Then
                                        AktienStamm_NeuAnlage(LClsAktieName, LCls_File_Kurse, LStr_Add_Kursname, 1, Protokoll, LSQLServer)
                                    End If

                                End If

                                'Aktie existiert: Durchlauf
                            Else
                                LCls_File_Kurse.SPLITTINGFAKTOR = LClsAktieName.SPLITTINGFAKTOR
                                ' A stored factor of 0 is replaced by the neutral factor 1.
                                If LCls_File_Kurse.SPLITTINGFAKTOR = 0 Then LCls_File_Kurse.SPLITTINGFAKTOR = 1

                                ' The 52-week high and low of the security are passed on to
                                ' Import_Kurs.
                                Dim LTYP_MaxMinKurs As TYPE_AKTIEN_MAXMIN
                                LTYP_MaxMinKurs.MAX52_Wert = LClsAktieName.MAX52
                                LTYP_MaxMinKurs.MAX52_Datum = LClsAktieName.DATUM_MAX
                                LTYP_MaxMinKurs.MIN52_Wert = LClsAktieName.MIN52
                                LTYP_MaxMinKurs.MIN52_Datum = LClsAktieName.DATUM_MIN

                                LCls_File_Kurse.AKTIENFIRMA = LClsAktieName.AKTIE
                                LCls_File_Kurse.NR_Aktien = LClsAktieName.NR

                                ' The euro factor follows Help.Waehrung_Nr, because this file has
                                ' no currency column.
                                LCls_File_Kurse.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)

                                Dim LBOO_import_OK As Boolean = Import_Kurs(LClsAktieName, LCls_File_Kurse, LKursArt, LBoo_Kurse_ueberschreiben, Protokoll, LTYP_MaxMinKurs, LSQLServer)

                                If LBOO_import_OK = True Then
                                    ' Only lines Import_Kurs reports as successful count as
                                    ' imported.
                                    Lint_Anzahl_import_korrekt += 1
                                End If
                            End If
                        End If
                    End If
                End While

            End If
        End If

        'Dateien schliessen
        Unlock(Llng_file) : FileClose(Llng_file)

        ' The first count includes blank and skipped lines, so it can exceed the number imported
        ' even without errors.
        Hauptprotokoll_anzeigen("Import-Nordinvest", Protokoll, "Von " & Lint_Anzahl_Import_gesamt.ToString & " Datensätzen, wurden " & Lint_Anzahl_import_korrekt.ToString & " eingelesen", AgentenSpeakIcons.Information)

        Dim LDou_end_Zeit, LDou_Differenz_Zeit As Double
        LDou_end_Zeit = Now.ToOADate

        LDou_Differenz_Zeit = LDou_end_Zeit - MDou_Beginn_Zeit
        ' The difference is in days. Shown as a time of day, 90 seconds (about 0.0010417 days)
        ' gives "0:01:30". A duration of 24 hours or more wraps around, because the format has no
        ' day part.
        Hauptprotokoll_anzeigen("Import-Nordinvest", Protokoll, "Importdauer: " & Format(Date.FromOADate(LDou_Differenz_Zeit), "H:mm:ss"), AgentenSpeakIcons.Information)


        Hauptprotokoll_anzeigen("Import-Nordinvest", Protokoll, "Datenimport NORDINVEST ist beendet ...", AgentenSpeakIcons.Information)

        ' Logs the date that was read or chosen, even when no line was imported.
        Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "NORDINVEST", LDat_Datum_IN.ToShortDateString, True, LSQLServer, 2)

        ' Reached on every normal end. Only the open-failure, cancel and date-dialog exits skip it.
        GBoo_Berechnung_läuft = False

        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)

    End Sub

    ''' <summary>
    ''' Keeps the latest price (KURSDATUM and KURSWERT) and the one before it (KURSDATUM2 and
    ''' KURSWERT2). Dates are OLE Automation serials. Example: latest is 100 with value 10 and
    ''' previous is 99 with value 9. A new price dated 101 with value 11 gives latest 101/11 and
    ''' previous 100/10. A price dated 99.5 replaces only the previous. A price dated 98 changes
    ''' nothing.
    ''' </summary>
    Sub Import_Stammdaten_Tageswerte(AktienName As FIMANAktienName, LDou_Kurswert_Neu_ungeprüft As Double, LDou_Kursdatum_Neu_ungeprüft As Double, Protokoll As FIMANProtokoll)

        Try

            'Aktueller Stand:
            Dim LDou_Kurswert2 As Double = AktienName.KURSWERT2
            Dim LDou_Kursdatum2 As Double = AktienName.KURSDATUM2

            Dim LDou_Kurswert As Double = AktienName.KURSWERT
            Dim LDou_KursDatum As Double = AktienName.KURSDATUM

            'Wenn Test-Kursdatum größer-gleich letztes Stammdatum, dann Stammdaten ersetzen:
            If LDou_Kursdatum_Neu_ungeprüft >= LDou_KursDatum Then  ' größer Gleich => Sortierung

                'Stammdatum2 = Stammdatum
                LDou_Kursdatum2 = LDou_KursDatum
                ' Also reached when the date equals the latest. The same day imported twice leaves
                ' that date in both slots, with the older value as previous. A new date 100 with
                ' value 12 gives latest 100/12 and previous 100/10.
                LDou_Kurswert2 = LDou_Kurswert

                'neue Daten sichern
                LDou_KursDatum = LDou_Kursdatum_Neu_ungeprüft
                LDou_Kurswert = LDou_Kurswert_Neu_ungeprüft

            Else    'Neue Kursdatum kleiner reg_Datum

                'Stammdatum2 nur updaten, wenn größer dem Stammdatum2

                If LDou_Kursdatum_Neu_ungeprüft >= LDou_Kursdatum2 Then ' größer Gleich => Sortierung

                    'Hauptsächlich frühstes Datum oder fehlender Wert

                    LDou_Kursdatum2 = LDou_Kursdatum_Neu_ungeprüft
                    ' The new date lies between previous and latest, so only the previous slot
                    ' takes it.
                    LDou_Kurswert2 = LDou_Kurswert_Neu_ungeprüft

                Else
                    '===> Tu Nix, da Kursdatum kleiner als Stammdatum2

                End If

            End If

            'Gemerkte Werte in Stammdaten Backen:
            AktienName.KURSDATUM2 = LDou_Kursdatum2
            ' All four values are written back together, unchanged when the new price was older
            ' than both.
            AktienName.KURSWERT2 = LDou_Kurswert2
            AktienName.KURSDATUM = LDou_KursDatum
            AktienName.KURSWERT = LDou_Kurswert


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_Stammdaten_Tageswerte", ex, ex.Message, True, True, False)

            ' After an error, all four values are reset to 0, not left at their old values.
            AktienName.KURSDATUM2 = 0
            AktienName.KURSWERT2 = 0
            AktienName.KURSDATUM = 0
            AktienName.KURSWERT = 0

        End Try


    End Sub

    ''' <summary>
    ''' Writes the collected rows with the given SQL command, then closes the import through
    ''' ImportEnde.
    ''' </summary>
    Sub Import_KurseDataTable(ByVal LStrSQL As String, LBoo_EinlesenKorrekt As Boolean, LInt_ImportFenster As ImportFenster, Protokoll As FIMANProtokoll, _
                              ByVal DTImport As DataTable, ByVal LDou_Anzahl_Import_Gesamt As Double, ByVal LStr_File_Name As String, ByVal LStr_Anbieter As String, _
                              ByVal LSQLServer As SQLDatenbank)

        Try

            ' Returns the number of rows written correctly. ImportEnde compares it with the number
            ' read.
            Dim LDou_import_ok As Double = Import_KurseDataTable_allgemein(LStrSQL, LBoo_EinlesenKorrekt, LInt_ImportFenster, Protokoll, DTImport, LDou_Anzahl_Import_Gesamt, LStr_File_Name, LStr_Anbieter, LSQLServer)

            ' Skipped when the write throws, so the closing report only follows a completed write.
            ImportEnde(LStr_Anbieter, LBoo_EinlesenKorrekt, Protokoll, LInt_ImportFenster, LDou_Anzahl_Import_Gesamt, LDou_import_ok, LSQLServer)


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_KurseDataTable", ex, ex.Message, True, True, False)
        End Try

    End Sub

End Module
