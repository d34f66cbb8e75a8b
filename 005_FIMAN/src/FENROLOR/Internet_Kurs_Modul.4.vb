Imports FIMAN
Imports System.IO
Imports System.Text
Imports FENROLOR_Bankleitzahlen
Imports FENROLORFassade
Imports FENROLORHelper


Namespace Global.FIMAN
Partial Module Internet_Kurs_Modul

#Region "StockQuote-CSV"
#Region "StockQuote-CSV WÄHRUNG"
    ''' <summary>
    ''' Dies ist der Import für StockQuote-CSV
    ''' </summary>
    Public Sub Import_StockQuoteCSV_Waehrung(ByVal LStr_File_Name As String, _
                                      ByVal LDat_letztes_ImportDatum As Date, _
                                   ByVal Protokoll As FIMANProtokoll, _
                                      ByVal LInt_ImportFenster As ImportFenster, _
                                      ByVal LBoo_Kurse_ueberschreiben As Boolean, _
                                      ByVal LvGitter_ImportListe _
                                           As System.Windows.Forms.ListView, _
                                      ByVal LBoo_UebernahmeInStammdaten As Boolean, _
                                      ByVal LSQLServer As SQLDatenbank)
        ' These module-wide flags are set before anything else. New master data is created only
        ' when the import form asks for it, and never for any other protocol type.
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.IMPORTFORMULAR Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Dim LStr_Provider As String = "Stockquote-CSV"
        Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        Dim LStr_Trennzeichen As String = ";"
        Dim LInt_Satz_nummer As Integer = 0
        Dim LBoo_Einlesen_Ok As Boolean = False
        Dim LInt_Anzahl_Saetze As Integer
        Try
            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDat_ImportDatum As Date
            Dim LDtb_AktienKurs_zwischenspeichern As DataTable
            LDtb_AktienKurs_zwischenspeichern = FIMANAktienKurs.CreateImportTable _
                (LStr_Provider)
            Dim LStr_Reader As System.IO.StreamReader = Nothing
            Try
                ' On .NET Framework, Encoding.Default is the system ANSI code page. This
                ' constructor still detects a byte order mark and switches to the encoding it
                ' marks.
                LStr_Reader = New System.IO.StreamReader(LStr_File_Name, Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                While (LStr_Reader.EndOfStream = False)
                    Dim LBoo_Datensatz_ok As Boolean = True
                    ' All double quotes are removed before splitting, so quoted fields lose their
                    ' quotes. A semicolon inside a quoted field still splits it.
                    LStr_Zeile = LStr_Reader.ReadLine().Replace("""", "")
                    ' Lines without a semicolon, including empty lines, are skipped and do not
                    ' increase the record number.
                    If (LStr_Zeile.IndexOf(";") < 0) Then
                        Continue While
                    End If
                    Dim LStr_Spalten() As String = LStr_Zeile.Split(";")
                    If LStr_Spalten.Length < 9 Then
                        Continue While
                    End If
                    ' The record number counts every line with at least nine fields, including
                    ' lines rejected later for a bad date or close price. A header line with
                    ' semicolons is counted too. With 100 such lines of which 3 fail, the count
                    ' passed on as LInt_Anzahl_Saetze is still 100.
                    LInt_Satz_nummer += 1
                    Dim LCls_AktienKurs As New FIMANAktienKurs()
                    LCls_AktienKurs.NR = LInt_Satz_nummer
                    ' Fields are read by index. A line with fewer than nine fields has already
                    ' been skipped above, so it does not stop the rest of the file.
                    LCls_AktienKurs.ISIN = LStr_Spalten(0)
                    ' Only date and close price are mandatory. Open, high, low and volume fall
                    ' back to 0 when they cannot be parsed. A row failing a mandatory field is
                    ' still counted but never reaches the table.
                    If (DateTime.TryParse(LStr_Spalten(1), LCls_AktienKurs.KursDatum) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    LCls_AktienKurs.AKTIENFIRMA = LStr_Spalten(2)
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(3)), LCls_AktienKurs.KursOpen) = False) Then
                        LCls_AktienKurs.KursOpen = 0
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(4)), LCls_AktienKurs.KursHigh) = False) Then
                        LCls_AktienKurs.KursHigh = 0
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(5)), LCls_AktienKurs.KursLow) = False) Then
                        LCls_AktienKurs.KursLow = 0
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(6)), LCls_AktienKurs.KursClose) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(7)), LCls_AktienKurs.Umsatz) = False) Then
                        LCls_AktienKurs.Umsatz = 0
                    End If
                    LCls_AktienKurs.Waehrung = LStr_Spalten(8)
                    LCls_AktienKurs.WKN = ""
                    LCls_AktienKurs.Info = ""
                    LCls_AktienKurs.TICKER = ""
                    LCls_AktienKurs.ERSATZ1 = ""
                    LCls_AktienKurs.ERSATZ2 = ""
                    LCls_AktienKurs.SPLITTINGFAKTOR = 1.0
                    ' The euro factor is looked up per row from the row's own currency field. The
                    ' plain StockQuote import instead applies one factor to all rows.
                    LCls_AktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LCls_AktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Einlesen)
                    LCls_AktienKurs.PROVIDER = "Stockquote-CSV+WAEHRUNG"
                    If LBoo_Datensatz_ok = True Then
                        Wertpapier_anlegenISIN(LCls_AktienKurs, "geregelter Markt", 0, Protokoll, LSQLServer)
                        ' DATUM holds the price date as an OLE Automation date number, the same
                        ' form used for the start time.
                        LCls_AktienKurs.DATUM = LCls_AktienKurs.KursDatum.ToOADate
                        ' LDat_ImportDatum starts at the default Date value, so the first valid
                        ' row always gets through. After that, ImportDatum_checken runs only for a
                        ' date later than every date seen so far. For rows dated 3 Jan, 5 Jan, 4
                        ' Jan it runs for 3 Jan and 5 Jan only.
                        If LCls_AktienKurs.KursDatum > LDat_ImportDatum Then
                            LDat_ImportDatum = LCls_AktienKurs.KursDatum
                            ' LDat_letztes_ImportDatum is passed ByVal, so updating it here
                            ' changes only the local copy. That copy is what the database import
                            ' receives at the end of the method.
                            LDat_letztes_ImportDatum = _
                                ImportDatum_checken(LCls_AktienKurs.KursDatum, _
                                                    LDat_letztes_ImportDatum)
                        End If
                        LDtb_AktienKurs_zwischenspeichern = _
                            LCls_AktienKurs.UebernahmeKurs( _
                                LDtb_AktienKurs_zwischenspeichern)
                    End If
                End While
                Wait(1)
                LBoo_Einlesen_Ok = True
                LInt_Anzahl_Saetze = LInt_Satz_nummer
                Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 25, Protokoll)
                Dim LStr_SQLCommand As String
                ' ISIN is the only identifier taken from the file here. WKN and TICKER are left
                ' empty.
                LStr_SQLCommand = FIMANAktienKurs.SQLCommandISIN
                ' This call sits inside the reading Try. An exception from the database import is
                ' therefore reported under the reading error name, and the reader is closed only
                ' after the import finishes.
                Import_KurseDataTable(LStr_SQLCommand, LBoo_Einlesen_Ok, LInt_ImportFenster, Protokoll, _
                                      LDtb_AktienKurs_zwischenspeichern, LvGitter_ImportListe, LInt_Anzahl_Saetze, _
                                      LStr_File_Name, LStr_Provider, LDat_letztes_ImportDatum, _
                                      LSQLServer)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_StockQuoteCSV_Waehrung_Einlesen", ex, ex.Message, True, True, False)
            Finally
                ' The reader is closed in Finally, so the file is released after a parse error as
                ' well as after a normal end.
                If LStr_Reader IsNot Nothing Then
                    LStr_Reader.Close()
                End If
            End Try
        Catch ex As Exception
            LBoo_Einlesen_Ok = False
            Fehler.Anzeige("ERROR", "Import_StockQuoteCSV_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Dies ist der Import für StockQuote-CSV
    ''' </summary>
    Public Sub Import_StockQuoteCSV(ByVal LStr_File_Name As String, _
                                      ByVal LDat_letztes_ImportDatum As Date, _
                                   ByVal Protokoll As FIMANProtokoll, _
                                      ByVal LInt_ImportFenster As ImportFenster, _
                                      ByVal LBoo_Kurse_ueberschreiben As Boolean, _
                                      ByVal LvGitter_ImportListe _
                                           As System.Windows.Forms.ListView, _
                                      ByVal LBoo_UebernahmeInStammdaten As Boolean, _
                                      ByVal LSQLServer As SQLDatenbank)
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.IMPORTFORMULAR Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Dim LStr_Provider As String = "Stockquote-CSV"
        Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        Dim LStr_Trennzeichen As String = ";"
        Dim LInt_Satz_nummer As Integer = 0
        Dim LBoo_Einlesen_Ok As Boolean = False
        Dim LInt_Anzahl_Saetze As Integer
        Try
            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDat_ImportDatum As Date
            Dim LDtb_AktienKurs_zwischenspeichern As DataTable
            LDtb_AktienKurs_zwischenspeichern = FIMANAktienKurs.CreateImportTable _
                (LStr_Provider)
            Dim LStr_Reader As System.IO.StreamReader = Nothing
            Try
                LStr_Reader = New System.IO.StreamReader(LStr_File_Name, Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                While (LStr_Reader.EndOfStream = False)
                    Dim LBoo_Datensatz_ok As Boolean = True
                    LStr_Zeile = LStr_Reader.ReadLine().Replace("""", "")
                    If (LStr_Zeile.IndexOf(";") < 0) Then
                        Continue While
                    End If
                    Dim LStr_Spalten() As String = LStr_Zeile.Split(";")
                    If LStr_Spalten.Length < 8 Then
                        Continue While
                    End If
                    LInt_Satz_nummer += 1
                    Dim LCls_AktienKurs As New FIMANAktienKurs()
                    LCls_AktienKurs.NR = LInt_Satz_nummer
                    LCls_AktienKurs.ISIN = LStr_Spalten(0)
                    If (DateTime.TryParse(LStr_Spalten(1), LCls_AktienKurs.KursDatum) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    LCls_AktienKurs.AKTIENFIRMA = LStr_Spalten(2)
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(3)), LCls_AktienKurs.KursOpen) = False) Then
                        LCls_AktienKurs.KursOpen = 0
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(4)), LCls_AktienKurs.KursHigh) = False) Then
                        LCls_AktienKurs.KursHigh = 0
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(5)), LCls_AktienKurs.KursLow) = False) Then
                        LCls_AktienKurs.KursLow = 0
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(6)), LCls_AktienKurs.KursClose) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(7)), LCls_AktienKurs.Umsatz) = False) Then
                        LCls_AktienKurs.Umsatz = 0
                    End If
                    LCls_AktienKurs.WKN = ""
                    LCls_AktienKurs.Info = ""
                    LCls_AktienKurs.TICKER = ""
                    LCls_AktienKurs.ERSATZ1 = ""
                    LCls_AktienKurs.ERSATZ2 = ""
                    LCls_AktienKurs.SPLITTINGFAKTOR = 1.0
                    ' Every row gets the same factor, taken from Help.Waehrung_Nr, whatever
                    ' currency the file holds. Column 8 is not read here, so eight fields are
                    ' enough for this format.
                    LCls_AktienKurs.Eurofaktor = Konstanten.EuroFaktor(Help.Waehrung_Nr)
                    LCls_AktienKurs.PROVIDER = "Stockquote-CSV"
                    If LBoo_Datensatz_ok = True Then
                        ' The file names no currency: the quote gets its security's, which the price
                        ' lookups ask for.
                        LCls_AktienKurs.Waehrung = Waehrung_Wertpapier(LCls_AktienKurs.ISIN, LSQLServer)
                        Wertpapier_anlegenISIN(LCls_AktienKurs, "geregelter Markt", 0, Protokoll, LSQLServer)
                        LCls_AktienKurs.DATUM = LCls_AktienKurs.KursDatum.ToOADate
                        If LCls_AktienKurs.KursDatum > LDat_ImportDatum Then
                            LDat_ImportDatum = LCls_AktienKurs.KursDatum
                            LDat_letztes_ImportDatum = _
                                ImportDatum_checken(LCls_AktienKurs.KursDatum, _
                                                    LDat_letztes_ImportDatum)
                        End If
                        LDtb_AktienKurs_zwischenspeichern = _
                            LCls_AktienKurs.UebernahmeKurs( _
                                LDtb_AktienKurs_zwischenspeichern)
                    End If
                End While
                Wait(1)
                LBoo_Einlesen_Ok = True
                LInt_Anzahl_Saetze = LInt_Satz_nummer
                ' Unlike the currency variant, the last import date is passed through
                ' Helper.DatumsPruefung before the database import.
                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                Dim LStr_SQLCommand As String
                LStr_SQLCommand = FIMANAktienKurs.SQLCommandISIN
                Import_KurseDataTable(LStr_SQLCommand, LBoo_Einlesen_Ok, LInt_ImportFenster, Protokoll, _
                                      LDtb_AktienKurs_zwischenspeichern, LvGitter_ImportListe, LInt_Anzahl_Saetze, _
                                      LStr_File_Name, LStr_Provider, LDat_letztes_ImportDatum, _
                                      LSQLServer)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_StockQuoteCSV_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If LStr_Reader IsNot Nothing Then
                    LStr_Reader.Close()
                End If
            End Try
        Catch ex As Exception
            LBoo_Einlesen_Ok = False
            Fehler.Anzeige("ERROR", "Import_StockQuoteCSV_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub
#End Region

#Region "Yahoo-History"
    ''' <summary>
    ''' Dies ist der Import für Yahoo-History
    ''' </summary>
    Public Sub Import_Yahoo_History(ByVal LStr_YahooTicker As String, _
                                    ByVal LStr_File_Name As String, _
                                      ByVal Protokoll As FIMANProtokoll, _
                                      ByVal LInt_ImportFenster As ImportFenster, _
                                      ByVal LBoo_Protokoll_sichern As Boolean, _
                                      ByVal LBoo_Kurse_ueberschreiben As Boolean, _
                                      ByVal LvGitter_ImportListe As System.Windows.Forms.ListView, _
                                      ByVal LBoo_UebernahmeInStammdaten As Boolean, _
                                      ByVal LSQLServer As SQLDatenbank)
        Dim LStr_ImportProtokoll As String = ""
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.IMPORTFORMULAR Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Dim LStr_Provider As String = "Yahoo-History"
        Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        Dim LStr_Trennzeichen As String = ";"
        Dim LInt_Satz_nummer As Integer = 0
        Dim LBoo_Einlesen_Ok As Boolean = False
        Dim LInt_Anzahl_Saetze As Integer
        Try
            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDtb_AktienKurs_zwischenspeichern As DataTable
            LDtb_AktienKurs_zwischenspeichern = FIMANAktienKurs.CreateImportTable _
                (LStr_Provider)
            Dim LStr_Reader As System.IO.StreamReader = Nothing
            Try
                LStr_Reader = New System.IO.StreamReader(LStr_File_Name, Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                While (LStr_Reader.EndOfStream = False)
                    Dim LBoo_Datensatz_ok As Boolean = True
                    LStr_Zeile = LStr_Reader.ReadLine().Replace("""", "")
                    ' Yahoo history lines are comma separated, so a line with only semicolons is
                    ' skipped. Date, open, high, low, close and volume are all required, and a
                    ' failure in any of them drops the row.
                    If (LStr_Zeile.IndexOf(",") < 0) Then
                        Continue While
                    End If
                    Dim LStr_Spalten() As String = LStr_Zeile.Split(",")
                    LInt_Satz_nummer += 1
                    Dim LCls_AktienKurs As New FIMANAktienKurs()
                    LCls_AktienKurs.NR = LInt_Satz_nummer
                    LCls_AktienKurs.AKTIENFIRMA = ""
                    LCls_AktienKurs.ISIN = ""
                    If (DateTime.TryParse(LStr_Spalten(0), LCls_AktienKurs.KursDatum) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(1)), LCls_AktienKurs.KursOpen) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(2)), LCls_AktienKurs.KursHigh) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(3)), LCls_AktienKurs.KursLow) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(4)), LCls_AktienKurs.KursClose) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    If (Double.TryParse(PunktUmwandlung(LStr_Spalten(5)), LCls_AktienKurs.Umsatz) = False) Then
                        LBoo_Datensatz_ok = False
                    End If
                    LCls_AktienKurs.SPLITTINGFAKTOR = 1.0
                    LCls_AktienKurs.Waehrung = ""
                    LCls_AktienKurs.WKN = ""
                    LCls_AktienKurs.Info = ""
                    ' The ticker comes from the parameter, not from the file, so every row is
                    ' stored under the same ticker. It is the only identifier filled, which fits
                    ' the KUERZEL command used below.
                    LCls_AktienKurs.TICKER = LStr_YahooTicker
                    LCls_AktienKurs.ERSATZ1 = ""
                    LCls_AktienKurs.ERSATZ2 = ""
                    LCls_AktienKurs.PROVIDER = LStr_Provider
                    If LBoo_Datensatz_ok = True Then
                        LCls_AktienKurs.DATUM = LCls_AktienKurs.KursDatum.ToOADate
                        LDtb_AktienKurs_zwischenspeichern = _
                            LCls_AktienKurs.UebernahmeKurs( _
                                LDtb_AktienKurs_zwischenspeichern)
                    End If
                End While
                LBoo_Einlesen_Ok = True
                LInt_Anzahl_Saetze = LInt_Satz_nummer
                Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                Dim LStr_SQLCommand As String
                LStr_SQLCommand = FIMANAktienKurs.SQLCommandKUERZEL
                ' This overload gets no list view and no last-import date, and no latest date is
                ' tracked for this provider.
                Import_KurseDataTable(LStr_SQLCommand, LBoo_Einlesen_Ok, LInt_ImportFenster, Protokoll, _
                                      LDtb_AktienKurs_zwischenspeichern, LInt_Anzahl_Saetze, _
                                      LStr_File_Name, LStr_Provider, LSQLServer)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Yahoo_History_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If LStr_Reader IsNot Nothing Then
                    LStr_Reader.Close()
                End If
            End Try
        Catch ex As Exception
            LBoo_Einlesen_Ok = False
            Fehler.Anzeige("ERROR", "Import_Yahoo_History_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub
#End Region

#Region "Superfund"
    '
    ' Dies ist der Import für Superfund
    '
    ' Die CSV- Datei beinhaltet die Kursdaten eines Fonds pro Zeile
    ' Die Felder werden über ein Trennzeichen ( Semikolon ) getrennt.
    Public Function Import_Superfund(ByVal LStr_File_Name As String, _
                                     ByVal LDat_letztes_ImportDatum As Date, _
                                     ByVal Protokoll As FIMANProtokoll, _
                                     ByVal LInt_ImportFenster As ImportFenster, _
                                     ByVal LBoo_Kurse_ueberschreiben As Boolean, _
                                     ByVal LvGitter_ImportListe As System.Windows.Forms.ListView, _
                                     ByVal LBoo_UebernahmeInStammdaten As Boolean, _
                                     ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_FehlerVorhanden As Boolean = False
        Dim LStr_ImportProtokoll As String = ""
        Dim LInt_Fehler_Spaltenzahl As Integer = 0
        Dim LInt_Falsche_Spaltenzahl As Integer = 0
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.IMPORTFORMULAR Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Dim LStr_Provider As String = "Superfund"
        Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        Dim LStr_Trennzeichen As String = ";"
        Dim LInt_Satz_nummer As Integer = 0
        Dim LBoo_Einlesen_Ok As Boolean = False
        Dim LInt_Anzahl_Saetze As Integer
        Try
            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDtb_AktienKurs_zwischenspeichern As DataTable
            LDtb_AktienKurs_zwischenspeichern = FIMANAktienKurs.CreateImportTable _
                (LStr_Provider)
            Dim LStr_Reader As System.IO.StreamReader = Nothing
            Try
                LStr_Reader = New System.IO.StreamReader(LStr_File_Name, Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                While (LStr_Reader.EndOfStream = False)
                    Dim LBoo_Datensatz_ok As Boolean = True
                    LStr_Zeile = LStr_Reader.ReadLine().Replace("""", "")
                    If (LStr_Zeile.IndexOf(";") < 0) Then
                        Continue While
                    End If
                    Dim LStr_Spalten() As String = LStr_Zeile.Split(";")
                    ' Only lines with nine or ten fields are used. Fields 4 and 8 are never read,
                    ' and field 9 is read only when present. Every other length is counted instead
                    ' of parsed, so a short line cannot cause an index error here.
                    If LStr_Spalten.Length = 9 Or LStr_Spalten.Length = 10 Then
                        LInt_Satz_nummer += 1
                        Dim LCls_AktienKurs As New FIMANAktienKurs()
                        LCls_AktienKurs.NR = LInt_Satz_nummer
                        LCls_AktienKurs.WKN = LStr_Spalten(0)
                        ' Date and close price decide validity. The splitting factor in field 6
                        ' does not reject a row.
                        If (DateTime.TryParse(LStr_Spalten(1), LCls_AktienKurs.KursDatum) = False) Then
                            LBoo_Datensatz_ok = False
                        End If
                        LCls_AktienKurs.AKTIENFIRMA = LStr_Spalten(2)
                        LCls_AktienKurs.ISIN = LStr_Spalten(3)
                        If (Double.TryParse(PunktUmwandlung(LStr_Spalten(5)), LCls_AktienKurs.KursClose) = False) Then
                            LBoo_Datensatz_ok = False
                        End If
                        LCls_AktienKurs.SPLITTINGFAKTOR = ConvertToDouble(LStr_Spalten(6))
                        LCls_AktienKurs.Waehrung = LStr_Spalten(7)
                        LCls_AktienKurs.KursOpen = 0
                        LCls_AktienKurs.KursHigh = 0
                        LCls_AktienKurs.KursLow = 0
                        LCls_AktienKurs.Umsatz = 0
                        LCls_AktienKurs.Info = ""
                        LCls_AktienKurs.TICKER = ""
                        LCls_AktienKurs.ERSATZ1 = ""
                        LCls_AktienKurs.ERSATZ2 = ""
                        LCls_AktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LCls_AktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Einlesen)
                        LCls_AktienKurs.PROVIDER = "Superfund"
                        If LBoo_Datensatz_ok = True Then
                            LCls_AktienKurs.DATUM = LCls_AktienKurs.KursDatum.ToOADate
                            ' Every accepted row goes through ImportDatum_checken, not just a new
                            ' maximum date.
                            LDat_letztes_ImportDatum = ImportDatum_checken(LCls_AktienKurs.KursDatum, LDat_letztes_ImportDatum)
                            LDtb_AktienKurs_zwischenspeichern = _
                                LCls_AktienKurs.UebernahmeKurs( _
                                    LDtb_AktienKurs_zwischenspeichern)
                            ' The return value turns True once at least one row has been accepted.
                            ' A file whose lines all fail the column count, date or price check
                            ' returns False.
                            LBoo_FehlerVorhanden = True
                        End If
                    Else
                        LInt_Fehler_Spaltenzahl += 1
                        ' Only the length of the most recent bad line is kept. Lines of 7 and then
                        ' 12 fields give a count of 2 and a length of 12.
                        LInt_Falsche_Spaltenzahl = LStr_Spalten.Length
                    End If
                End While
                Spaltenzahl_stimmt_nicht_mehr(LInt_Fehler_Spaltenzahl, 10, LInt_Falsche_Spaltenzahl, "Superfund", LStr_File_Name, Protokoll)
                LBoo_Einlesen_Ok = True
                LInt_Anzahl_Saetze = LInt_Satz_nummer
                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                Dim LStr_SQLCommand As String
                ' These rows carry WKN and ISIN from the file, and the WKN command is used for
                ' them.
                LStr_SQLCommand = FIMANAktienKurs.SQLCommandWKN
                Import_KurseDataTable(LStr_SQLCommand, LBoo_Einlesen_Ok, LInt_ImportFenster, Protokoll, _
                                      LDtb_AktienKurs_zwischenspeichern, LvGitter_ImportListe, LInt_Anzahl_Saetze, _
                                      LStr_File_Name, LStr_Provider, LDat_letztes_ImportDatum, _
                                      LSQLServer)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Superfund_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If LStr_Reader IsNot Nothing Then
                    LStr_Reader.Close()
                End If
            End Try
        Catch ex As Exception
            LBoo_Einlesen_Ok = False
            Fehler.Anzeige("ERROR", "Import_Superfund_Einlesen3", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_FehlerVorhanden
    End Function
#End Region

#Region "FinanzNachrichtenDe"
    '
    ' Dies ist der Import für FinanzNachrichtenCSV
    '
    ' Die CSV- Datei beinhaltet die Kursdaten eines Fonds pro Zeile
    ' Die Felder werden über ein Trennzeichen ( Semikolon ) getrennt.
    '
    ' Format:
    '
    ' Bezeichnung;WKN;Kurs;Datum;Währung;
    '
    ' WKN = Wertpapierkennnummer
    ' Datum = Kursdatum
    ' Bezeichnung = Bezeichnung
    ' Kurs = Kurs
    ' Währung = Währung
    ' Trennzeichen = Semikolon
    Public Function Import_FinanzNachrichtenDe(ByVal LStr_File_Name As String, _
                                               ByVal LDat_letztes_ImportDatum As Date, _
                                               ByVal Protokoll As FIMANProtokoll, _
                                   ByVal LInt_ImportFenster As ImportFenster, _
                                      ByVal LBoo_Kurse_ueberschreiben As Boolean, _
                                      ByVal LvGitter_ImportListe As System.Windows.Forms.ListView, _
                                           ByVal LBoo_UebernahmeInStammdaten As Boolean, _
                                      ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LInt_Anzahl_Saetze As Integer
        Dim LStr_ImportProtokoll As String = ""
        Dim LBoo_FehlerVorhanden As Boolean = False
        Dim LInt_Fehler_Spaltenzahl As Integer = 0
        Dim LInt_Falsche_Spaltenzahl As Integer = 0
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.IMPORTFORMULAR Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Dim LStr_Provider As String = "FinanzNachrichten"
        Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        Dim LStr_Trennzeichen As String = ";"
        Dim LInt_Satz_nummer As Integer = 0
        Dim LBoo_Einlesen_Ok As Boolean = False
        Try
            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDtb_AktienKurs_zwischenspeichern As DataTable
            LDtb_AktienKurs_zwischenspeichern = FIMANAktienKurs.CreateImportTable _
                (LStr_Provider)
            Dim LStr_Reader As System.IO.StreamReader = Nothing
            Dim LStr_SQLCommand As String
            Try
                LStr_Reader = New System.IO.StreamReader(LStr_File_Name, Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                While (LStr_Reader.EndOfStream = False)
                    Dim LBoo_Datensatz_ok As Boolean = True
                    LStr_Zeile = LStr_Reader.ReadLine().Replace("""", "")
                    If (LStr_Zeile.IndexOf(";") < 0) Then
                        Continue While
                    End If
                    Dim LStr_Spalten() As String = LStr_Zeile.Split(";")
                    ' Each line must split into exactly six fields. A line in the documented
                    ' format ends with a semicolon, so "Name;123456;12,5;03.01.2023;EUR;" splits
                    ' into five values plus an empty sixth. A line without that trailing semicolon
                    ' has only five fields and is counted as a wrong column count.
                    If LStr_Spalten.Length = 6 Then
                        LInt_Satz_nummer += 1
                        Dim LCls_AktienKurs As New FIMANAktienKurs()
                        LCls_AktienKurs.NR = LInt_Satz_nummer
                        LCls_AktienKurs.AKTIENFIRMA = LStr_Spalten(0)
                        LCls_AktienKurs.WKN = LStr_Spalten(1)
                        If (Double.TryParse(PunktUmwandlung(LStr_Spalten(2)), LCls_AktienKurs.KursClose) = False) Then
                            LBoo_Datensatz_ok = False
                        End If
                        If (DateTime.TryParse(LStr_Spalten(3), LCls_AktienKurs.KursDatum) = False) Then
                            LBoo_Datensatz_ok = False
                        End If
                        LCls_AktienKurs.Waehrung = LStr_Spalten(4)
                        LCls_AktienKurs.ISIN = ""
                        LCls_AktienKurs.KursOpen = 0
                        LCls_AktienKurs.KursHigh = 0
                        LCls_AktienKurs.KursLow = 0
                        LCls_AktienKurs.Umsatz = 0
                        LCls_AktienKurs.Info = ""
                        LCls_AktienKurs.TICKER = ""
                        LCls_AktienKurs.ERSATZ1 = ""
                        LCls_AktienKurs.ERSATZ2 = ""
                        LCls_AktienKurs.SPLITTINGFAKTOR = 1
                        LCls_AktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LCls_AktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Einlesen)
                        LCls_AktienKurs.PROVIDER = "FinanzNachrichten"
                        If LBoo_Datensatz_ok = True Then
                            LCls_AktienKurs.DATUM = LCls_AktienKurs.KursDatum.ToOADate
                            LDat_letztes_ImportDatum = _
                                ImportDatum_checken(LCls_AktienKurs.KursDatum, _
                                                    LDat_letztes_ImportDatum)
                            LDtb_AktienKurs_zwischenspeichern = _
                                LCls_AktienKurs.UebernahmeKurs( _
                                    LDtb_AktienKurs_zwischenspeichern)
                            ' LBoo_FehlerVorhanden becomes True as soon as one row is accepted.
                            ' The function returns False for a file with no accepted rows or when
                            ' the outer catch runs.
                            LBoo_FehlerVorhanden = True
                        End If
                    Else
                        LInt_Fehler_Spaltenzahl += 1
                        LInt_Falsche_Spaltenzahl = LStr_Spalten.Length
                    End If
                End While
                Spaltenzahl_stimmt_nicht_mehr(LInt_Fehler_Spaltenzahl, 10, LInt_Falsche_Spaltenzahl, "FinanznachrichtenDe", LStr_File_Name, Protokoll)
                LBoo_Einlesen_Ok = True
                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
                LInt_Anzahl_Saetze = LInt_Satz_nummer
                Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_FinanzNachrichten_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If LStr_Reader IsNot Nothing Then
                    LStr_Reader.Close()
                End If
            End Try
            ' This runs after the reading Try, so it also runs when reading failed. In that case
            ' LBoo_Einlesen_Ok is still False. LInt_Anzahl_Saetze keeps its default of 0, and the
            ' table holds whatever rows were accepted before the failure.
            LStr_SQLCommand = FIMANAktienKurs.SQLCommandWKN
            Import_KurseDataTable(LStr_SQLCommand, LBoo_Einlesen_Ok, LInt_ImportFenster, Protokoll, _
                                  LDtb_AktienKurs_zwischenspeichern, LvGitter_ImportListe, LInt_Anzahl_Saetze, _
                                  LStr_File_Name, LStr_Provider, LDat_letztes_ImportDatum, _
                                  LSQLServer)
        Catch ex As Exception
            ' Reaching this catch always makes the function return False, even if rows were
            ' accepted before the error.
            LBoo_FehlerVorhanden = False
            Fehler.Anzeige("ERROR", "Import_FinanzNachrichtenDe_Einlesen3", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_FehlerVorhanden
    End Function
#End Region


#Region "Pimco"
    '
    ' Dies ist der Import für Pimco
    Public Function Import_Pimco(ByVal LStr_File_Name As String, _
                                                 ByVal LDat_letztes_ImportDatum As Date, _
                                               ByVal Protokoll As FIMANProtokoll, _
                                   ByVal LInt_ImportFenster As ImportFenster, _
                                      ByVal LBoo_Kurse_ueberschreiben As Boolean, _
                                      ByVal LvGitter_ImportListe As System.Windows.Forms.ListView, _
                                           ByVal LBoo_UebernahmeInStammdaten As Boolean, _
                                      ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LInt_Anzahl_Saetze As Integer
        Dim LBoo_FehlerVorhanden As Boolean = False
        Dim LStr_Trennzeichen As String
        Dim LStr_ImportProtokoll As String = ""
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.IMPORTFORMULAR Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Dim LStr_Provider As String = "Pimco"
        Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        LStr_Trennzeichen = ";"
        Dim LInt_Satz_nummer As Integer = 0
        Dim LBoo_Einlesen_Ok As Boolean = False
        Try
            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDtb_AktienKurs_zwischenspeichern As DataTable
            LDtb_AktienKurs_zwischenspeichern = FIMANAktienKurs.CreateImportTable _
                (LStr_Provider)
            Dim LLst_Kurse As List(Of FIMANAktienKurs)
            LLst_Kurse = New List(Of FIMANAktienKurs)()
            Dim LBoo_ISIN_wegschreiben As Boolean = True
            LLst_Kurse = Import_Pimco_Liste(LStr_File_Name, LStr_Provider, LDat_letztes_ImportDatum, LBoo_ISIN_wegschreiben, Protokoll)

            ' Entries from Import_Pimco_Liste are taken over without any validity check here.
            ' Parsing and rejection happen entirely inside that function.
            For Each LCls_AktienKurs In LLst_Kurse
                ' Unlike the StockQuote imports, ImportDatum_checken is applied to every entry in
                ' list order, not only to a new maximum date.
                LDat_letztes_ImportDatum = ImportDatum_checken(LCls_AktienKurs.KursDatum, LDat_letztes_ImportDatum)
                LDtb_AktienKurs_zwischenspeichern = _
                    LCls_AktienKurs.UebernahmeKurs( _
                        LDtb_AktienKurs_zwischenspeichern)
            Next
            ' This is set after the loop whatever the list holds, so the function returns True
            ' even for an empty list. It returns False only when an exception reaches the catch.
            LBoo_FehlerVorhanden = True
            Wait(1)
            LBoo_Einlesen_Ok = True
            ' The count comes from the returned list, so unlike the other imports it holds only
            ' entries that reached the table.
            LInt_Anzahl_Saetze = LLst_Kurse.Count
            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
            Dim LStr_SQLCommand As String
            LStr_SQLCommand = FIMANAktienKurs.SQLCommandISIN
            Import_KurseDataTable(LStr_SQLCommand, LBoo_Einlesen_Ok, LInt_ImportFenster, Protokoll, _
                                  LDtb_AktienKurs_zwischenspeichern, LvGitter_ImportListe, LInt_Anzahl_Saetze, _
                                  LStr_File_Name, LStr_Provider, LDat_letztes_ImportDatum, _
                                  LSQLServer)
        Catch ex As Exception
            LBoo_Einlesen_Ok = False
            Fehler.Anzeige("ERROR", "Import_Pimco_Einlesen3", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_FehlerVorhanden
    End Function
#End Region

End Module
End Namespace
