Imports System.IO
Imports System.Runtime.InteropServices
Imports System.ServiceModel.Security.Tokens
Imports FIMANHBCI

Partial Module Internet_Kurs_Modul

#Region "UBS"
    ''' <summary>
    ''' Imports a semicolon-separated UBS price file. Errors at each nesting level are reported
    ''' through Fehler.Anzeige under their own label, and the function returns what it had set by
    ''' then.
    ''' </summary>
    Public Function Import_UBS(LStr_File_Name As String, LDat_letztes_ImportDatum As DateTime, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, _
                               LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As Boolean
        Import_UBS = False
        Dim Spaltenzahl_fehlt As Integer = 0
        Dim falsche_Spaltenzahl As Integer = 0
        Try
            Dim LList_info As New List(Of String)
            LList_info = Getfile(LStr_File_Name)

            Dim LStr_Zeile As String = ""
            GBoo_Berechnung_läuft = True
            ' New master data may only be created when Protokoll_Art is 0. Every other mode forces
            ' this off, whatever the caller passed.
            If Protokoll.Protokoll_Art = 0 Then
                GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
            Else
                GBoo_Import_NeuAnlage = False
            End If
            OKON()

            Dim LStr_Kursquelle As String = "UBS"
            Dim LInt_LfdNr As Integer = 0
            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
            MDou_Beginn_Zeit = Now.ToOADate
            Dim LStr_Trennzeichen As String = CStr(";")
            Dim LInt_ImportZaehler As Integer = 0
            Dim LBoo_DateiVollstaendig As Boolean = False
            Try

                Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
                'Datei einlesen und dann für jede Aktie einen Datensatz erstellen und Daten übertragen
                ' Tabelle erstellen für Werte in Connect_Store
                Dim LDT_Kurse As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Kursquelle)

                Try

                    For Each LStr_Zeile In LList_info
                        Dim LBoo_Pruefen As Boolean = True
                        ' Quotes are removed before splitting. A separator inside a quoted field
                        ' therefore splits that field and shifts all later columns, which changes
                        ' the column count.
                        LStr_Zeile = LStr_Zeile.Replace(CStr(Chr(34)), "")
                        LStr_Zeile = HTML_Wandler(LStr_Zeile)
                        ' Lines without the separator, such as blank or title lines, are skipped
                        ' and not numbered. Every other line gets the next number, including
                        ' header rows and rows rejected later. NR values can therefore have gaps.
                        If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then
                            Dim LStrgA_Zeile() As String = LStr_Zeile.Split(CChar(Char.Parse(LStr_Trennzeichen)))
                            LInt_ImportZaehler += 1
                            ' UBS column map: 0 is name, 1 is ISIN, 3 is date, 4 is closing price
                            ' and 5 is currency. Only rows with exactly 13 fields are read.
                            If LStrgA_Zeile.Length = 13 Then
                                Dim LKlsAktFirmenkurs As New FIMANAktienKurs
                                LKlsAktFirmenkurs.NR = LInt_ImportZaehler
                                LKlsAktFirmenkurs.ISIN = LaengePruefung(LStrgA_Zeile(1), 250)
                                ' A failed parse leaves KursClose at 0 and marks the row for
                                ' rejection. The other fields are still filled in, but the row
                                ' never reaches the table.
                                If Not Double.TryParse(PunktUmwandlung(LStrgA_Zeile(4)), LKlsAktFirmenkurs.KursClose) Then
                                    LBoo_Pruefen = False
                                End If
                                ' Firmenname vorhanden ?
                                LKlsAktFirmenkurs.AKTIENFIRMA = LStrgA_Zeile(0)
                                LKlsAktFirmenkurs.AKTIENFIRMA = LaengePruefung(LKlsAktFirmenkurs.AKTIENFIRMA, 40)
                                LKlsAktFirmenkurs.Waehrung = LaengePruefung(LStrgA_Zeile(5), 3)
                                LKlsAktFirmenkurs.WKN = "" ' WKN nicht im UBS File
                                ' Parses with the current culture. A header row with the right
                                ' field count fails here or on the price and is dropped without
                                ' notice.
                                If Not Date.TryParse(LStrgA_Zeile(3), LKlsAktFirmenkurs.KursDatum) Then
                                    LBoo_Pruefen = False
                                End If
                                LKlsAktFirmenkurs.KursOpen = 0
                                LKlsAktFirmenkurs.KursHigh = 0
                                LKlsAktFirmenkurs.KursLow = 0
                                LKlsAktFirmenkurs.Umsatz = 0
                                LKlsAktFirmenkurs.Info = "" 'UBS.accruedgrossdividend
                                LKlsAktFirmenkurs.TICKER = "" 'UBS.accruedmanagementfee
                                LKlsAktFirmenkurs.ERSATZ1 = "" 'UBS.cashbalance
                                LKlsAktFirmenkurs.ERSATZ2 = "" 'UBS.gainlosspercent
                                LKlsAktFirmenkurs.SPLITTINGFAKTOR = 1
                                ' Computed from the currency text for every row, including rows
                                ' that are rejected afterwards.
                                LKlsAktFirmenkurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LKlsAktFirmenkurs.Waehrung, Waehrung_Nr, WaehrungDB.Euro)
                                LKlsAktFirmenkurs.PROVIDER = LStr_Kursquelle
                                If LBoo_Pruefen = True Then
                                    ' Stored as an OLE Automation date, which is whole days plus
                                    ' the time of day as a fraction. Noon adds 0.5.
                                    LKlsAktFirmenkurs.DATUM = LKlsAktFirmenkurs.KursDatum.ToOADate
                                    ' Runs only for accepted rows, so rejected rows never move the
                                    ' date passed on to the import.
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LKlsAktFirmenkurs.KursDatum, LDat_letztes_ImportDatum)
                                    ' UebernahmeKurs returns the table, and the result is assigned
                                    ' back. Keep the assignment.
                                    LDT_Kurse = LKlsAktFirmenkurs.UebernahmeKurs(LDT_Kurse)
                                    ' True as soon as one row is accepted. An empty file or a file
                                    ' where every row fails returns False.
                                    Import_UBS = True
                                End If
                            Else
                                ' Counts every row with a different field count.
                                ' falsche_Spaltenzahl keeps only the last wrong count seen.
                                Spaltenzahl_fehlt += 1
                                falsche_Spaltenzahl = LStrgA_Zeile.Length
                            End If
                        End If
                    Next
                    ' Runs once after all rows are read, with the total count of wrong rows and
                    ' the last wrong field count.
                    Spaltenzahl_stimmt_nicht_mehr(Spaltenzahl_fehlt, 10, falsche_Spaltenzahl, "UBS", LStr_File_Name, Protokoll)
                    ' Only set once the whole loop has finished. An exception in the loop skips
                    ' Import_KurseDataTable, so nothing from the file is imported.
                    LBoo_DateiVollstaendig = True

                    ' Passes the number of separator lines, including rejected ones, not the
                    ' number of stored rows.
                    LInt_LfdNr = LInt_ImportZaehler
                    LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                    Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                    Dim LStr_SqlISIN As String = FIMANAktienKurs.SQLCommandISIN
                    Import_KurseDataTable(LStr_SqlISIN, LBoo_DateiVollstaendig, LInt_ImportFenster, Protokoll, _
                                          LDT_Kurse, LvGitter_ImportListe, LInt_LfdNr, LStr_File_Name, LStr_Kursquelle, _
                                          LDat_letztes_ImportDatum, LSQLServer)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Import_UBS_Einlesen", ex, ex.Message, True, True, False)
                End Try

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_UBS_Einlesen3", ex, ex.Message, True, True, False)
            End Try
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_UBS_Einlesen4", ex, ex.Message, True, True, False)
        End Try

    End Function
#End Region


#Region "Morgan Stanley"
    ''' <summary>
    ''' Imports a semicolon-separated Morgan Stanley price file. It returns True only if at least
    ''' one row was accepted.
    ''' </summary>
    Public Function Import_MorganStanley(LStr_File_Name As String, LDat_letztes_ImportDatum As DateTime, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, _
                                         LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As Boolean
        Import_MorganStanley = False
        Dim Spaltenzahl_fehlt As Integer = 0
        Dim falsche_Spaltenzahl As Integer = 0
        Try
            Dim LList_info As New List(Of String)
            LList_info = Getfile(LStr_File_Name)

            Dim LStr_Zeile As String = ""
            GBoo_Berechnung_läuft = True
            If Protokoll.Protokoll_Art = 0 Then
                GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
            Else
                GBoo_Import_NeuAnlage = False
            End If

            OKON()

            Dim LStr_Kursquelle As String = "MorganStanley"
            Dim LInt_LfdNr As Integer = 0
            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
            MDou_Beginn_Zeit = Now.ToOADate
            Dim LStr_Trennzeichen As String = CStr(";")
            Dim LInt_ImportZaehler As Integer = 0
            Dim LBoo_DateiVollstaendig As Boolean = False
            Try

                Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

                'Datei einlesen und dann für jede Aktie einen Datensatz erstellen und Daten übertragen
                ' Tabelle erstellen für Werte in Connect_Store
                Dim LDT_Kurse As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Kursquelle)

                Try
                    For Each LStr_Zeile In LList_info
                        Dim LBoo_Pruefen As Boolean = True
                        LStr_Zeile = LStr_Zeile.Replace(CStr(Chr(34)), "")
                        LStr_Zeile = HTML_Wandler(LStr_Zeile)
                        If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then
                            Dim LStrgA_Zeile() As String = LStr_Zeile.Split(CChar(Char.Parse(LStr_Trennzeichen)))
                            LInt_ImportZaehler += 1
                            ' Morgan Stanley column map: 0 is ISIN, 1 is name, 5 is currency, 61
                            ' is the closing price and 64 is the date, which goes through
                            ' Datumscheck first.
                            If LStrgA_Zeile.Length = 80 Then
                                Dim LKlsAktFirmenkurs As New FIMANAktienKurs
                                LKlsAktFirmenkurs.NR = LInt_ImportZaehler
                                LKlsAktFirmenkurs.ISIN = LaengePruefung(LStrgA_Zeile(0), 250)
                                If Not Double.TryParse(PunktUmwandlung(LStrgA_Zeile(61)), LKlsAktFirmenkurs.KursClose) Then
                                    LBoo_Pruefen = False
                                End If
                                ' Firmenname vorhanden ?
                                LKlsAktFirmenkurs.AKTIENFIRMA = LStrgA_Zeile(1)
                                LKlsAktFirmenkurs.AKTIENFIRMA = LaengePruefung(LKlsAktFirmenkurs.AKTIENFIRMA, 40)
                                LKlsAktFirmenkurs.Waehrung = LaengePruefung(LStrgA_Zeile(5), 3)
                                LKlsAktFirmenkurs.WKN = ""
                                Dim LStr_Datumslement As String = Datumscheck(LStrgA_Zeile(64))
                                If Not Date.TryParse(LStr_Datumslement, LKlsAktFirmenkurs.KursDatum) Then
                                    LBoo_Pruefen = False
                                End If
                                LKlsAktFirmenkurs.KursOpen = 0
                                LKlsAktFirmenkurs.KursHigh = 0
                                LKlsAktFirmenkurs.KursLow = 0
                                LKlsAktFirmenkurs.Umsatz = 0
                                LKlsAktFirmenkurs.Info = ""
                                LKlsAktFirmenkurs.TICKER = ""
                                LKlsAktFirmenkurs.ERSATZ1 = ""
                                LKlsAktFirmenkurs.ERSATZ2 = ""
                                LKlsAktFirmenkurs.SPLITTINGFAKTOR = 1
                                LKlsAktFirmenkurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LKlsAktFirmenkurs.Waehrung, Waehrung_Nr, WaehrungDB.Euro)
                                LKlsAktFirmenkurs.PROVIDER = LStr_Kursquelle
                                If LBoo_Pruefen = True Then
                                    LKlsAktFirmenkurs.DATUM = LKlsAktFirmenkurs.KursDatum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LKlsAktFirmenkurs.KursDatum, LDat_letztes_ImportDatum)
                                    LDT_Kurse = LKlsAktFirmenkurs.UebernahmeKurs(LDT_Kurse)
                                    Import_MorganStanley = True
                                End If
                            Else
                                ' An 80-column layout is expected. Rows with 81 columns are
                                ' skipped without being counted as wrong, and every other column
                                ' count is counted.
                                If LStrgA_Zeile.Length <> 81 Then
                                    Spaltenzahl_fehlt += 1
                                    falsche_Spaltenzahl = LStrgA_Zeile.Length
                                End If
                            End If
                        End If
                    Next

                    Spaltenzahl_stimmt_nicht_mehr(Spaltenzahl_fehlt, 10, falsche_Spaltenzahl, "MorganStanley", LStr_File_Name, Protokoll)
                    LBoo_DateiVollstaendig = True

                    LInt_LfdNr = LInt_ImportZaehler
                    LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                    Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                    Dim LStr_SqlISIN As String = FIMANAktienKurs.SQLCommandISIN
                    Import_KurseDataTable(LStr_SqlISIN, LBoo_DateiVollstaendig, LInt_ImportFenster, Protokoll, _
                                          LDT_Kurse, LvGitter_ImportListe, LInt_LfdNr, LStr_File_Name, LStr_Kursquelle, LDat_letztes_ImportDatum, LSQLServer)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Import_MorganStanley_Einlesen", ex, ex.Message, True, True, False)
                End Try

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_MorganStanley_Einlesen3", ex, ex.Message, True, True, False)
            End Try
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_MorganStanley_Einlesen4", ex, ex.Message, True, True, False)
        End Try
    End Function
#End Region


#Region "Vanguard"
    ''' <summary>
    ''' Imports a semicolon-separated Vanguard price file in either of its two column layouts. It
    ''' returns True only if at least one row was accepted.
    ''' </summary>
    Public Function Import_Vanguard(LStr_File_Name As String, LDat_letztes_ImportDatum As DateTime, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, _
                                    LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, _
                                    LSQLServer As SQLDatenbank) As Boolean
        Import_Vanguard = False
        Try
            Dim LList_info As New List(Of String)
            LList_info = Getfile(LStr_File_Name)

            Dim LStr_Zeile As String = ""
            GBoo_Berechnung_läuft = True
            If Protokoll.Protokoll_Art = 0 Then
                GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
            Else
                GBoo_Import_NeuAnlage = False
            End If

            OKON()
            Dim LStr_Kursquelle As String = "Vanguard"
            Dim LInt_LfdNr As Integer = 0
            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
            MDou_Beginn_Zeit = Now.ToOADate
            Dim LStr_Trennzeichen As String = CStr(";")
            Dim LInt_Datum_Zaehler As Integer = 0
            Dim LBoo_DateiVollstaendig As Boolean = False
            Dim Spaltenzahl_fehlt As Integer = 0
            Dim falsche_Spaltenzahl As Integer = 0
            Try

                Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
                'Datei einlesen und dann für jede Aktie einen Datensatz erstellen und Daten übertragen
                ' Tabelle erstellen für Werte in Connect_Store
                Dim LDT_Kurse As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Kursquelle)

                Try
                    For Each LStr_Zeile In LList_info
                        Dim LBoo_Pruefen As Boolean = True
                        LStr_Zeile = LStr_Zeile.Replace(CStr(Chr(34)), "")
                        LStr_Zeile = HTML_Wandler(LStr_Zeile)
                        If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then
                            Dim LStrgA_Zeile() As String = LStr_Zeile.Split(CChar(Char.Parse(LStr_Trennzeichen)))
                            LInt_Datum_Zaehler += 1
                            ' Vanguard has two layouts. With 32 or 33 columns, ISIN is in 25,
                            ' ticker in 30 and WKN in 31. With 38 columns, ISIN is in 30, ticker
                            ' in 35 and WKN in 36. Both use 0 for name, 1 for currency, 3 for
                            ' price and 4 for date.
                            If LStrgA_Zeile.Length = 32 Or LStrgA_Zeile.Length = 33 Then
                                Dim LKlsAktFirmenkurs As New FIMANAktienKurs
                                LKlsAktFirmenkurs.NR = LInt_Datum_Zaehler
                                LKlsAktFirmenkurs.ISIN = LaengePruefung(LStrgA_Zeile(25), 250)

                                ' Strips currency codes, symbols, spaces and non-breaking spaces
                                ' (Chr 160) from the price before parsing. All dots are removed
                                ' too, so "1.234,56 €" becomes "1234,56". Every Replace runs on
                                ' the whole string in this order.
                                Dim LStr_KursClose = LStrgA_Zeile(3).Replace("?", "").Replace("€", "").Replace("$", "").Replace(".", "").Replace("EUR", "").Replace("CHF", "") _
                                                           .Replace("USD", "").Replace("GBP", "").Replace("ILS", "").Replace("JPY", "").Replace("MXN", "") _
                                                           .Replace("PLN", "").Replace("SEK", "").Replace("AU", "").Replace("£", "").Replace(" ", "").Replace(Chr(160), "").Replace("¥", "")
                                ' A price that is empty after cleanup skips the row silently. It
                                ' is not counted as a wrong column count and does not set the
                                ' return value.
                                If LStr_KursClose.Length > 0 Then

                                    ' Kurse gefunden
                                    If Not Double.TryParse(PunktUmwandlung(LStr_KursClose), LKlsAktFirmenkurs.KursClose) Then
                                        Dim LStr_Zeichen = Asc(RightS(LStr_KursClose, 1)).ToString
                                        LBoo_Pruefen = False
                                    End If
                                    ' Firmenname vorhanden ?
                                    LKlsAktFirmenkurs.AKTIENFIRMA = LStrgA_Zeile(0)
                                    LKlsAktFirmenkurs.AKTIENFIRMA = LaengePruefung(LKlsAktFirmenkurs.AKTIENFIRMA, 40)
                                    LKlsAktFirmenkurs.Waehrung = LaengePruefung(LStrgA_Zeile(1), 3)
                                    LKlsAktFirmenkurs.WKN = LaengePruefung(LStrgA_Zeile(31), 250)

                                    Dim LStr_Datumslement As String = Datumscheck(LStrgA_Zeile(4))
                                    If Not Date.TryParse(LStr_Datumslement, LKlsAktFirmenkurs.KursDatum) Then
                                        LBoo_Pruefen = False
                                    End If
                                    LKlsAktFirmenkurs.KursOpen = 0
                                    LKlsAktFirmenkurs.KursHigh = 0
                                    LKlsAktFirmenkurs.KursLow = 0
                                    LKlsAktFirmenkurs.Umsatz = 0
                                    LKlsAktFirmenkurs.Info = ""
                                    ' Removes "?" and the em dash, so a dash placeholder in the
                                    ' ticker column becomes an empty ticker.
                                    Dim LStr_WorkTicker = LStrgA_Zeile(30).Replace("?", "").Replace("—", "")
                                    LKlsAktFirmenkurs.TICKER = LStr_WorkTicker
                                    LKlsAktFirmenkurs.ERSATZ1 = ""
                                    LKlsAktFirmenkurs.ERSATZ2 = ""
                                    LKlsAktFirmenkurs.SPLITTINGFAKTOR = 1
                                    LKlsAktFirmenkurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LKlsAktFirmenkurs.Waehrung, Waehrung_Nr, WaehrungDB.Euro)
                                    LKlsAktFirmenkurs.PROVIDER = LStr_Kursquelle
                                    If LBoo_Pruefen = True Then
                                        LKlsAktFirmenkurs.DATUM = LKlsAktFirmenkurs.KursDatum.ToOADate
                                        LDat_letztes_ImportDatum = ImportDatum_checken(LKlsAktFirmenkurs.KursDatum, LDat_letztes_ImportDatum)
                                        LDT_Kurse = LKlsAktFirmenkurs.UebernahmeKurs(LDT_Kurse)
                                        Import_Vanguard = True
                                    End If
                                End If
                            ElseIf LStrgA_Zeile.Length = 38 Then
                                Dim LKlsAktFirmenkurs As New FIMANAktienKurs
                                LKlsAktFirmenkurs.NR = LInt_Datum_Zaehler

                                ' Same price cleanup as the 32/33-column layout. Keep both lists
                                ' in step, or the two layouts will parse prices differently.
                                Dim LStr_KursClose = LStrgA_Zeile(3).Replace("?", "").Replace("€", "").Replace("$", "").Replace(".", "").Replace("EUR", "").Replace("CHF", "") _
                                                           .Replace("USD", "").Replace("GBP", "").Replace("ILS", "").Replace("JPY", "").Replace("MXN", "") _
                                                           .Replace("PLN", "").Replace("SEK", "").Replace("AU", "").Replace("£", "").Replace(" ", "").Replace(Chr(160), "").Replace("¥", "")
                                If LStr_KursClose.Length > 0 Then
                                    ' Kurse gefunden
                                    If Not Double.TryParse(PunktUmwandlung(LStr_KursClose), LKlsAktFirmenkurs.KursClose) Then
                                        Dim LStr_Zeichen = Asc(RightS(LStr_KursClose, 1)).ToString
                                        LBoo_Pruefen = False
                                    End If
                                    ' Firmenname vorhanden ?
                                    LKlsAktFirmenkurs.AKTIENFIRMA = LStrgA_Zeile(0)
                                    LKlsAktFirmenkurs.AKTIENFIRMA = LaengePruefung(LKlsAktFirmenkurs.AKTIENFIRMA, 40)
                                    LKlsAktFirmenkurs.Waehrung = LaengePruefung(LStrgA_Zeile(1), 3)
                                    Dim LStr_Datumslement As String = Datumscheck(LStrgA_Zeile(4))
                                    If Not Date.TryParse(LStr_Datumslement, LKlsAktFirmenkurs.KursDatum) Then
                                        LBoo_Pruefen = False
                                    End If
                                    LKlsAktFirmenkurs.WKN = LaengePruefung(LStrgA_Zeile(36), 250)
                                    LKlsAktFirmenkurs.ISIN = LaengePruefung(LStrgA_Zeile(30), 250)
                                    Dim LStr_WorkTicker = LStrgA_Zeile(35).Replace("?", "").Replace("—", "")
                                    LKlsAktFirmenkurs.TICKER = LStr_WorkTicker
                                    LKlsAktFirmenkurs.KursOpen = 0
                                    LKlsAktFirmenkurs.KursHigh = 0
                                    LKlsAktFirmenkurs.KursLow = 0
                                    LKlsAktFirmenkurs.Umsatz = 0
                                    LKlsAktFirmenkurs.Info = ""
                                    LKlsAktFirmenkurs.ERSATZ1 = ""
                                    LKlsAktFirmenkurs.ERSATZ2 = ""
                                    LKlsAktFirmenkurs.SPLITTINGFAKTOR = 1
                                    LKlsAktFirmenkurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LKlsAktFirmenkurs.Waehrung, Waehrung_Nr, WaehrungDB.Euro)
                                    LKlsAktFirmenkurs.PROVIDER = LStr_Kursquelle
                                    If LBoo_Pruefen = True Then
                                        LKlsAktFirmenkurs.DATUM = LKlsAktFirmenkurs.KursDatum.ToOADate
                                        LDat_letztes_ImportDatum = ImportDatum_checken(LKlsAktFirmenkurs.KursDatum, LDat_letztes_ImportDatum)
                                        LDT_Kurse = LKlsAktFirmenkurs.UebernahmeKurs(LDT_Kurse)
                                        Import_Vanguard = True
                                    End If
                                End If
                            Else
                                Spaltenzahl_fehlt += 1
                                falsche_Spaltenzahl = LStrgA_Zeile.Length
                            End If
                        End If
                    Next
                    Spaltenzahl_stimmt_nicht_mehr(Spaltenzahl_fehlt, 10, falsche_Spaltenzahl, "Vanguard", LStr_File_Name, Protokoll)
                    LBoo_DateiVollstaendig = True

                    LInt_LfdNr = LInt_Datum_Zaehler
                    LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                    Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                    Dim LStr_SqlISIN As String = FIMANAktienKurs.SQLCommandISIN
                    Import_KurseDataTable(LStr_SqlISIN, LBoo_DateiVollstaendig, LInt_ImportFenster, Protokoll, _
                                          LDT_Kurse, LvGitter_ImportListe, LInt_LfdNr, LStr_File_Name, LStr_Kursquelle, _
                                          LDat_letztes_ImportDatum, LSQLServer)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Import_Vanguard_Einlesen", ex, ex.Message, True, True, False)
                End Try

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Vanguard_Einlesen3", ex, ex.Message, True, True, False)
            End Try
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_Vanguard_Einlesen4", ex, ex.Message, True, True, False)
        End Try

    End Function
#End Region

#Region "Deka"
    ''' <summary>
    ''' Imports a tab-separated Deka fund price file. There is no return value, so success can only
    ''' be seen in the log and the import list.
    ''' </summary>
    Public Sub Import_Deka(LStr_File_Name As String, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, _
           LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        Dim LStr_Zeile As String = ""
        Dim Spaltenzahl_fehlt As Integer = 0
        Dim falsche_Spaltenzahl As Integer = 0
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = 0 Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON()

        Dim LStr_Kursquelle As String = "Deka"
        Dim LInt_LfdNr As Integer = 0
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        Dim LStr_Trennzeichen As String = Chr(9)
        Dim LInt_Datum_Zaehler As Integer = 0
        Dim LBoo_DateiVollstaendig As Boolean = False
        ' Starts at the default Date value, and only accepted rows change it through
        ' ImportDatum_checken.
        Dim LDat_letztes_ImportDatum As Date
        Try

            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)

            'Datei einlesen und dann für jede Aktie einen Datensatz erstellen und Daten übertragen
            ' Tabelle erstellen für Werte in Connect_Store
            Dim LDT_Kurse As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Kursquelle)
            Dim London_time As String = ""
            Dim DekaFile As StreamReader = Nothing
            Try
                ' Reads with the system ANSI code page through Encoding.Default, not through
                ' Getfile. The file is tab-separated, unlike the other imports, which use
                ' semicolons.
                DekaFile = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim Inhalt As String = String.Empty
                LStr_Zeile = DekaFile.ReadLine()
                If Left(LStr_Zeile, 20) = "Fondspreise der Deka" Then London_time = Right(LStr_Zeile, 10)
                ' Skips header lines until one starts with "ISIN". That line is consumed and never
                ' parsed as data. After 100 further lines the search stops, and whatever follows
                ' is read as data.
                Do Until Left(LStr_Zeile, 4) = "ISIN"
                    LStr_Zeile = DekaFile.ReadLine()
                    LInt_LfdNr += 1
                    ' The last 10 characters of the title line become the date for every row in
                    ' the file. If the title line is missing, London_time stays empty, every date
                    ' parse fails, and no row is added.
                    If Left(LStr_Zeile, 20) = "Fondspreise der Deka" Then
                        London_time = Right(LStr_Zeile, 10)
                    End If
                    If LInt_LfdNr > 100 Then
                        Dim ERROR_DEKA As String = "ISIN"
                        Exit Do
                    End If
                Loop

                Do Until DekaFile.EndOfStream
                    Dim LBoo_Pruefen As Boolean = True

                    Inhalt = DekaFile.ReadLine()
                    Inhalt = Inhalt.Replace(CStr(Chr(34)), "")
                    If Inhalt.IndexOf(LStr_Trennzeichen) >= 0 Then
                        Dim LStrgA_Zeile() As String = Inhalt.Split(CChar(Char.Parse(LStr_Trennzeichen)))
                        LInt_Datum_Zaehler += 1
                        ' Index 6 holds the name, so a row needs at least 7 fields. Shorter rows
                        ' are skipped without being counted.
                        If LStrgA_Zeile.Length > 6 Then
                            Dim LKlsAktFirmenkurs As New FIMANAktienKurs
                            LKlsAktFirmenkurs.NR = LInt_Datum_Zaehler
                            LKlsAktFirmenkurs.ISIN = LStrgA_Zeile(0)
                            Dim LStr_DEKA_ID As String = LStrgA_Zeile(1)
                            If Not Double.TryParse(PunktUmwandlung(LStrgA_Zeile(2)), LKlsAktFirmenkurs.KursClose) Then
                                LBoo_Pruefen = False
                            End If
                            Dim LDou_Kauf = LStrgA_Zeile(3)
                            Dim LDou_Verkauf = LStrgA_Zeile(4)
                            Dim LDou_Mittlere_Kurs = LStrgA_Zeile(5)
                            LKlsAktFirmenkurs.AKTIENFIRMA = LStrgA_Zeile(6)
                            ' Deka rows carry no currency, so the euro factor is derived from an
                            ' empty currency.
                            LKlsAktFirmenkurs.Waehrung = ""
                            LKlsAktFirmenkurs.WKN = ""
                            If Not Date.TryParse(London_time, LKlsAktFirmenkurs.KursDatum) Then
                                LBoo_Pruefen = False
                            End If
                            LKlsAktFirmenkurs.KursOpen = 0
                            LKlsAktFirmenkurs.KursHigh = 0
                            LKlsAktFirmenkurs.KursLow = 0
                            LKlsAktFirmenkurs.Umsatz = 0
                            LKlsAktFirmenkurs.Info = ""
                            LKlsAktFirmenkurs.TICKER = ""
                            LKlsAktFirmenkurs.ERSATZ1 = ""
                            LKlsAktFirmenkurs.ERSATZ2 = ""
                            LKlsAktFirmenkurs.SPLITTINGFAKTOR = 1
                            LKlsAktFirmenkurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(LKlsAktFirmenkurs.Waehrung, Waehrung_Nr, WaehrungDB.Euro)
                            LKlsAktFirmenkurs.PROVIDER = "Deka"
                            If LBoo_Pruefen = True Then
                                LKlsAktFirmenkurs.DATUM = LKlsAktFirmenkurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(LKlsAktFirmenkurs.KursDatum, LDat_letztes_ImportDatum)
                                LDT_Kurse = LKlsAktFirmenkurs.UebernahmeKurs(LDT_Kurse)
                            End If
                        End If
                    End If
                Loop
                DekaFile.Close()
                Spaltenzahl_stimmt_nicht_mehr(Spaltenzahl_fehlt, 10, falsche_Spaltenzahl, "Deka", LStr_File_Name, Protokoll)
                LBoo_DateiVollstaendig = True

                LInt_LfdNr = LInt_Datum_Zaehler

                LDat_letztes_ImportDatum = DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                Dim LStr_SqlISIN As String = FIMANAktienKurs.SQLCommandISIN
                Import_KurseDataTable(LStr_SqlISIN, LBoo_DateiVollstaendig, LInt_ImportFenster, Protokoll, _
                                      LDT_Kurse, LvGitter_ImportListe, LInt_LfdNr, LStr_File_Name, LStr_Kursquelle, _
                                      LDat_letztes_ImportDatum, LSQLServer)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Deka_Einlesen", ex, ex.Message, True, True, False)
            Finally
                ' Also closes the file on the error path. Calling Close again after a normal close
                ' has no effect on a StreamReader.
                If DekaFile IsNot Nothing Then DekaFile.Close()
            End Try
        Catch ex As Exception
            ' Only reached for errors outside the inner Try, because the inner Catch handles
            ' everything raised while reading and importing.
            LBoo_DateiVollstaendig = False
            Fehler.Anzeige("ERROR", "Import_Deka_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub
#End Region
End Module
