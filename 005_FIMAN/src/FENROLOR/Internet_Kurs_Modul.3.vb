Imports FIMAN
Imports ObteNix
Imports System.Data.SqlClient
Imports UserControls.Telerik_Modul
Imports UserControls
Imports System.IO


Namespace Global.FIMAN
Partial Module Internet_Kurs_Modul

    'Import iShares Portfolio
    Public Function Import_iShares(ByVal LStr_File_Name As String, ByVal LDat_letztes_ImportDatum As Date, ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank) As Boolean

        ' Becomes True as soon as one row is accepted into the import table. It stays False for an
        ' empty file or a file with no valid rows.
        Import_iShares = False

        Dim LStr_Fehler_Text As String = ""
        ' Counts only lines whose column count matches no layout. Rows rejected for price or date
        ' are not included.
        Dim Lint_Fehler_Anzahl As Integer = 0
        Dim Lint_Spaltenanzahl_gültig As Integer = 0
        ' Holds the column count of the last mismatching line only, so the report shows one count
        ' even when several differ.
        Dim Lint_Spaltenanzahl_ungültig As Integer = 0

        '************************************************************************************************************************************************
        'Importvorbereitungen
        '************************************************************************************************************************************************
        GBoo_Berechnung_läuft = True

        '----------------------------------------------------------------------------------------------------------------------------------------------------
        'Protokollkopf
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Aktien Then GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten Else GBoo_Import_NeuAnlage = False

        'Oberhoheit Netz aus
        OKON()

        '***************************************************************************************************************************************
        'Benötigte Provider definieren
        '***************************************************************************************************************************************
        Dim LStr_Provider_Name As String = "iShares-Web"

        'prog.bar
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        '******************************************************************************************************************************************
        '******************************************************************************************************************************************
        'Importteil 1 Einlesen aller Daten aus dem CSV_File mit gültiger Spaltenanzahl in die Import_Table
        '******************************************************************************************************************************************
        '******************************************************************************************************************************************
        'Uhrzeit zur Dauer-Anzeige , Start-Zeit festhalten
        MDou_Beginn_Zeit = Now.ToOADate

        ' Besides splitting, the separator filters lines. A line without a semicolon after the
        ' quote conversion, such as a blank line or a single-field heading, is skipped without
        ' being counted as an error.
        Dim lStr_Spaltentrenner As String = ";"

        ' Raised before a row is validated, so it counts rows of a known layout rather than
        ' accepted rows.
        Dim LInt_Import_Zaehler As Integer = 0
        Dim LBoo_Einlesen_erfolgreich As Boolean = False

        Try

            'prog.bar
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            Dim LDty_Import_Table As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Provider_Name)

            '***************************************************************************************************************************************
            'Textdatei einlesen
            '***************************************************************************************************************************************
            Dim objReader As System.IO.StreamReader = Nothing
            ' The inner Try keeps the reader in reach of Finally, so the file is closed after
            ' reading and the database step, also on error.
            Try

                ' In .NET Framework, Encoding.Default is the system ANSI code page, and this
                ' constructor still honours a byte order mark. Month names with umlauts such as
                ' "Mär" only match when the file's encoding fits.
                objReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)

                Dim LStr_text_zeile As String = String.Empty
                Do While Not objReader.EndOfStream

                    'bei bedarf gültig false setzen
                    Dim LBoo_Zeile_gueltig As Boolean = True

                    'Textziele aus Datei einlesen
                    LStr_text_zeile = objReader.ReadLine.Replace(""",""", ";")
                    ' With quote-comma-quote turned into a semicolon first and all quotes removed
                    ' after, "ACWI","116,8400","USD" becomes ACWI;116,8400;USD. A comma inside a
                    ' quoted field stays part of that field, while a semicolon inside a field adds
                    ' a column and changes the count.
                    LStr_text_zeile = LStr_text_zeile.Replace("""", "")

                    'Separator bei Komma Punkt
                    '"ACWI","AB28185532","ISHARES VII PLC-ISHARES MORNINGSTAR US EQUITY INDEX","IE00B5WK4121","","008005355","Equity","MORNINGSTAR","AMERICAS","","North America",""," - USD ","116,8400","USD",""04.Jan.2021"",......
                    'Separator Semikolon

                    If LStr_text_zeile.IndexOf(lStr_Spaltentrenner) >= 0 Then
                        'Semikolon Separierung
                        Dim LStr_DataMaxx() As String = LStr_text_zeile.Split(CType(";", Char))
                        ' The column count alone picks the layout, and every layout keeps name,
                        ' ISIN, currency, close price and date at other indexes. For example, with
                        ' 77 fields the close price is at 25, while with 76 it is at 24. A new
                        ' file variant needs its own branch with its own indexes.
                        If LStr_DataMaxx.Length = 77 Then
                            'Laufende Nummer bei Einlesen von Textdatei
                            LInt_Import_Zaehler += 1

                            ' A fresh object per row, so no values carry over from the previous
                            ' line.
                            Dim LFIM_Kurs As New FIMANAktienKurs

                            ' NR follows LInt_Import_Zaehler, which counts every row of a known
                            ' layout before validation. Numbers in the table can therefore have
                            ' gaps.
                            LFIM_Kurs.NR = LInt_Import_Zaehler
                            LFIM_Kurs.AKTIENFIRMA = LStr_DataMaxx(1)
                            LFIM_Kurs.ISIN = LStr_DataMaxx(3)
                            ' The file carries no ticker.
                            LFIM_Kurs.TICKER = ""
                            If Not Double.TryParse(Aktien_Modul.PunktUmwandlung(LStr_DataMaxx(25)), LFIM_Kurs.KursClose) Then LBoo_Zeile_gueltig = False
                            LFIM_Kurs.Waehrung = LStr_DataMaxx(13)

                            'Stringauswertung aktuell Dezember 2021
                            Dim LStr_Datum_String As String = LStr_DataMaxx(26)
                            ' A date field shorter than 11 characters skips the whole row. It is
                            ' not added and not counted as an error, but it has already raised
                            ' LInt_Import_Zaehler.
                            If LStr_Datum_String.Length >= 11 Then
                                ' Mid is 1-based and takes the last 11 characters. For example,
                                ' "xx04.Jan.2021" has length 13, so Mid(s, 3, 11) gives
                                ' "04.Jan.2021", which Datumscheck turns into "04.01.2021".
                                LStr_Datum_String = Mid(LStr_Datum_String, LStr_Datum_String.Length - 10, 11)

                                LStr_Datum_String = Datumscheck(LStr_Datum_String)

                                ' Date.TryParse uses the current culture, so the numeric
                                ' day.month.year string relies on that culture's order.
                                If Not Date.TryParse(LStr_Datum_String, LFIM_Kurs.KursDatum) Then LBoo_Zeile_gueltig = False

                                ' The file carries only the close price, so open, high, low and
                                ' volume are set to zero.
                                LFIM_Kurs.KursOpen = 0
                                LFIM_Kurs.KursHigh = 0
                                LFIM_Kurs.KursLow = 0
                                LFIM_Kurs.Umsatz = 0
                                LFIM_Kurs.WKN = ""
                                LFIM_Kurs.Info = ""
                                LFIM_Kurs.ERSATZ1 = ""
                                LFIM_Kurs.ERSATZ2 = ""
                                ' The file has no split information, so the factor stays neutral
                                ' at 1.
                                LFIM_Kurs.SPLITTINGFAKTOR = 1
                                ' Depends on Waehrung having been set above, so the currency must
                                ' stay assigned before this call.
                                LFIM_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIM_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Aktien)
                                LFIM_Kurs.PROVIDER = LStr_Provider_Name

                                ' Only rows with a parsed close price and a parsed date reach the
                                ' import table. Rejected rows are not counted in
                                ' Lint_Fehler_Anzahl. LDat_letztes_ImportDatum is a ByVal
                                ' parameter, so the date collected here stays local and reaches
                                ' only Import_KurseDataTable.
                                If LBoo_Zeile_gueltig = True Then
                                    'Datum zurückschreiben
                                    LFIM_Kurs.DATUM = LFIM_Kurs.KursDatum.ToOADate
                                    'export_list mit stocks if tatsächlich Übernahmedaten vorliegen

                                    'importDatum checken
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LFIM_Kurs.KursDatum, LDat_letztes_ImportDatum)
                                    '***************************************************************************************************************************************
                                    'Kurse in das Datagrid übernehmen, früher übernahmeliste
                                    '***************************************************************************************************************************************
                                    LDty_Import_Table = LFIM_Kurs.UebernahmeKurs(LDty_Import_Table)

                                    Import_iShares = True

                                End If

                            End If

                        ElseIf LStr_DataMaxx.Length = 76 Then
                            'Laufende Nummer bei Einlesen von Textdatei
                            LInt_Import_Zaehler += 1

                            ' Layout shifted one column left from the 77-column one: ISIN at 2,
                            ' currency at 12, close price at 24, date at 25.
                            Dim LFIM_Kurs As New FIMANAktienKurs

                            LFIM_Kurs.NR = LInt_Import_Zaehler
                            LFIM_Kurs.AKTIENFIRMA = LStr_DataMaxx(1)
                            LFIM_Kurs.ISIN = LStr_DataMaxx(2)
                            LFIM_Kurs.TICKER = ""
                            If Not Double.TryParse(Aktien_Modul.PunktUmwandlung(LStr_DataMaxx(24)), LFIM_Kurs.KursClose) Then LBoo_Zeile_gueltig = False
                            LFIM_Kurs.Waehrung = LStr_DataMaxx(12)

                            'Stringauswertung aktuell Dezember 2021
                            Dim LStr_Datum_String As String = LStr_DataMaxx(25)
                            If LStr_Datum_String.Length >= 11 Then
                                LStr_Datum_String = Mid(LStr_Datum_String, LStr_Datum_String.Length - 10, 11)

                                LStr_Datum_String = Datumscheck(LStr_Datum_String)

                                If Not Date.TryParse(LStr_Datum_String, LFIM_Kurs.KursDatum) Then LBoo_Zeile_gueltig = False

                                LFIM_Kurs.KursOpen = 0
                                LFIM_Kurs.KursHigh = 0
                                LFIM_Kurs.KursLow = 0
                                LFIM_Kurs.Umsatz = 0
                                LFIM_Kurs.WKN = ""
                                LFIM_Kurs.Info = ""
                                LFIM_Kurs.ERSATZ1 = ""
                                LFIM_Kurs.ERSATZ2 = ""
                                LFIM_Kurs.SPLITTINGFAKTOR = 1
                                LFIM_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIM_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Aktien)
                                LFIM_Kurs.PROVIDER = LStr_Provider_Name

                                If LBoo_Zeile_gueltig = True Then
                                    'Datum zurückschreiben
                                    LFIM_Kurs.DATUM = LFIM_Kurs.KursDatum.ToOADate
                                    'export_list mit stocks if tatsächlich Übernahmedaten vorliegen

                                    'importDatum checken
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LFIM_Kurs.KursDatum, LDat_letztes_ImportDatum)
                                    '***************************************************************************************************************************************
                                    'Kurse in das Datagrid übernehmen, früher übernahmeliste
                                    '***************************************************************************************************************************************
                                    LDty_Import_Table = LFIM_Kurs.UebernahmeKurs(LDty_Import_Table)

                                    Import_iShares = True

                                End If

                            End If
                        ElseIf LStr_DataMaxx.Length = 75 Or LStr_DataMaxx.Length = 79 Or LStr_DataMaxx.Length = 80 Then
                            'Laufende Nummer bei Einlesen von Textdatei
                            LInt_Import_Zaehler += 1

                            ' Three column counts share one layout: ISIN at 2, currency at 12,
                            ' close price at 23, date at 24.
                            Dim LFIM_Kurs As New FIMANAktienKurs

                            LFIM_Kurs.NR = LInt_Import_Zaehler
                            LFIM_Kurs.AKTIENFIRMA = LStr_DataMaxx(1)
                            LFIM_Kurs.ISIN = LStr_DataMaxx(2)
                            LFIM_Kurs.TICKER = ""
                            If Not Double.TryParse(Aktien_Modul.PunktUmwandlung(LStr_DataMaxx(23)), LFIM_Kurs.KursClose) Then LBoo_Zeile_gueltig = False
                            LFIM_Kurs.Waehrung = LStr_DataMaxx(12)

                            'Stringauswertung aktuell Dezember 2021
                            Dim LStr_Datum_String As String = LStr_DataMaxx(24)
                            If LStr_Datum_String.Length >= 11 Then
                                LStr_Datum_String = Mid(LStr_Datum_String, LStr_Datum_String.Length - 10, 11)

                                LStr_Datum_String = Datumscheck(LStr_Datum_String)

                                If Not Date.TryParse(LStr_Datum_String, LFIM_Kurs.KursDatum) Then LBoo_Zeile_gueltig = False

                                LFIM_Kurs.KursOpen = 0
                                LFIM_Kurs.KursHigh = 0
                                LFIM_Kurs.KursLow = 0
                                LFIM_Kurs.Umsatz = 0
                                LFIM_Kurs.WKN = ""
                                LFIM_Kurs.Info = ""
                                LFIM_Kurs.ERSATZ1 = ""
                                LFIM_Kurs.ERSATZ2 = ""
                                LFIM_Kurs.SPLITTINGFAKTOR = 1
                                LFIM_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIM_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Aktien)
                                LFIM_Kurs.PROVIDER = LStr_Provider_Name

                                If LBoo_Zeile_gueltig = True Then
                                    'Datum zurückschreiben
                                    LFIM_Kurs.DATUM = LFIM_Kurs.KursDatum.ToOADate
                                    'export_list mit stocks if tatsächlich Übernahmedaten vorliegen

                                    'importDatum checken
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LFIM_Kurs.KursDatum, LDat_letztes_ImportDatum)
                                    '***************************************************************************************************************************************
                                    'Kurse in das Datagrid übernehmen, früher übernahmeliste
                                    '***************************************************************************************************************************************
                                    LDty_Import_Table = LFIM_Kurs.UebernahmeKurs(LDty_Import_Table)

                                    Import_iShares = True

                                End If

                            End If
                        ElseIf LStr_DataMaxx.Length = 81 Then
                            'Laufende Nummer bei Einlesen von Textdatei
                            LInt_Import_Zaehler += 1

                            ' The name is at 2 here, and the close price at 24 may carry thousands
                            ' separators.
                            Dim LFIM_Kurs As New FIMANAktienKurs

                            LFIM_Kurs.NR = LInt_Import_Zaehler
                            ' Unlike the 75 to 80 column layouts, the name here comes from index 2
                            ' and goes through LaengenPrüfung with 40.
                            LFIM_Kurs.AKTIENFIRMA = FIMANDatenbank.LaengenPrüfung(LStr_DataMaxx(2), 40)
                            LFIM_Kurs.ISIN = LStr_DataMaxx(3)
                            LFIM_Kurs.TICKER = ""

                            'leer string Tausendertrennzeichen entfernen
                            Dim LStr_Punkt_Entfernt As String = LStr_DataMaxx(24).Replace(".", "")
                            If Not Double.TryParse(Aktien_Modul.PunktUmwandlung(LStr_Punkt_Entfernt), LFIM_Kurs.KursClose) Then LBoo_Zeile_gueltig = False

                            LFIM_Kurs.Waehrung = LStr_DataMaxx(13)

                            'Stringauswertung aktuell Dezember 2021
                            Dim LStr_Datum_String As String = LStr_DataMaxx(25)
                            ' This layout takes the date field whole and needs exactly 10
                            ' characters. Other lengths skip the row without counting it as an
                            ' error.
                            If LStr_Datum_String.Length = 10 Then

                                LStr_Datum_String = Datumscheck(LStr_Datum_String)

                                If Not Date.TryParse(LStr_Datum_String, LFIM_Kurs.KursDatum) Then LBoo_Zeile_gueltig = False

                                LFIM_Kurs.KursOpen = 0
                                LFIM_Kurs.KursHigh = 0
                                LFIM_Kurs.KursLow = 0
                                LFIM_Kurs.Umsatz = 0
                                LFIM_Kurs.WKN = ""
                                LFIM_Kurs.Info = ""
                                LFIM_Kurs.ERSATZ1 = ""
                                LFIM_Kurs.ERSATZ2 = ""
                                LFIM_Kurs.SPLITTINGFAKTOR = 1
                                LFIM_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIM_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Aktien)
                                LFIM_Kurs.PROVIDER = LStr_Provider_Name

                                If LBoo_Zeile_gueltig = True Then
                                    'Datum zurückschreiben
                                    LFIM_Kurs.DATUM = LFIM_Kurs.KursDatum.ToOADate
                                    'export_list mit stocks if tatsächlich Übernahmedaten vorliegen

                                    'importDatum checken
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LFIM_Kurs.KursDatum, LDat_letztes_ImportDatum)
                                    '***************************************************************************************************************************************
                                    'Kurse in das Datagrid übernehmen, früher übernahmeliste
                                    '***************************************************************************************************************************************
                                    LDty_Import_Table = LFIM_Kurs.UebernahmeKurs(LDty_Import_Table)

                                    Import_iShares = True

                                End If

                            End If

                        ElseIf LStr_DataMaxx.Length = 44 Or LStr_DataMaxx.Length = 45 Then
                            'Laufende Nummer bei Einlesen von Textdatei
                            LInt_Import_Zaehler += 1

                            ' Same indexes as the 81-column layout, but the dots in the price are
                            ' kept before PunktUmwandlung.
                            Dim LFIM_Kurs As New FIMANAktienKurs

                            LFIM_Kurs.NR = LInt_Import_Zaehler
                            LFIM_Kurs.AKTIENFIRMA = FIMANDatenbank.LaengenPrüfung(LStr_DataMaxx(2), 40)
                            LFIM_Kurs.ISIN = LStr_DataMaxx(3)
                            LFIM_Kurs.TICKER = ""
                            If Not Double.TryParse(Aktien_Modul.PunktUmwandlung(LStr_DataMaxx(24)), LFIM_Kurs.KursClose) Then LBoo_Zeile_gueltig = False
                            LFIM_Kurs.Waehrung = LStr_DataMaxx(13)

                            'Stringauswertung aktuell Dezember 2021
                            Dim LStr_Datum_String As String = LStr_DataMaxx(25)
                            If LStr_Datum_String.Length = 10 Then

                                LStr_Datum_String = Datumscheck(LStr_Datum_String)

                                If Not Date.TryParse(LStr_Datum_String, LFIM_Kurs.KursDatum) Then LBoo_Zeile_gueltig = False

                                LFIM_Kurs.KursOpen = 0
                                LFIM_Kurs.KursHigh = 0
                                LFIM_Kurs.KursLow = 0
                                LFIM_Kurs.Umsatz = 0
                                LFIM_Kurs.WKN = ""
                                LFIM_Kurs.Info = ""
                                LFIM_Kurs.ERSATZ1 = ""
                                LFIM_Kurs.ERSATZ2 = ""
                                LFIM_Kurs.SPLITTINGFAKTOR = 1
                                LFIM_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIM_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Aktien)
                                LFIM_Kurs.PROVIDER = LStr_Provider_Name

                                If LBoo_Zeile_gueltig = True Then
                                    'Datum zurückschreiben
                                    LFIM_Kurs.DATUM = LFIM_Kurs.KursDatum.ToOADate
                                    'export_list mit stocks if tatsächlich Übernahmedaten vorliegen

                                    'importDatum checken
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LFIM_Kurs.KursDatum, LDat_letztes_ImportDatum)
                                    '***************************************************************************************************************************************
                                    'Kurse in das Datagrid übernehmen, früher übernahmeliste
                                    '***************************************************************************************************************************************
                                    LDty_Import_Table = LFIM_Kurs.UebernahmeKurs(LDty_Import_Table)
                                    Import_iShares = True

                                End If


                            End If
                        Else
                            'Formatprüfung Anzahl Spalten nicht stimmig
                            Lint_Fehler_Anzahl = Lint_Fehler_Anzahl + 1
                            ' Overwritten on every mismatch, so the value from the last bad line
                            ' is the one passed on.
                            Lint_Spaltenanzahl_ungültig = LStr_DataMaxx.Length

                        End If

                    End If

                Loop

                'Formatprüfung Anzahl Spalten nicht stimmig -> GUI Dialog und Protokolleinträge
                Spaltenzahl_stimmt_nicht_mehr(Lint_Fehler_Anzahl, 10, Lint_Spaltenanzahl_ungültig, "iShares", LStr_File_Name, Protokoll)

                ' Set after the loop whatever was read, so an empty file still continues into the
                ' database step with zero rows.
                LBoo_Einlesen_erfolgreich = True
                ' This count includes rows later rejected for price or date, so it can be higher
                ' than the number of rows in the import table.
                Lint_Spaltenanzahl_gültig = LInt_Import_Zaehler

                '**************************************************************************************************************************************
                'Letztes Importdatum ermitteln 
                '**************************************************************************************************************************************
                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)

                'prog.bar
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                '******************************************************************************************************************************************
                '******************************************************************************************************************************************
                'Importteil 2 Ausfiltern aller Daten aus der importTable über die SQL-Datenbank und direkter Update
                '******************************************************************************************************************************************
                '******************************************************************************************************************************************

                'Abfrage ob ISIN oder AktienFirma, IsinCommand Standard
                Dim LStr_Kommando_DatenAbgleich As String = FIMANAktienKurs.SQLCommandISIN

                ' This runs inside the inner Try, so the file stays open until the database update
                ' has finished. An exception there is handled by the Catch below.
                Import_KurseDataTable(LStr_Kommando_DatenAbgleich, LBoo_Einlesen_erfolgreich, LInt_ImportFenster, Protokoll, LDty_Import_Table, LvGitter_ImportListe, Lint_Spaltenanzahl_gültig, LStr_File_Name, LStr_Provider_Name, LDat_letztes_ImportDatum, LSQLServer)

            Catch ex As Exception
                ' Import_iShares keeps any True already set, so True means at least one row was
                ' read, not that the update succeeded.
                Call Fehler.Anzeige("ERROR", "Import_Blackrock_Einlesen", ex, ex.Message, True, True, False)
            Finally
                'normalerweise durch Dispose ebenfalls geschlossen
                If objReader IsNot Nothing Then objReader.Close()
            End Try

        Catch ex As Exception
            LBoo_Einlesen_erfolgreich = False
            Call Fehler.Anzeige("ERROR", "Import_Blackrock_Einlesen3", ex, ex.Message, True, True, False)
        End Try

    End Function

    ''' <summary>
    ''' The replacements are case-sensitive, ordinal String.Replace calls, so ".JAN." or "-jan-"
    ''' stay unchanged. Unmatched text is returned as is, and the caller's Date.TryParse decides.
    ''' </summary>
    Public Function Datumscheck(ByVal LStr_Datums_Dummy As String) As String
        ' Dotted forms with English and German abbreviations, for example "04.Mär.2021" becomes
        ' "04.03.2021".
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Jan.", ".01.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Feb.", ".02.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Mar.", ".03.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Mär.", ".03.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Apr.", ".04.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".May.", ".05.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Mai.", ".05.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Jun.", ".06.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Jul.", ".07.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Aug.", ".08.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Sep.", ".09.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Okt.", ".10.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Oct.", ".10.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Nov.", ".11.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Dez.", ".12.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(".Dec.", ".12.")

        'neu 12/2021
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Jan-", ".01.")
        ' Dash forms are rewritten to dots as well, for example "04-Dec-2021" becomes
        ' "04.12.2021".
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Feb-", ".02.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Mar-", ".03.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Mär-", ".03.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Apr-", ".04.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-May-", ".05.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Mai-", ".05.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Jun-", ".06.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Jul-", ".07.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Aug-", ".08.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Sep-", ".09.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Okt-", ".10.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Oct-", ".10.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Nov-", ".11.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Dez-", ".12.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace("-Dec-", ".12.")

        'Excel
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Jan. ", ".01.")
        ' These forms include the surrounding spaces and dots. For example, "4. Sept. 2021"
        ' becomes "4.09.2021", and "4. März 2021" becomes "4.03.2021" because März has no trailing
        ' dot.
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Feb. ", ".02.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". März ", ".03.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Apr. ", ".04.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Mai ", ".05.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Juni ", ".06.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Juli ", ".07.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Aug. ", ".08.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Sept. ", ".09.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Okt. ", ".10.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Nov. ", ".11.")
        LStr_Datums_Dummy = LStr_Datums_Dummy.Replace(". Dez. ", ".12.")
        Return LStr_Datums_Dummy
    End Function

    'Import FENROLOR_ISIN Portfolio
    Public Sub Import_FENROLOR_ISIN(ByVal LStr_File_Name As String, ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Protokoll_sichern As Boolean, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)

        Dim LStr_Fehler_Text As String = ""
        ' Starts as the default Date value until the first valid row passes through
        ' ImportDatum_checken.
        Dim LDat_Datum_erstellt As Date
        Dim Lint_Fehler_Anzahl As Integer = 0
        Dim Lint_Spaltenanzahl_gültig As Integer = 0
        Dim Lint_Spaltenanzahl_ungültig As Integer = 0

        '************************************************************************************************************************************************
        'Importvorbereitungen
        '************************************************************************************************************************************************
        GBoo_Berechnung_läuft = True

        '----------------------------------------------------------------------------------------------------------------------------------------------------
        'Protokollkopf
        '----------------------------------------------------------------------------------------------------------------------------------------------------
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Aktien Then GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten Else GBoo_Import_NeuAnlage = False

        'Oberhoheit Netz aus
        OKON()

        '***************************************************************************************************************************************
        'Benötigte Provider definieren
        '***************************************************************************************************************************************
        Dim LStr_Provider_Name As String = "Pflege"
        'Aktienart
        Dim LInt_Aktienart As Integer

        'prog.bar
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        '******************************************************************************************************************************************
        '******************************************************************************************************************************************
        'Importteil 1 Einlesen aller Daten aus dem CSV_File mit gültiger Spaltenanzahl in die ImportTable
        '******************************************************************************************************************************************
        '******************************************************************************************************************************************
        'Uhrzeit zur Dauer-Anzeige , Start-Zeit festhalten
        MDou_Beginn_Zeit = Now.ToOADate

        Dim lStr_Spaltentrenner As String = ";"

        Dim LInt_Import_Zaehler As Integer = 0
        Dim LBoo_Einlesen_erfolgreich As Boolean = False

        Try

            'prog.bar
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            Dim LDty_Import_Table As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Provider_Name)

            '***************************************************************************************************************************************
            'Textdatei einlesen
            '***************************************************************************************************************************************
            Dim objReader As System.IO.StreamReader = Nothing
            Try

                objReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)

                Dim LStr_text_zeile As String = String.Empty
                Do While Not objReader.EndOfStream

                    'bei bedarf gültig false setzen
                    Dim LBoo_Zeile_gueltig As Boolean = True

                    'Textziele aus Datei einlesen
                    LStr_text_zeile = objReader.ReadLine.Replace(""",""", ";")
                    ' Quote handling matches the iShares import, so quoted and unquoted lines in
                    ' this format both split on semicolons.
                    LStr_text_zeile = LStr_text_zeile.Replace("""", "")

                    If LStr_text_zeile.IndexOf(lStr_Spaltentrenner) >= 0 Then
                        'Import aller Teile aus der Textzeile in ein String-Array
                        Dim LStr_Import_String() As String = LStr_text_zeile.Split(CType(lStr_Spaltentrenner, Char))

                        ' The program's own format needs exactly 12 fields: 0 WKN, 1 date, 2 name,
                        ' 3 ticker, 4 ISIN, 5 Aktienart, 6 segment, 7 close price, 8 splitting
                        ' factor, 9 volume, 10 currency. Index 11 is not read.
                        If LStr_Import_String.Length = 12 Then
                            'Laufende Nummer bei Einlesen von Textdatei
                            LInt_Import_Zaehler += 1

                            Dim LFIM_Kurs As New FIMANAktienKurs

                            LFIM_Kurs.NR = LInt_Import_Zaehler

                            LFIM_Kurs.WKN = LStr_Import_String(0)

                            'Datum prüfen
                            If Not Date.TryParse(LStr_Import_String(1), LFIM_Kurs.KursDatum) Then LBoo_Zeile_gueltig = False

                            LFIM_Kurs.AKTIENFIRMA = LStr_Import_String(2)
                            LFIM_Kurs.TICKER = LStr_Import_String(3)
                            LFIM_Kurs.ISIN = LStr_Import_String(4)
                            ' Declared outside the loop and reassigned for every row, so master
                            ' data always gets the type of the current row.
                            LInt_Aktienart = Aktien_Modul.Aktienart_Bestimmen(LStr_Import_String(5))
                            Dim LStr_Segment As String = LStr_Import_String(6)

                            If Not Double.TryParse(Aktien_Modul.PunktUmwandlung(LStr_Import_String(7)), LFIM_Kurs.KursClose) Then LBoo_Zeile_gueltig = False
                            ' A splitting factor of 1 leaves prices unchanged, so it is the
                            ' neutral default.
                            If Not Double.TryParse(Aktien_Modul.PunktUmwandlung(LStr_Import_String(8)), LFIM_Kurs.SPLITTINGFAKTOR) Then LFIM_Kurs.SPLITTINGFAKTOR = 1
                            If Not Double.TryParse(Aktien_Modul.PunktUmwandlung(LStr_Import_String(9)), LFIM_Kurs.Umsatz) Then LFIM_Kurs.Umsatz = 0
                            LFIM_Kurs.Waehrung = LStr_Import_String(10)
                            LFIM_Kurs.KursOpen = 0
                            LFIM_Kurs.KursHigh = 0
                            LFIM_Kurs.KursLow = 0

                            LFIM_Kurs.Info = ""
                            LFIM_Kurs.ERSATZ1 = ""
                            LFIM_Kurs.ERSATZ2 = ""
                            LFIM_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIM_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Aktien)
                            LFIM_Kurs.PROVIDER = LStr_Provider_Name

                            'Sicherheitshalber WKN wenn nicht vorhanden
                            If LFIM_Kurs.WKN = "" Then LFIM_Kurs.WKN = LFIM_Kurs.ISIN

                            '***************************************************************************************************************************************
                            'Kurse und Aktienstammdaten übernehmen
                            '***************************************************************************************************************************************

                            If LBoo_Zeile_gueltig = True Then
                                'Datum zurückschreiben
                                LFIM_Kurs.DATUM = LFIM_Kurs.KursDatum.ToOADate
                                'export_list mit stocks if tatsächlich Übernahmedaten vorliegen

                                'importDatum checken
                                LDat_Datum_erstellt = ImportDatum_checken(LFIM_Kurs.KursDatum, LDat_Datum_erstellt)
                                '***************************************************************************************************************************************
                                'Kurse in das Datagrid übernehmen, früher übernahmeliste
                                '***************************************************************************************************************************************
                                LDty_Import_Table = LFIM_Kurs.UebernahmeKurs(LDty_Import_Table)

                                ' GBoo_Import_NeuAnlage can only be True for protocols of type
                                ' Aktien. Master records are created here row by row while
                                ' reading, before the price update in Import_KurseDataTable.
                                If GBoo_Import_NeuAnlage = True Then
                                    'Fehlendevariable definieren
                                    Dim LStr_aktienname As FIMANAktienName = New FIMANAktienName

                                    ' If the lookup fails, the error is shown and the row
                                    ' continues with the object created above.
                                    Try
                                        LStr_aktienname = Aktienname_readISIN(LFIM_Kurs.ISIN, LSQLServer)
                                    Catch ex As Exception
                                        Call Fehler.Anzeige("ERROR", "Import_Methode2.3", ex, ex.Message, True, True, False)
                                    End Try

                                    'Stammdaten bei einen neuen Wert anlegen, wenn sie nicht aktuell
                                    If LStr_aktienname.AKTIE Is Nothing Then
                                        Try


                                            'Aktienname Füllen
                                            LStr_aktienname.AKTIE = LFIM_Kurs.AKTIENFIRMA
                                            ' The new master record takes name, type, ISIN,
                                            ' segment, splitting factor, ticker, currency and WKN
                                            ' from the current row.
                                            LStr_aktienname.AKTIENART = LInt_Aktienart
                                            LStr_aktienname.ISIN = LFIM_Kurs.ISIN
                                            LStr_aktienname.SEGMENT = LStr_Segment
                                            LStr_aktienname.SPLITTINGFAKTOR = LFIM_Kurs.SPLITTINGFAKTOR
                                            LStr_aktienname.TICKER = LFIM_Kurs.TICKER
                                            LStr_aktienname.WAEHRUNG = LFIM_Kurs.Waehrung

                                            LStr_aktienname.WKN = LFIM_Kurs.WKN
                                            'Neuanlage StammDaten ausführen
                                            AktienStamm_NeuAnlageISIN(LStr_aktienname, LFIM_Kurs, LStr_Segment, LInt_Aktienart, Protokoll, LSQLServer)
                                        Catch ex As Exception
                                            ' A failed creation is reported and reading continues
                                            ' with the next line. The row's price stays in the
                                            ' import table.
                                            Call Fehler.Anzeige("ERROR", "Import_Methode2.6", ex, ex.Message, True, True, False)
                                        End Try

                                    End If
                                End If

                            End If

                        Else
                            'Formatprüfung Anzahl Spalten nicht stimmig
                            Lint_Fehler_Anzahl = Lint_Fehler_Anzahl + 1
                            Lint_Spaltenanzahl_ungültig = LStr_Import_String.Length

                        End If

                    End If

                Loop

                'Formatprüfung Anzahl Spalten nicht stimmig -> GUI Dialog und Protokolleinträge
                Spaltenzahl_stimmt_nicht_mehr(Lint_Fehler_Anzahl, 10, Lint_Spaltenanzahl_ungültig, "FENROLOR_ISIN", LStr_File_Name, Protokoll)

                ' Set even when no row matched the 12-column format.
                LBoo_Einlesen_erfolgreich = True
                ' As in the iShares import, this includes rows later rejected for date or price.
                Lint_Spaltenanzahl_gültig = LInt_Import_Zaehler

                'prog.bar
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                '******************************************************************************************************************************************
                '******************************************************************************************************************************************
                'Importteil 2 Ausfiltern aller Daten aus der importTable über die SQL-Datenbank und direkter Update
                '******************************************************************************************************************************************
                '******************************************************************************************************************************************

                'Abfrage ob ISIN oder AktienFirma, IsinCommand Standard
                Dim LStr_Kommando_DatenAbgleich As String = FIMANAktienKurs.SQLCommandISIN

                ' Unlike the iShares import, the collected date goes in without
                ' Helper.DatumsPruefung.
                Import_KurseDataTable(LStr_Kommando_DatenAbgleich, LBoo_Einlesen_erfolgreich, LInt_ImportFenster, Protokoll, LDty_Import_Table, LvGitter_ImportListe, Lint_Spaltenanzahl_gültig, LStr_File_Name, LStr_Provider_Name, LDat_Datum_erstellt, LSQLServer)

            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Import_FENROLOR_ISIN", ex, ex.Message, True, True, False)
            Finally
                'normalerweise durch Dispose ebenfalls geschlossen
                If objReader IsNot Nothing Then objReader.Close()
            End Try

        Catch ex As Exception
            LBoo_Einlesen_erfolgreich = False
            Call Fehler.Anzeige("ERROR", "Import_FENROLOR_ISIN2", ex, ex.Message, True, True, False)
        End Try

    End Sub

End Module
End Namespace
