Imports System.IO

Partial Module Internet_Kurs_Modul

#Region "Ab 24.03.2023----------------------"

    ''' <summary>
    ''' Reads a semicolon file with one header line and accepts only 11-field rows. Columns are
    ''' mapped by LInt_Format (1-2, 3-5 or 6). Valid records are collected in the bulk-copy table
    ''' and passed to Import_KurseDataTable with the ISIN command. Errors are shown through
    ''' Fehler.Anzeige and are not rethrown.
    ''' </summary>
    Public Function Import_Fidelity(ByVal LStr_File_Name As String,
                   ByVal LDat_letztes_ImportDatum As DateTime,
                   ByVal Protokoll As FIMANProtokoll,
                   ByVal LInt_ImportFenster As ImportFenster,
                   ByVal LBoo_Kurse_ueberschreiben As Boolean,
                   ByVal LvGitter_ImportListe As ListView,
                   ByVal LBoo_UebernahmeInStammdaten As Boolean,
                   ByVal LInt_Format As Integer,
                   ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LStr_Sql_Command As String
        Dim LStr_Trennzeichen As String
        Dim LInt_Zaehler As Integer
        Dim LBoo_Ok As Boolean
        Dim LBoo_Return As Boolean
        Dim LStr_KursTEST As String

        LStr_KursTEST = ""

        Dim AktienKurs As FIMANAktienKurs

        Dim LInt_SpaltenAnzahll As Integer
        Dim LInt_SpaltenAnzahlHelper As Integer

        LInt_SpaltenAnzahll = 0
        LInt_SpaltenAnzahlHelper = 0

        'Schalter
        GBoo_Berechnung_läuft = True

        ' Records are only created in the master data when the import came from the Kursimport
        ' menu. For every other protocol type this global flag is False.
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Kursimport Then
            'Wenn Protokoll.Protokoll_Art = 0 Dann ist das ein Import aus dem Menüpunkt Kurse, Kursimport
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        'Systemunterbrechung in der Windows Oberfläche verhindern
        OKON()

        Dim LStr_Import_Art As String
        LStr_Import_Art = "Fidelity"

        'Bemerkung für die textdatei
        '"Name";"Symbol";"ISIN";"Wert vom";"akt.Währung";"akt.Wert";"vor-Vortstag Währung";"vor-Vortstag Wert";"Vortag-Währung";"vortag-Wert";"letzter Update"
        '"Wert vom" "akt.Währung" "akt.Wert" ist Euro-Punkt-Komma (nicht: ISO_8859-15). Es wird derzeit nicht geprüft, ob Euro als Waehrungszeichen oder ISO_8859-15 vorkommen kann.
        'Abruf von Fidelity, ausgelesene Datendatei-Name: "IMPORT.CSV"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        '*****************************************
        '*****************************************
        '**** Einlesen und Datenstatz ************
        'Beginn der Zeitnahme
        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Trennzeichen = ";"
        LInt_Zaehler = 0
        LBoo_Ok = False

        Try

            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            'Anlegen der Import-Tabelle für SQL-Server
            Dim LDaT_SQL_BulkCopyData As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Import_Art)

            Dim streamReader As StreamReader = Nothing
            Try
                Dim LStr_Zeile As String = String.Empty

                'Das erste Element der einzelnen Datensätze
                Dim LStr_Kursart As String

                '*****************************************
                '*****************************************
                '**** Einlesen und Datenstatz ************

                'NikkoWKN:
                '"01.10.2018";"VOW3";""43.435";"EUR";"DE0007664039";"Volkswagen ST o.N."

                streamReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                ' The header line is discarded. For an empty file EndOfStream is already true, so
                ' the loop does not run.
                Dim LStr_Datensatz = streamReader.ReadLine() 'kopfdaten überspringen
                While Not streamReader.EndOfStream
                    ' Reset for each row. Any parse failure below clears it, and only that record
                    ' is dropped, not the whole file.
                    LBoo_Ok = True
                    ' Turns the quoted-comma layout into the semicolon layout before the quotes
                    ' are removed on the next line. This has to come first: once the quotes are
                    ' gone, a comma separator can no longer be told apart from a comma inside a
                    ' price. Example: "A","1,5" becomes "A;1,5" and then A;1,5.
                    LStr_Datensatz = streamReader.ReadLine.Replace("""" & "," & """", ";") ' In einzelne Felder auftrennen. Folgende Zeichenkette verhindert, dass Preise mit Tausenderstellen-Trennzeichen in Anführungszeichen gesetzt werden müssen: ","
                    LStr_Datensatz = LStr_Datensatz.Replace("""", "") 'ggf. vorhandene Anführungszeichen löschen
                    ' Lines without a separator, such as blank lines between files joined
                    ' together, are skipped and not counted as mismatches.
                    If LStr_Datensatz.IndexOf(LStr_Trennzeichen) < 0 Then Continue While 'leere Datensätze überspringen. So können mehrere Export-Dateien zusammengemixt werden.
                    Dim LStr_SplitStrings = LStr_Datensatz.Split(Char.Parse(LStr_Trennzeichen))
                    ' Only 11-field rows are parsed. A separator inside a name shifts the count,
                    ' so such a row is counted as a mismatch instead of being read.
                    If LStr_SplitStrings.Length = 11 Then
                        LInt_Zaehler = LInt_Zaehler + 1
                        AktienKurs = New FIMANAktienKurs
                        AktienKurs.NR = LInt_Zaehler
                        LStr_Kursart = ""
                        AktienKurs.Waehrung = ""

                        '*****************************************
                        '*****************************************
                        '**** Zuweisen der Inhalte ***************

                        If LInt_Format = 1 Or
                           LInt_Format = 2 Or
                           LInt_Format = 3 Or
                           LInt_Format = 4 Or
                           LInt_Format = 5 Then

                            ' Formats 1 to 5 share the first three columns: name, ISIN and WKN.
                            AktienKurs.AKTIENFIRMA = LStr_SplitStrings(0)
                            AktienKurs.ISIN = LStr_SplitStrings(1)
                            AktienKurs.WKN = LStr_SplitStrings(2)

                        End If

                        ' Formats 1 and 2: price in column 3, currency in column 4, date in column
                        ' 5.
                        If LInt_Format = 1 Or
                           LInt_Format = 2 Then

                            LStr_KursTEST = LStr_SplitStrings(3)
                            AktienKurs.Waehrung = LStr_SplitStrings(4)

                            Dim LStr_date As String = LStr_SplitStrings(5)
                            If Date.TryParse(LStr_date, AktienKurs.KursDatum) = False Then
                                LBoo_Ok = False
                            End If

                        End If

                        '*****************************************
                        '**** Zuweisen der Inhalte ***************

                        If LInt_Format = 3 Or
                           LInt_Format = 4 Or
                           LInt_Format = 5 Then

                            ' Formats 3 to 5 shift price, currency and date one column to the
                            ' right (columns 4, 5 and 6).
                            LStr_KursTEST = LStr_SplitStrings(4)
                            AktienKurs.Waehrung = LStr_SplitStrings(5)

                            Dim LStr_date As String = LStr_SplitStrings(6)

                            If Date.TryParse(LStr_date, AktienKurs.KursDatum) = False Then
                                LBoo_Ok = False
                            End If

                        End If

                        '*************************************************************************
                        '*********    Format: UnionWPKN    *******************************
                        '*************************************************************************

                        Dim LStr_Datum As String

                        ' Format 6 has no WKN. The price is in column 2, the currency in column 3,
                        ' and the date in column 6, which goes through Datumscheck before parsing.
                        If LInt_Format = 6 Then
                            AktienKurs.AKTIENFIRMA = LStr_SplitStrings(0)
                            AktienKurs.ISIN = LStr_SplitStrings(1)
                            AktienKurs.WKN = ""

                            LStr_KursTEST = LStr_SplitStrings(2)
                            AktienKurs.Waehrung = LStr_SplitStrings(3)

                            LStr_Datum = Datumscheck(LStr_SplitStrings(6))

                            If Date.TryParse(LStr_Datum, AktienKurs.KursDatum) = False Then
                                LBoo_Ok = False
                            End If

                        End If

                        ' Every dot is removed before parsing, so a dot is only ever treated as a
                        ' thousands separator. Example: "1.234,56" becomes "1234,56". A price in
                        ' this file must therefore use a comma as its decimal mark.
                        LStr_KursTEST = LStr_KursTEST.Replace(".", "") '10,00∙600,00∙="keine Punkte
                        Dim LStr_Test2 As String = PunktUmwandlung(LStr_KursTEST)

                        If Double.TryParse(LStr_Test2, AktienKurs.KursClose) = False Then
                            LBoo_Ok = False
                        End If

                        ' The files carry no open, high, low or turnover values, so these fields
                        ' are set to 0.
                        AktienKurs.KursOpen = 0
                        AktienKurs.KursHigh = 0
                        AktienKurs.KursLow = 0

                        AktienKurs.Umsatz = 0

                        AktienKurs.Info = ""
                        AktienKurs.TICKER = ""
                        AktienKurs.ERSATZ1 = ""
                        AktienKurs.ERSATZ2 = ""

                        ' The files carry no split information, so the factor is fixed at 1.
                        AktienKurs.SPLITTINGFAKTOR = 1

                        '***********************************************************
                        '29.08.2024
                        AktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(AktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Datenbank)
                        AktienKurs.PROVIDER = "Fidelity"

                        If LBoo_Ok = True Then
                            ' Stored as an OLE Automation date, meaning days since 30.12.1899.
                            ' Example: 01.10.2018 gives 43374.
                            AktienKurs.DATUM = AktienKurs.KursDatum.ToOADate
                            LDat_letztes_ImportDatum = ImportDatum_checken(AktienKurs.KursDatum, LDat_letztes_ImportDatum)
                            '*******************************************************************
                            ' Wert uebetragen
                            LDaT_SQL_BulkCopyData = AktienKurs.UebernahmeKurs(LDaT_SQL_BulkCopyData)
                            ' The function stays False unless at least one record is accepted. It
                            ' stays True even if a later exception is caught below.
                            Import_Fidelity = True 'ist nur für die Konsolenabfrage wichtig
                        End If

                    Else
                        ' Mismatched rows are counted. The helper keeps only the width of the last
                        ' mismatched row.
                        LInt_SpaltenAnzahll = LInt_SpaltenAnzahll + 1
                        ' Overwritten on every mismatch, so the report shows the width of the last
                        ' such row only.
                        LInt_SpaltenAnzahlHelper = LStr_SplitStrings.Length
                    End If

                End While

                ' Mismatches are reported once after the whole file rather than per row. This is
                ' not reached if an exception is thrown.
                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenAnzahll, 10, LInt_SpaltenAnzahlHelper, "Fidelity", LStr_File_Name, Protokoll)
                ' Forced back to True so that a failure on the last row does not block the
                ' database import. Each record's validity was already decided inside the loop.
                LBoo_Ok = True 'alles ok
                ' This count includes 11-field rows that were later dropped for a bad date or
                ' price, because LInt_Zaehler is raised before validation.
                Dim LInt_DS_Ges = LInt_Zaehler

                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)

                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Hauptprotokoll_anzeigen("Import-Fidelity", Protokoll, "Werte für " & LStr_Import_Art & " wurden eingelesen", AgentenSpeakIcons.Informaion)

                ' Fidelity records carry an ISIN, so the ISIN command is used to match records
                ' during import.
                Dim LStr_SQL_ISIN_Command = FIMANAktienKurs.SQLCommandISIN()

                Import_KurseDataTable(LStr_SQL_ISIN_Command, LBoo_Ok, LInt_ImportFenster, Protokoll, LDaT_SQL_BulkCopyData, LvGitter_ImportListe, LInt_DS_Ges, LStr_File_Name, LStr_Import_Art, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Fidelity_Einlesen", ex, ex.Message, True, True, False)

            Finally
                ' Closed on every path, so the file is released even after a read or import error.
                If streamReader IsNot Nothing Then streamReader.Close()
            End Try
        Catch ex As Exception
            LBoo_Ok = False
            ' Catches failures before the reader exists, such as building the import table. The
            ' inner Catch handles read and import errors.
            Fehler.Anzeige("ERROR", "Import_UnionWKN_Einlesen3", ex, ex.Message, True, True, False)
        End Try

    End Function


    ''' <summary>
    ''' Reads a comma-separated Union file whose first line holds the date, and accepts only 7-field
    ''' rows. Prices go into the bulk-copy table and are imported through the WKN command.
    ''' </summary>
    Public Sub Import_UnionWKN(ByVal LStr_File_Name As String,
                   ByVal LDat_letztes_ImportDatum As DateTime,
                   ByVal Protokoll As FIMANProtokoll,
                   ByVal LInt_ImportFenster As ImportFenster,
                   ByVal LBoo_Kurse_ueberschreiben As Boolean,
                   ByVal LvGitter_ImportListe As ListView,
                   ByVal LBoo_UebernahmeInStammdaten As Boolean,
                   ByVal LSQLServer As SQLDatenbank)

        Dim LStr_Sql_Command As String
        Dim LStr_Trennzeichen As String
        Dim LInt_Zaehler As Integer
        Dim LBoo_Ok As Boolean
        Dim LStr_KursTEST As String

        LStr_KursTEST = ""

        Dim AktienKurs As FIMANAktienKurs

        Dim LInt_SpaltenAnzahll As Integer
        Dim LInt_SpaltenAnzahlHelper As Integer

        LInt_SpaltenAnzahll = 0
        LInt_SpaltenAnzahlHelper = 0

        'Schalter
        GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Kursimport Then
            'Wenn Protokoll.Protokoll_Art = 0 Dann ist das ein Import aus dem Menüpunkt Kurse, Kursimport
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        'Systemunterbrechung in der Windows Oberfläche verhindern
        OKON()

        Dim LStr_Import_Art As String
        LStr_Import_Art = "Union"

        'Bemerkung für die textdatei
        'Aktiengesellschaft;WPKN; WKN; DATUM; LETZTER KURS
        '"ALLIANZ SE","A1JHGJ","840400","2016-12-28","171.4"    Euro-Punkt-Komma
        'Abruf von union, ausgelesene Datendatei-Name: "AktienDB.csv"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        '*****************************************
        '*****************************************
        '**** Einlesen und Datenstatz ************
        'Beginn der Zeitnahme
        MDou_Beginn_Zeit = Now.ToOADate

        ' Quotes are stripped before splitting on commas. A comma inside a quoted name therefore
        ' adds a field, and the row fails the 7-field check.
        LStr_Trennzeichen = ","
        LInt_Zaehler = 0
        LBoo_Ok = False

        Try

            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            'Anlegen der Import-Tabelle für SQL-Server
            Dim LDaT_SQL_BulkCopyData As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Import_Art)

            Dim streamReader As StreamReader = Nothing
            Try
                Dim LStr_Zeile As String = String.Empty

                'Das erste Element der einzelnen Datensätze
                Dim LStr_Kursart As String

                '*****************************************
                '*****************************************
                '**** Einlesen und Datenstatz ************

                'NikkoWKN:
                '"01.12.2016","A0BMTP","DE000A0BMTP0","","","","MU"
                '"Daimler","766400","840400","2016-12-28","52.91"

                streamReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                'letztes_ImportDatum
                Dim LStr_Datensatz = streamReader.ReadLine
                ' The first line of a UnionWKN file is the date for the whole file, not a data
                ' row. It sets the starting last-import date, and through LStr_Datensatz it is
                ' also the price date of every record.
                LDat_letztes_ImportDatum = Helper.ConvertToDate(LStr_Datensatz)

                While streamReader.EndOfStream = False
                    LBoo_Ok = True
                    LStr_Zeile = streamReader.ReadLine.Replace("""", "") 'ggf. vorhandene Anführungszeichen löschen
                    If LStr_Zeile.IndexOf(LStr_Trennzeichen) < 0 Then Continue While 'leere Datensätze überspringen. So können mehrere Export-Dateien zusammengemixt werden.
                    Dim LStr_SplitStrings = LStr_Zeile.Split(Char.Parse(LStr_Trennzeichen))
                    If LStr_SplitStrings.Length = 7 Then
                        LInt_Zaehler = LInt_Zaehler + 1
                        AktienKurs = New FIMANAktienKurs
                        AktienKurs.NR = LInt_Zaehler
                        LStr_Kursart = ""

                        '*****************************************
                        '*****************************************
                        '**** Zuweisen der Inhalte ***************

                        AktienKurs.AKTIENFIRMA = LStr_SplitStrings(0)
                        AktienKurs.WKN = LStr_SplitStrings(1)
                        LStr_KursTEST = LStr_SplitStrings(2)

                        ' Unlike the Fidelity import, dots are not removed here first, so the
                        ' price string goes to PunktUmwandlung unchanged.
                        Dim LStr_Test2 As String = PunktUmwandlung(LStr_SplitStrings(3))
                        If Double.TryParse(LStr_Test2, AktienKurs.KursClose) = False Then
                            LBoo_Ok = False
                        End If

                        ' The price date of every row comes from the first line of the file. If
                        ' that line does not parse, every record in the file is dropped, even
                        ' though the rows themselves have the right width.
                        Dim LStr_date As String = LStr_Datensatz
                        If Date.TryParse(LStr_date, AktienKurs.KursDatum) = False Then
                            LBoo_Ok = False
                        End If

                        AktienKurs.KursOpen = 0
                        AktienKurs.KursHigh = 0
                        AktienKurs.KursLow = 0

                        AktienKurs.Umsatz = 0

                        ' ISIN is left empty because these records are matched by WKN.
                        AktienKurs.ISIN = ""
                        AktienKurs.Info = ""
                        AktienKurs.TICKER = ""
                        AktienKurs.ERSATZ1 = ""
                        AktienKurs.ERSATZ2 = ""

                        AktienKurs.SPLITTINGFAKTOR = 1

                        '***********************************************************
                        '29.08.2024
                        AktienKurs.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)
                        AktienKurs.PROVIDER = "UnionWKN"

                        If LBoo_Ok = True Then
                            AktienKurs.DATUM = AktienKurs.KursDatum.ToOADate
                            LDat_letztes_ImportDatum = ImportDatum_checken(AktienKurs.KursDatum, LDat_letztes_ImportDatum)
                            '*******************************************************************
                            ' Wert uebetragen
                            LDaT_SQL_BulkCopyData = AktienKurs.UebernahmeKurs(LDaT_SQL_BulkCopyData)
                        End If


                    Else
                        LInt_SpaltenAnzahll = LInt_SpaltenAnzahll + 1
                        LInt_SpaltenAnzahlHelper = LStr_SplitStrings.Length
                    End If

                End While

                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenAnzahll, 10, LInt_SpaltenAnzahlHelper, "UnionWKN", LStr_File_Name, Protokoll)
                LBoo_Ok = True 'alles ok
                Dim LInt_DS_Ges = LInt_Zaehler

                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)

                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim LStr_SQL_WKN_Command = FIMANAktienKurs.SQLCommandWKN()

                Import_KurseDataTable(LStr_SQL_WKN_Command, LBoo_Ok, LInt_ImportFenster, Protokoll, LDaT_SQL_BulkCopyData, LvGitter_ImportListe, LInt_DS_Ges, LStr_File_Name, LStr_Import_Art, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_UnionWKN_Einlesen", ex, ex.Message, True, True, False)

            Finally
                If streamReader IsNot Nothing Then streamReader.Close()
            End Try
        Catch ex As Exception
            LBoo_Ok = False
            Fehler.Anzeige("ERROR", "Import_UnionWKN_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads a semicolon Union file whose first line holds the date, and accepts only 7-field rows.
    ''' The currency defaults to EUR. Import runs through the WKN command.
    ''' </summary>
    Public Sub Import_UnionWPKN(ByVal LStr_File_Name As String,
                   ByVal LDat_letztes_ImportDatum As DateTime,
                   ByVal Protokoll As FIMANProtokoll,
                   ByVal LInt_ImportFenster As ImportFenster,
                   ByVal LBoo_Kurse_ueberschreiben As Boolean,
                   ByVal LvGitter_ImportListe As ListView,
                   ByVal LBoo_UebernahmeInStammdaten As Boolean,
                   ByVal LSQLServer As SQLDatenbank)


        Dim LStr_Sql_Command As String
        Dim LStr_Trennzeichen As String
        Dim LInt_Zaehler As Integer
        Dim LBoo_Ok As Boolean
        Dim LStr_KursTEST As String

        LStr_KursTEST = ""

        Dim AktienKurs As FIMANAktienKurs

        Dim LInt_SpaltenAnzahll As Integer
        Dim LInt_SpaltenAnzahlHelper As Integer

        LInt_SpaltenAnzahll = 0
        LInt_SpaltenAnzahlHelper = 0

        'Schalter
        GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Kursimport Then
            'Wenn Protokoll.Protokoll_Art = 0 Dann ist das ein Import aus dem Menüpunkt Kurse, Kursimport
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        'Systemunterbrechung in der Windows Oberfläche verhindern
        OKON()

        Dim LStr_Import_Art As String
        LStr_Import_Art = "Union"

        'Bemerkung für die textdatei
        'Aktiengesellschaft;WPKN; WKN; DATUM; LETZTER KURS
        '"ALLIANZ SE";"A1JHGJ";"840400";"2016-12-28";"171.4"
        'Abruf von union, ausgelesene Datendatei-Name: "AktienDB.csv"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        '*****************************************
        '*****************************************
        '**** Einlesen und Datenstatz ************
        'Beginn der Zeitnahme
        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Trennzeichen = ";"
        LInt_Zaehler = 0
        LBoo_Ok = False

        Try

            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            'Anlegen der Import-Tabelle für SQL-Server
            Dim LDaT_SQL_BulkCopyData As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Import_Art)

            Dim streamReader As StreamReader = Nothing
            Try
                Dim LStr_Zeile As String = String.Empty

                'Das erste Element der einzelnen Datensätze
                Dim LStr_Kursart As String

                '*****************************************
                '*****************************************
                '**** Einlesen und Datenstatz ************

                'NikkoWKN:
                'KopfDaten,"NIKKO ASSET MANAGEMENT EUROPE LTD",240118,,
                '"01.12.2016","A0BMTP","DE000A0BMTP0","","","","MU"
                '"Daimler AG";"840400";"2016-12-28";"52.91"

                streamReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                'letztes_ImportDatum
                Dim LStr_Datensatz = streamReader.ReadLine

                While streamReader.EndOfStream = False
                    LBoo_Ok = True
                    LStr_Zeile = streamReader.ReadLine.Replace("""", "") 'ggf. vorhandene Anführungszeichen löschen
                    If LStr_Zeile.IndexOf(LStr_Trennzeichen) < 0 Then Continue While 'leere Datensätze überspringen. So können mehrere Export-Dateien zusammengemixt werden.
                    Dim LStr_SplitStrings = LStr_Zeile.Split(Char.Parse(";"))
                    If LStr_SplitStrings.Length = 7 Then
                        LInt_Zaehler = LInt_Zaehler + 1
                        AktienKurs = New FIMANAktienKurs
                        AktienKurs.NR = LInt_Zaehler
                        LStr_Kursart = ""

                        '*****************************************
                        '*****************************************
                        '**** Zuweisen der Inhalte ***************

                        AktienKurs.AKTIENFIRMA = LStr_SplitStrings(0)
                        AktienKurs.WKN = LStr_SplitStrings(1)
                        LStr_KursTEST = LStr_SplitStrings(2)

                        Dim LStr_Test2 As String = PunktUmwandlung(LStr_SplitStrings(3))
                        If Double.TryParse(LStr_Test2, AktienKurs.KursClose) = False Then
                            LBoo_Ok = False
                        End If

                        ' The first line is used as the price date for every row and is parsed
                        ' directly with Date.TryParse. If it cannot be parsed, no record of the
                        ' file is accepted.
                        Dim LStr_date As String = LStr_Datensatz
                        If Date.TryParse(LStr_date, AktienKurs.KursDatum) = False Then
                            LBoo_Ok = False
                        End If

                        AktienKurs.KursOpen = 0
                        AktienKurs.KursHigh = 0
                        AktienKurs.KursLow = 0

                        AktienKurs.Umsatz = 0

                        AktienKurs.ISIN = ""
                        AktienKurs.Info = ""
                        AktienKurs.TICKER = ""
                        AktienKurs.ERSATZ1 = ""
                        AktienKurs.ERSATZ2 = ""
                        AktienKurs.Waehrung = "EUR" 'Standard Union funds
                        ' Any name containing "USD" switches the currency, for example "Union USD
                        ' Fund" becomes USD. The match is case-sensitive, so "usd" keeps EUR.
                        If AktienKurs.AKTIENFIRMA.IndexOf("USD") >= 0 Then AktienKurs.Waehrung = "USD" 'Union-Dollarfonds

                        AktienKurs.SPLITTINGFAKTOR = 1

                        '***********************************************************
                        '29.08.2024

                        AktienKurs.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)
                        AktienKurs.PROVIDER = "UnionWPKN"

                        If LBoo_Ok = True Then
                            AktienKurs.DATUM = AktienKurs.KursDatum.ToOADate
                            LDat_letztes_ImportDatum = ImportDatum_checken(AktienKurs.KursDatum, LDat_letztes_ImportDatum)
                            '*******************************************************************
                            ' Wert uebetragen
                            LDaT_SQL_BulkCopyData = AktienKurs.UebernahmeKurs(LDaT_SQL_BulkCopyData)
                        End If


                    Else
                        LInt_SpaltenAnzahll = LInt_SpaltenAnzahll + 1
                        LInt_SpaltenAnzahlHelper = LStr_SplitStrings.Length
                    End If

                End While

                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenAnzahll, 10, LInt_SpaltenAnzahlHelper, "UnionWPKN", LStr_File_Name, Protokoll)
                LBoo_Ok = True 'alles ok
                Dim LInt_DS_Ges = LInt_Zaehler

                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)

                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim LStr_SQL_WKN_Command = FIMANAktienKurs.SQLCommandWKN()

                Import_KurseDataTable(LStr_SQL_WKN_Command, LBoo_Ok, LInt_ImportFenster, Protokoll, LDaT_SQL_BulkCopyData, LvGitter_ImportListe, LInt_DS_Ges, LStr_File_Name, LStr_Import_Art, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_UnionWPKN_Einlesen", ex, ex.Message, True, True, False)

            Finally
                If streamReader IsNot Nothing Then streamReader.Close()
            End Try
        Catch ex As Exception
            LBoo_Ok = False
            Fehler.Anzeige("ERROR", "Import_UnionWPKN_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads a semicolon Union file with no header skip, so the first line is treated as data. A
    ''' header without exactly 7 fields only adds to the mismatch count. Import runs through the
    ''' ISIN command.
    ''' </summary>
    Public Function Import_UnionISIN(ByVal LStr_File_Name As String,
               ByVal LDat_letztes_ImportDatum As DateTime,
               ByVal Protokoll As FIMANProtokoll,
               ByVal LInt_ImportFenster As ImportFenster,
               ByVal LBoo_Kurse_ueberschreiben As Boolean,
               ByVal LvGitter_ImportListe As ListView,
               ByVal LBoo_UebernahmeInStammdaten As Boolean,
               ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LStr_Sql_Command As String
        Dim LStr_Trennzeichen As String
        Dim LInt_Zaehler As Integer
        Dim LBoo_Ok As Boolean
        Dim LBoo_Return As Boolean
        Dim LStr_KursTEST As String

        LStr_KursTEST = ""

        Dim AktienKurs As FIMANAktienKurs

        Dim LInt_SpaltenAnzahll As Integer
        Dim LInt_SpaltenAnzahlHelper As Integer

        LInt_SpaltenAnzahll = 0
        LInt_SpaltenAnzahlHelper = 0

        'Schalter
        GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Kursimport Then
            'Wenn Protokoll.Protokoll_Art = 0 Dann ist das ein Import aus dem Menüpunkt Kurse, Kursimport
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        'Systemunterbrechung in der Windows Oberfläche verhindern
        OKON()

        Dim LStr_Import_Art As String
        LStr_Import_Art = "Union"

        'Bemerkung für die textdatei
        '"Dow Jones Global Titans 50";"US4642878049";"U0D82R";"2021-04-12";"18.7USD";"0";"0"
        'Abruf von union, ausgelesene Datendatei-Name: "AktienDB.csv"

        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        '*****************************************
        '*****************************************
        '**** Einlesen und Datenstatz ************
        'Beginn der Zeitnahme
        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Trennzeichen = ";"
        LInt_Zaehler = 0
        LBoo_Ok = False
        Try

            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            'Anlegen der Import-Tabelle für SQL-Server
            Dim LDaT_SQL_BulkCopyData As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Import_Art)

            Dim streamReader As StreamReader = Nothing
            Try
                Dim LStr_Zeile As String = String.Empty

                '*****************************************
                '*****************************************
                '**** Einlesen und Datenstatz ************

                'NikkoWKN:,"KopfDaten,"NIKKO ASSET MANAGEMENT EUROPE LTD",250418,,
                '""DAXglobal Agribusiness ""","US2642878488","U0YFHM","2021-04-17","48.8USD","0","0"")
                'Datenformat: 
                '18.2USD
                'Suchen von ein oder zwei Zeichen als Währungszeichen, ohne EURO

                streamReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)

                While streamReader.EndOfStream = False
                    LBoo_Ok = True
                    LStr_Zeile = streamReader.ReadLine.Replace("""", "") 'ggf. vorhandene Anführungszeichen löschen
                    If LStr_Zeile.IndexOf(LStr_Trennzeichen) < 0 Then Continue While 'leere Datensätze überspringen. So können mehrere Export-Dateien zusammengemixt werden.
                    Dim LStr_SplitStrings = LStr_Zeile.Split(Char.Parse(";"))
                    If LStr_SplitStrings.Length = 7 Then
                        LInt_Zaehler = LInt_Zaehler + 1
                        AktienKurs = New FIMANAktienKurs
                        AktienKurs.NR = LInt_Zaehler

                        '*****************************************
                        '*****************************************
                        '**** Zuweisen der Inhalte ***************

                        AktienKurs.AKTIENFIRMA = LStr_SplitStrings(0)
                        AktienKurs.ISIN = LStr_SplitStrings(1)
                        Dim LStr_Kurs As String = LStr_SplitStrings(2)
                        Dim LStr_Währung As String
                        ' The currency is taken from a suffix on the price field, for example
                        ' "18.7USD" gives USD and the price "18.7". IndexOf > 0 matches only when
                        ' something comes before the code. If neither EUR nor USD is found,
                        ' Waehrung is not set here and the suffix stays in the string that is
                        ' parsed.
                        If LStr_SplitStrings(4).IndexOf("EUR") > 0 Then
                            AktienKurs.Waehrung = "EUR"
                            LStr_SplitStrings(4) = LStr_SplitStrings(4).Replace("EUR", "")
                        ElseIf LStr_SplitStrings(4).IndexOf("USD") > 0 Then
                            AktienKurs.Waehrung = "USD"
                            LStr_SplitStrings(4) = LStr_SplitStrings(4).Replace("USD", "")
                        End If

                        Dim LStr_Test2 As String = PunktUmwandlung(LStr_SplitStrings(4))
                        If Double.TryParse(LStr_Test2, AktienKurs.KursClose) = False Then
                            LBoo_Ok = False
                        End If

                        Dim LStr_date As String = LStr_Kurs

                        If Date.TryParse(LStr_date, AktienKurs.KursDatum) = False Then
                            LBoo_Ok = False
                        End If

                        AktienKurs.KursOpen = 0
                        AktienKurs.KursHigh = 0
                        AktienKurs.KursLow = 0

                        AktienKurs.Umsatz = 0

                        AktienKurs.WKN = ""
                        AktienKurs.Info = ""
                        AktienKurs.TICKER = ""
                        AktienKurs.ERSATZ1 = ""
                        AktienKurs.ERSATZ2 = ""
                        ' A name containing "USD" sets the currency to USD, overriding whatever
                        ' was taken from the price field.
                        If AktienKurs.AKTIENFIRMA.IndexOf("USD") >= 0 Then AktienKurs.Waehrung = "USD"

                        AktienKurs.SPLITTINGFAKTOR = 1

                        '***********************************************************
                        '29.08.2024
                        AktienKurs.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)
                        AktienKurs.PROVIDER = "UnionWPKN"

                        If LBoo_Ok = True Then
                            AktienKurs.DATUM = AktienKurs.KursDatum.ToOADate
                            LDat_letztes_ImportDatum = ImportDatum_checken(AktienKurs.KursDatum, LDat_letztes_ImportDatum)

                            '*******************************************************************
                            ' Wert uebetragen

                            LDaT_SQL_BulkCopyData = AktienKurs.UebernahmeKurs(LDaT_SQL_BulkCopyData)
                            ' Returns True as soon as one record is accepted. If a read error
                            ' follows, it is reported but the return value stays True.
                            Import_UnionISIN = True

                        End If

                    Else
                        LInt_SpaltenAnzahll = LInt_SpaltenAnzahll + 1
                        LInt_SpaltenAnzahlHelper = LStr_SplitStrings.Length
                    End If

                End While

                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenAnzahll, 10, LInt_SpaltenAnzahlHelper, "UnionISIN", LStr_File_Name, Protokoll)
                LBoo_Ok = True 'alles ok
                Dim LInt_DS_Ges = LInt_Zaehler

                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)

                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim LStr_SQL_ISIN_Command = FIMANAktienKurs.SQLCommandISIN()

                Import_KurseDataTable(LStr_SQL_ISIN_Command, LBoo_Ok, LInt_ImportFenster, Protokoll, LDaT_SQL_BulkCopyData, LvGitter_ImportListe, LInt_DS_Ges, LStr_File_Name, LStr_Import_Art, LDat_letztes_ImportDatum,
                                    LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_UnionWPKN_Einlesen", ex, ex.Message, True, True, False)

            Finally
                If streamReader IsNot Nothing Then streamReader.Close()
            End Try
        Catch ex As Exception
            LBoo_Ok = False
            Fehler.Anzeige("ERROR", "Import_UnionWPKN_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Function
#End Region

#Region "FinanzenNet.de"
    ''' <summary>
    ''' Returns the parsed records as a list without touching the database. A missing file gives an
    ''' empty list. After an exception, the records read so far are still returned.
    ''' LDat_letztes_ImportDatum is ByVal, so its updates stay inside this function.
    ''' </summary>
    Public Function Import_FinanzenNet_Liste(ByVal LStr_File_Name As String,
                         ByVal LStr_Anbieter As String,
                         ByVal LDat_letztes_ImportDatum As Date,
                         ByVal LBoo_EOD As Boolean,
                         ByVal Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)

        Dim LIst_Kurse As New List(Of FIMANAktienKurs)

        Dim LInt_Dateneinlesen As Integer = 0

        Dim LInt_SpaltenAnzahll As Integer
        Dim LInt_SpaltenAnzahlHelper As Integer


        'Datei lesen
        If File.Exists(LStr_File_Name) Then

            Dim streamReader As StreamReader = Nothing
            Try
                Dim LStr_Zeile As String = String.Empty
                Dim LKursDatum As String

                '*****************************************
                '*****************************************
                '**** Einlesen und Datenstatz ************
                'Datum in der Datei:
                '"Samstag , 18.04.20 23:00"

                streamReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LStr_Datensatz As String = String.Empty
                While Not streamReader.EndOfStream
                    Dim LBoo_OK = True

                    LStr_Datensatz = streamReader.ReadLine

                    If LStr_Datensatz.IndexOf(";") < 0 Then Continue While 'leere Datensätze überspringen
                    Dim LStr_SplitStrings = LStr_Datensatz.Split(";")

                    If LStr_SplitStrings.Length = 10 Then
                        'wenn das wirklich textdaten enthält
                        LInt_Dateneinlesen = LInt_Dateneinlesen + 1
                        '"27.09.21";"02:00";"TELEFONICA";"ES0178430E18";"1,400";"1,404";"1,354";"1,358";"494.503";"";"EUR"
                        Dim LAktienKurs = New FIMANAktienKurs
                        LAktienKurs.NR = LInt_Dateneinlesen
                        ' The date is in column 6. Unless LBoo_EOD is set, the time from column 7
                        ' is appended, for example "27.09.21" + " " + "02:00" gives "27.09.21
                        ' 02:00".
                        LKursDatum = LStr_SplitStrings(6)
                        If LBoo_EOD = False Then
                            LKursDatum = LKursDatum & " " & LStr_SplitStrings(7)
                        End If
                        If Date.TryParse(LKursDatum, LAktienKurs.KursDatum) = False Then
                            LBoo_OK = False
                        End If

                        LAktienKurs.AKTIENFIRMA = FIMANDatenbank.LaengenPrüfung(LStr_SplitStrings(0), 40)
                        LAktienKurs.WKN = ""
                        LAktienKurs.ISIN = FIMANDatenbank.LaengenPrüfung(LStr_SplitStrings(1), 250)
                        LAktienKurs.TICKER = ""
                        Dim LStr_Zeit As String

                        ' The close price in column 2 is required. If it does not parse, the
                        ' record is dropped.
                        LStr_Zeit = PunktUmwandlung(LStr_SplitStrings(2))
                        If Double.TryParse(LStr_Zeit, LAktienKurs.KursClose) = False Then
                            LBoo_OK = False
                        End If

                        ' Double.TryParse sets the value to 0 when it fails, so entries like ":"
                        ' end up as 0, as intended, and the record is still kept. Only the close
                        ' price decides acceptance.
                        LStr_Zeit = PunktUmwandlung(LStr_SplitStrings(4))
                        If Double.TryParse(LStr_Zeit, LAktienKurs.KursLow) = False Then
                            'hier kommt ":0::" etc. vor, die auf "0" gesetzt werden sollen
                        End If
                        LStr_Zeit = PunktUmwandlung(LStr_SplitStrings(5))
                        If Double.TryParse(LStr_Zeit, LAktienKurs.KursHigh) = False Then
                            'hier kommt etwas öfter ":" vor, die auf "0" gesetzt werden sollen
                        End If

                        ' The currency is taken from column 8. Columns 3 and 9 are not read.
                        LAktienKurs.Waehrung = FIMANDatenbank.LaengenPrüfung(LStr_SplitStrings(8), 3)
                        LAktienKurs.SPLITTINGFAKTOR = 1
                        ' Only EUR records get a factor from the currency lookup. Every other
                        ' currency is stored with factor 1.
                        If LAktienKurs.Waehrung = "EUR" Then
                            LAktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LAktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Datenbank)
                        Else
                            LAktienKurs.Eurofaktor = 1
                        End If

                        ' Both PROVIDER and Info take the caller's provider name.
                        LAktienKurs.PROVIDER = FIMANDatenbank.LaengenPrüfung(LStr_Anbieter, 40)
                        LAktienKurs.Info = FIMANDatenbank.LaengenPrüfung(LStr_Anbieter, 40)
                        LAktienKurs.ERSATZ1 = ""
                        LAktienKurs.ERSATZ2 = ""

                        ' Only records with a parsed date and close price are added. NR is
                        ' assigned before this check, so the numbers in the list can have gaps.
                        If LBoo_OK = True Then
                            LAktienKurs.DATUM = LAktienKurs.KursDatum.ToOADate
                            LDat_letztes_ImportDatum = ImportDatum_checken(LAktienKurs.KursDatum, LDat_letztes_ImportDatum)
                            LIst_Kurse.Add(LAktienKurs)

                        End If
                    Else
                        LInt_SpaltenAnzahll = LInt_SpaltenAnzahll + 1
                        LInt_SpaltenAnzahlHelper = LStr_SplitStrings.Length
                    End If

                End While

                ' Reported once after the file is read. This is skipped if an exception was thrown
                ' while reading.
                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenAnzahll, 10, LInt_SpaltenAnzahlHelper, "FinanzenNet_Liste", LStr_File_Name, Protokoll)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_ArivaDe_Indexes_Liste", ex, ex.Message, True, True, False)
            Finally
                If streamReader IsNot Nothing Then streamReader.Close()
            End Try
        End If

        Return LIst_Kurse
    End Function
#End Region

#Region "OnvistaDe"
    ''' <summary>
    ''' Same flow as the FinanzenNet list, but for 8-field rows. The columns are date, time, name,
    ''' WKN, ISIN, ticker, close and currency. Low and high are always 0.
    ''' </summary>
    Public Function Import_OnvistaDe_Liste(ByVal LStr_File_Name As String,
                                           ByVal LStr_Anbieter As String,
                                           ByVal LDat_letztes_ImportDatum As Date,
                                           ByVal LBoo_EOD As Boolean,
                                           ByVal Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)

        Dim LIst_Kurse As New List(Of FIMANAktienKurs)

        Dim LInt_Dateneinlesen As Integer = 0

        Dim LInt_SpaltenAnzahll As Integer
        Dim LInt_SpaltenAnzahlHelper As Integer


        'Datei lesen
        If File.Exists(LStr_File_Name) Then

            Dim streamReader As StreamReader = Nothing
            Try
                Dim LStr_Zeile As String = String.Empty
                Dim LKursDatum As String

                '*****************************************
                '*****************************************
                '**** Einlesen und Datenstatz ************
                'Datum in der Datei:
                '"Samstag , 18.04.20 23:00"

                streamReader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LStr_Datensatz As String = String.Empty
                While Not streamReader.EndOfStream
                    Dim LBoo_OK = True

                    LStr_Datensatz = streamReader.ReadLine

                    If LStr_Datensatz.IndexOf(";") < 0 Then Continue While 'leere Datensätze überspringen
                    Dim LStr_SplitStrings = LStr_Datensatz.Split(";")

                    If LStr_SplitStrings.Length = 8 Then
                        'wenn das wirklich textdaten enthält
                        LInt_Dateneinlesen = LInt_Dateneinlesen + 1
                        '"27.09.21";"02:00";"TELEFONICA";"ES0178430E18";"1,400";"1,404";"1,354";"1,358";"494.503";"";"EUR"
                        Dim LAktienKurs = New FIMANAktienKurs
                        LAktienKurs.NR = LInt_Dateneinlesen
                        ' The date is in column 0. Unless LBoo_EOD is set, the time from column 1
                        ' is appended, so intraday records keep their time.
                        LKursDatum = LStr_SplitStrings(0)
                        If LBoo_EOD = False Then
                            LKursDatum = LKursDatum & " " & LStr_SplitStrings(1)
                        End If
                        If Date.TryParse(LKursDatum, LAktienKurs.KursDatum) = False Then
                            LBoo_OK = False
                        End If

                        LAktienKurs.AKTIENFIRMA = FIMANDatenbank.LaengenPrüfung(LStr_SplitStrings(2), 40)
                        LAktienKurs.WKN = FIMANDatenbank.LaengenPrüfung(LStr_SplitStrings(3), 250)
                        LAktienKurs.ISIN = FIMANDatenbank.LaengenPrüfung(LStr_SplitStrings(4), 250)
                        LAktienKurs.TICKER = FIMANDatenbank.LaengenPrüfung(LStr_SplitStrings(5), 250)
                        Dim LStr_Zeit As String

                        LStr_Zeit = PunktUmwandlung(LStr_SplitStrings(6))
                        If Double.TryParse(LStr_Zeit, LAktienKurs.KursClose) = False Then
                            LBoo_OK = False
                        End If

                        LAktienKurs.KursLow = 0
                        LAktienKurs.KursHigh = 0

                        LAktienKurs.Waehrung = FIMANDatenbank.LaengenPrüfung(LStr_SplitStrings(7), 3)
                        LAktienKurs.SPLITTINGFAKTOR = 1
                        ' Only EUR records get a factor from the currency lookup. Every other
                        ' currency is stored with factor 1.
                        If LAktienKurs.Waehrung = "EUR" Then
                            LAktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LAktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Datenbank)
                        Else
                            LAktienKurs.Eurofaktor = 1
                        End If

                        LAktienKurs.PROVIDER = FIMANDatenbank.LaengenPrüfung(LStr_Anbieter, 40)
                        LAktienKurs.Info = FIMANDatenbank.LaengenPrüfung(LStr_Anbieter, 40)
                        LAktienKurs.ERSATZ1 = ""
                        LAktienKurs.ERSATZ2 = ""
                        ' Only records with a parsed date and close price are added. NR was
                        ' assigned before this check, so the numbers in the list can have gaps.
                        If LBoo_OK = True Then
                            LAktienKurs.DATUM = LAktienKurs.KursDatum.ToOADate
                            LDat_letztes_ImportDatum = ImportDatum_checken(LAktienKurs.KursDatum, LDat_letztes_ImportDatum)
                            LIst_Kurse.Add(LAktienKurs)

                        End If
                    Else
                        ' Rows with 9 or 10 fields (bond layouts) are skipped on purpose and are
                        ' not counted as column mismatches. Only other widths are reported.
                        Select Case LStr_SplitStrings.Length
                            Case 9
                                '{"23.04.23";"22:00";"U.ZEALAND DL 2018";"US911601AB13";"";"XS1903331427";"0,487";"0,000";"USD"}
                                'hier gibt es Unterschiede zwischen dem Ausweis von BONDs und Aktien: bei Bonds gibt es den Ausweich der Stückzinsen (output wird hier gerade überarbeitet und kann ohne Vorankündigung
                                'geändert werden)
                            Case 10
                                '{"27.04.23";"22:00";"U.ZEALAND DL MTN 24";"US911601AD70";"";"USQ9414PAG31";"0,996";"0,000";"0,004";"USD"}
                                'wie oben
                            Case Else
                                LInt_SpaltenAnzahll = LInt_SpaltenAnzahll + 1
                                LInt_SpaltenAnzahlHelper = LStr_SplitStrings.Length
                        End Select
                    End If

                End While

                Spaltenzahl_stimmt_nicht_mehr(LInt_SpaltenAnzahll, 10, LInt_SpaltenAnzahlHelper, "OnvistaDe_Liste", LStr_File_Name, Protokoll)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_ArivaDe_Indexes_Liste", ex, ex.Message, True, True, False)
            Finally
                If streamReader IsNot Nothing Then streamReader.Close()
            End Try
        End If

        Return LIst_Kurse

    End Function
#End Region

End Module
