Imports System.IO
Imports System.Runtime.Serialization.Formatters
Imports System.Security.Policy
Imports FIMAN.FIMANKonstante
Imports HBCIApiLibS

Partial Module Internet_Kurs_Modul


    ''' <summary>
    ''' Parses an 8-column file into price objects. Column map: 0 date, 1 time, 2 name, 3 WKN, 4
    ''' ISIN, 5 ticker, 6 close, 7 currency. A missing file gives an empty list and no message. If
    ''' an exception occurs, the list still holds the rows read before it.
    ''' </summary>
    Public Function Import_ArivaDe_Indexes_Liste(LStr_File_Name As String, LStr_Anbieter As String, LDat_letztes_ImportDatum As Date, LBoo_EOD As Boolean, Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)
        Dim AktienKursListe As New List(Of FIMANAktienKurs)
        Dim LInt_Zeile As Integer = 0
        Dim LInt_Auslassungen As Integer = 0
        Dim LInt_Fehlerhaft As Integer = 0

        If System.IO.File.Exists(LStr_File_Name) Then
            Dim ImportText As System.IO.StreamReader = Nothing
            Try
                ' Encoding.Default is the machine's ANSI code page on .NET Framework. Non-ASCII
                ' characters in names are decoded with that code page.
                ImportText = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim Zeile As String = String.Empty : Dim LBoo_OK As Boolean
                While Not ImportText.EndOfStream
                    LBoo_OK = True
                    Zeile = ImportText.ReadLine
                    ' Lines without any semicolon, including blank lines, are skipped without
                    ' being counted as column errors.
                    If Not Zeile.IndexOf(";") < 0 Then

                        Dim FelderListe() As String = Zeile.Split(CChar(";"))
                        If FelderListe.Length = 8 Then
                            LInt_Zeile = LInt_Zeile + 1
                            Dim NeuerKurs As New FIMANAktienKurs
                            ' NR counts every row with the right column count, including rows
                            ' later dropped for a bad date or price. So the kept rows can have
                            ' gaps: if row 2 of three fails to parse, the list holds NR 1 and NR
                            ' 3.
                            NeuerKurs.NR = LInt_Zeile

                            Dim LStr_Kursdatum As String = FelderListe(0)
                            ' In end-of-day mode only the date column is parsed. Otherwise the
                            ' time column is appended after a space, and both are read as one
                            ' value with the current culture.
                            If Not LBoo_EOD Then
                                LStr_Kursdatum &= " " & FelderListe(1)
                            End If

                            If Date.TryParse(LStr_Kursdatum, NeuerKurs.KursDatum) = False Then
                                LBoo_OK = False
                            End If
                            NeuerKurs.AKTIENFIRMA = FelderListe(2)
                            NeuerKurs.WKN = FelderListe(3)
                            NeuerKurs.ISIN = FelderListe(4)
                            NeuerKurs.TICKER = FelderListe(5)
                            ' The text is passed through PunktUmwandlung before Double.TryParse,
                            ' which uses the current culture.
                            If Double.TryParse(PunktUmwandlung(FelderListe(6)), NeuerKurs.KursClose) = False Then
                                LBoo_OK = False
                            End If
                            ' This format has no low or high, so both are stored as 0.
                            NeuerKurs.KursLow = 0
                            NeuerKurs.KursHigh = 0
                            NeuerKurs.Waehrung = FelderListe(7)
                            NeuerKurs.SPLITTINGFAKTOR = 1
                            If NeuerKurs.Waehrung = "EUR" Then NeuerKurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(NeuerKurs.Waehrung, Waehrung_Nr, WaehrungDB.Standard) Else NeuerKurs.Eurofaktor = 1
                            NeuerKurs.PROVIDER = LStr_Anbieter
                            NeuerKurs.Info = LStr_Anbieter
                            NeuerKurs.ERSATZ1 = ""
                            NeuerKurs.ERSATZ2 = ""
                            ' A row with any unparsable date or price is dropped silently. It is
                            ' not counted in LInt_Auslassungen and is not logged.
                            If LBoo_OK Then
                                ' DATUM stores the OLE Automation form of the date. The whole part
                                ' is the day and the fraction is the time of day, so noon adds
                                ' 0.5.
                                NeuerKurs.DATUM = NeuerKurs.KursDatum.ToOADate
                                ' The date parameter is passed ByVal, so this running maximum
                                ' stays local. Callers rebuild it from the returned list.
                                LDat_letztes_ImportDatum = ImportDatum_checken(NeuerKurs.KursDatum, LDat_letztes_ImportDatum)
                                AktienKursListe.Add(NeuerKurs)
                            End If
                        Else
                            LInt_Auslassungen = LInt_Auslassungen + 1
                            ' This keeps only the field count of the last mis-sized row, not one
                            ' count per row.
                            LInt_Fehlerhaft = FelderListe.Length
                        End If
                    End If
                End While
                Aktien_Modul.Spaltenzahl_stimmt_nicht_mehr(LInt_Auslassungen, 10, LInt_Fehlerhaft, "ArivaDe_Indexes_Liste", LStr_File_Name, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_ArivaDe_Indexes_Liste", ex, ex.Message, True, True, False)
            Finally
                ' The reader is closed here so that neither a parse exception nor a normal end
                ' leaves the file locked.
                If ImportText IsNot Nothing Then ImportText.Close()
            End Try
        End If
        Return AktienKursListe
    End Function
    ''' <summary>
    ''' Parses a 10-column file. Column map: 0 name, 1 ISIN, 2 close, 4 low, 5 high, 6 date, 7 time,
    ''' 8 currency. Columns 3 and 9 are not read. Return and error behaviour match the Ariva list
    ''' reader.
    ''' </summary>
    Public Function Import_BoerseFrankfurtDe2017_Liste(LStr_File_Name As String, LStr_Anbieter As String, LDat_letztes_ImportDatum As Date, LBoo_EOD As Boolean, Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)
        Dim AktienKursListe As New List(Of FIMANAktienKurs)
        Dim LInt_Zeile As Integer = 0
        Dim LInt_Auslassungen As Integer = 0
        Dim LInt_Fehlerhaft As Integer = 0

        If System.IO.File.Exists(LStr_File_Name) Then
            Dim ImportText As System.IO.StreamReader = Nothing
            Try
                ImportText = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim Zeile As String = String.Empty : Dim LBoo_OK As Boolean
                While Not ImportText.EndOfStream
                    LBoo_OK = True
                    Zeile = ImportText.ReadLine
                    If Not Zeile.IndexOf(";") < 0 Then

                        Dim FelderListe() As String = Zeile.Split(CChar(";"))
                        If FelderListe.Length = 10 Then
                            LInt_Zeile = LInt_Zeile + 1
                            Dim NeuerKurs As New FIMANAktienKurs
                            NeuerKurs.NR = LInt_Zeile
                            NeuerKurs.AKTIENFIRMA = FelderListe(0)
                            NeuerKurs.ISIN = FelderListe(1)
                            If Double.TryParse(PunktUmwandlung(FelderListe(2)), NeuerKurs.KursClose) = False Then
                                LBoo_OK = False
                            End If
                            ' Low and high must parse too; a failure in either one drops the whole
                            ' row.
                            If Double.TryParse(PunktUmwandlung(FelderListe(4)), NeuerKurs.KursLow) = False Then
                                LBoo_OK = False
                            End If
                            If Double.TryParse(PunktUmwandlung(FelderListe(5)), NeuerKurs.KursHigh) = False Then
                                LBoo_OK = False
                            End If

                            Dim LStr_Datum As String = FelderListe(6)
                            If Not LBoo_EOD Then
                                LStr_Datum &= " " & FelderListe(7)
                            End If
                            If Date.TryParse(LStr_Datum, NeuerKurs.KursDatum) = False Then
                                LBoo_OK = False
                            End If

                            NeuerKurs.Waehrung = FelderListe(8)
                            NeuerKurs.SPLITTINGFAKTOR = 1
                            If NeuerKurs.Waehrung = "EUR" Then NeuerKurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(NeuerKurs.Waehrung, Waehrung_Nr, WaehrungDB.Standard) Else NeuerKurs.Eurofaktor = 1
                            NeuerKurs.PROVIDER = LStr_Anbieter
                            NeuerKurs.Info = LStr_Anbieter
                            NeuerKurs.TICKER = ""
                            NeuerKurs.ERSATZ1 = ""
                            NeuerKurs.ERSATZ2 = ""
                            If LBoo_OK Then
                                NeuerKurs.DATUM = NeuerKurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(NeuerKurs.KursDatum, LDat_letztes_ImportDatum)
                                AktienKursListe.Add(NeuerKurs)
                            End If
                        Else
                            LInt_Auslassungen = LInt_Auslassungen + 1
                            LInt_Fehlerhaft = FelderListe.Length
                        End If
                    End If
                End While
                Aktien_Modul.Spaltenzahl_stimmt_nicht_mehr(LInt_Auslassungen, 10, LInt_Fehlerhaft, "BoerseFrankfurtDe2017_Liste", LStr_File_Name, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_BoerseFrankfurtDE_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If ImportText IsNot Nothing Then ImportText.Close()
            End Try
        End If
        Return AktienKursListe
    End Function
    ''' <summary>
    ''' Parses a 10-column file. Column map: 0 ISIN, 1 close, 2 date, 3 time, 8 currency. Columns 4
    ''' to 7 and 9 are not read, the name is left empty, and KursLow and KursHigh are not set here.
    ''' </summary>
    Public Function Import_BoerseFrankfurtDe2022_Liste(LStr_File_Name As String, LStr_Anbieter As String, LDat_letztes_ImportDatum As Date, LBoo_EOD As Boolean, Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)
        Dim AktienKursListe As New List(Of FIMANAktienKurs)
        Dim LInt_Zeile As Integer = 0
        Dim LInt_Auslassungen As Integer = 0
        Dim LInt_Fehlerhaft As Integer = 0

        If System.IO.File.Exists(LStr_File_Name) Then
            Dim ImportText As System.IO.StreamReader = Nothing
            Try
                ImportText = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim Zeile As String = String.Empty : Dim LBoo_OK As Boolean
                While Not ImportText.EndOfStream
                    LBoo_OK = True
                    Zeile = ImportText.ReadLine
                    If Not Zeile.IndexOf(";") < 0 Then

                        Dim FelderListe() As String = Zeile.Split(CChar(";"))
                        If FelderListe.Length = 10 Then
                            LInt_Zeile = LInt_Zeile + 1
                            Dim NeuerKurs As New FIMANAktienKurs
                            NeuerKurs.NR = LInt_Zeile
                            NeuerKurs.ISIN = FelderListe(0)
                            NeuerKurs.AKTIENFIRMA = ""
                            If Double.TryParse(PunktUmwandlung(FelderListe(1)), NeuerKurs.KursClose) = False Then LBoo_OK = False

                            Dim LStr_Kursdatum As String = FelderListe(2)
                            If Not LBoo_EOD Then LStr_Kursdatum &= " " & FelderListe(3)
                            If Date.TryParse(LStr_Kursdatum, NeuerKurs.KursDatum) = False Then LBoo_OK = False

                            NeuerKurs.Waehrung = FelderListe(8)
                            NeuerKurs.SPLITTINGFAKTOR = 1
                            If NeuerKurs.Waehrung = "EUR" Then NeuerKurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(NeuerKurs.Waehrung, Waehrung_Nr, WaehrungDB.Standard) Else NeuerKurs.Eurofaktor = 1
                            NeuerKurs.PROVIDER = LStr_Anbieter
                            NeuerKurs.Info = LStr_Anbieter
                            NeuerKurs.TICKER = ""
                            NeuerKurs.ERSATZ1 = ""
                            NeuerKurs.ERSATZ2 = ""
                            If LBoo_OK Then
                                NeuerKurs.DATUM = NeuerKurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(NeuerKurs.KursDatum, LDat_letztes_ImportDatum)
                                AktienKursListe.Add(NeuerKurs)
                            End If
                        Else
                            LInt_Auslassungen = LInt_Auslassungen + 1
                            LInt_Fehlerhaft = FelderListe.Length
                        End If
                    End If
                End While
                Aktien_Modul.Spaltenzahl_stimmt_nicht_mehr(LInt_Auslassungen, 10, LInt_Fehlerhaft, "BoerseFrankfurtDe2022_Liste", LStr_File_Name, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_BoerseFrankfurtDE_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If ImportText IsNot Nothing Then ImportText.Close()
            End Try
        End If
        Return AktienKursListe
    End Function
    ''' <summary>
    ''' Parses a 10-column file. Column map: 1 exchange, 2 name, 4 ISIN, 5 close, 6 date, 7 segment,
    ''' 8 currency. There is no end-of-day switch: the date column is always parsed alone.
    ''' </summary>
    Public Function Import_Leeway_Liste(LStr_File_Name As String, LStr_Anbieter As String, LDat_letztes_ImportDatum As Date, Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)
        Dim AktienKursListe As New List(Of FIMANAktienKurs)
        Dim LInt_Zeile As Integer = 0
        Dim LInt_Auslassungen As Integer = 0
        Dim LInt_Fehlerhaft As Integer = 0

        If System.IO.File.Exists(LStr_File_Name) Then
            Dim ImportText As System.IO.StreamReader = Nothing
            Try
                ImportText = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim Zeile As String = String.Empty : Dim LBoo_OK As Boolean
                ' The two filter parameters are loaded once per file, not once per row.
                Dim LStr_Standard_Land = Parameter_Intraday_Leeway_LandImport_laden()
                Dim LStr_Standard_Exchange = Parameter_Intraday_Leeway_ExchangeImport_laden()

                While Not ImportText.EndOfStream
                    LBoo_OK = True
                    Zeile = ImportText.ReadLine
                    If Not Zeile.IndexOf(";") < 0 Then

                        Dim FelderListe() As String = Zeile.Split(CChar(";"))
                        If FelderListe.Length = 10 Then
                            LInt_Zeile = LInt_Zeile + 1
                            Dim NeuerKurs As New FIMANAktienKurs
                            NeuerKurs.NR = LInt_Zeile

                            Dim LStr_Börsenplatz As String = FelderListe(1)
                            NeuerKurs.ISIN = FelderListe(4)
                            NeuerKurs.AKTIENFIRMA = HTML_Wandler(FelderListe(2))
                            If Double.TryParse(PunktUmwandlung(FelderListe(5)), NeuerKurs.KursClose) = False Then LBoo_OK = False
                            Dim LStr_Halbdatum As String = FelderListe(6)
                            If Date.TryParse(LStr_Halbdatum, NeuerKurs.KursDatum) = False Then LBoo_OK = False

                            NeuerKurs.Waehrung = FelderListe(8)
                            NeuerKurs.SPLITTINGFAKTOR = 1
                            If NeuerKurs.Waehrung = "EUR" Then NeuerKurs.Eurofaktor = EuroFaktor_abhaengig_von_Waehrung(NeuerKurs.Waehrung, Waehrung_Nr, WaehrungDB.Standard) Else NeuerKurs.Eurofaktor = 1
                            NeuerKurs.PROVIDER = LStr_Anbieter
                            Dim LStr_Segment As String = FelderListe(7)
                            ' Info holds the segment here rather than the provider name, and it is
                            ' also the value the filter compares.
                            NeuerKurs.Info = LStr_Segment
                            NeuerKurs.TICKER = ""
                            NeuerKurs.ERSATZ1 = ""
                            NeuerKurs.ERSATZ2 = ""
                            If LBoo_OK Then
                                ' When the stored land parameter equals
                                ' Konstante.Segment_Standard, every valid row is taken. Otherwise
                                ' a row must match both the segment and the exchange parameter,
                                ' and any other row is dropped without being counted.
                                If LStr_Standard_Land = Konstante.Segment_Standard Then
                                    Import_Leeway_Liste_Uebernahme(LDat_letztes_ImportDatum, AktienKursListe, NeuerKurs)
                                Else
                                    If LStr_Segment = LStr_Standard_Land Then
                                        If LStr_Börsenplatz = LStr_Standard_Exchange Then
                                            Import_Leeway_Liste_Uebernahme(LDat_letztes_ImportDatum, AktienKursListe, NeuerKurs)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            LInt_Auslassungen = LInt_Auslassungen + 1
                            LInt_Fehlerhaft = FelderListe.Length
                        End If
                    End If
                End While
                Aktien_Modul.Spaltenzahl_stimmt_nicht_mehr(LInt_Auslassungen, 10, LInt_Fehlerhaft, "Leeway_Liste", LStr_File_Name, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_BoerseFrankfurtDE_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If ImportText IsNot Nothing Then ImportText.Close()
            End Try
        End If
        Return AktienKursListe
    End Function
    ''' <summary>
    ''' Sets DATUM, updates the caller's latest date through ByRef and appends the price. The Leeway
    ''' filter branches share it so that both do the same steps.
    ''' </summary>
    Private Sub Import_Leeway_Liste_Uebernahme(ByRef LDat_letztes_ImportDatum As Date, KursListe As List(Of FIMANAktienKurs), ByRef ImportKurs As FIMANAktienKurs)
        ImportKurs.DATUM = ImportKurs.KursDatum.ToOADate
        LDat_letztes_ImportDatum = ImportDatum_checken(ImportKurs.KursDatum, LDat_letztes_ImportDatum)
        KursListe.Add(ImportKurs)
    End Sub


    ''' <summary>
    ''' Reads an Onvista file into an import table and hands it to Import_KurseDataTable for the
    ''' database load. The return value becomes True as soon as the file has been read into the
    ''' table, before the database step runs.
    ''' </summary>
    Public Function Import_OnvistaDe(LStr_File_Name As String, LDat_letztes_ImportDatum As Date, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Komplettimport As Boolean = False

        Dim LStr_Text As String
        Dim Lstr_Importbezeichnung_je_Fenstertyp = ""

        HelperModul.GBoo_Berechnung_läuft = True

        ' New master data may be created only for share-price logs. For every other log kind the
        ' flag is forced to False.
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Einlesen_Aktienkurse Then GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten Else GBoo_Import_NeuAnlage = False
        HelperModul.OKON()
        Dim LStr_Exchange As String = "Onvista.de"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        ' The start time is kept module-wide as an OLE Automation date, and each import call
        ' overwrites it.
        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Text = ";"
        Dim LInt_Anzahl_Kurse As Integer = 0
        Dim LBoo_Import_OK As Boolean = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim MeineEinträge As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Exchange)
            Dim KursListe As New List(Of FIMANAktienKurs)
            ' These entry points always pass end-of-day mode, so time columns are never parsed
            ' from here.
            Dim LBoo_EOD = True
            KursListe = Import_OnvistaDe_Liste(LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LBoo_EOD, Protokoll)
            For Each NeuerKurs As FIMANAktienKurs In KursListe
                ' This repeats the latest-date tracking because the reader's copy of the date is
                ' ByVal and is lost when it returns.
                LDat_letztes_ImportDatum = ImportDatum_checken(NeuerKurs.KursDatum, LDat_letztes_ImportDatum)
                MeineEinträge = NeuerKurs.UebernahmeKurs(MeineEinträge)
            Next
            LBoo_Komplettimport = True
            HelperModul.Wait(1)
            LBoo_Import_OK = True
            LInt_Anzahl_Kurse = KursListe.Count
            LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
            ' Progress is at 20 percent when the table is handed to the database step.
            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            Dim LStr_SQL_CommandText As String = FIMANAktienKurs.SQLCommandISIN
            Import_KurseDataTable(LStr_SQL_CommandText, LBoo_Import_OK, LInt_ImportFenster, Protokoll, MeineEinträge, LvGitter_ImportListe, LInt_Anzahl_Kurse, LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LSQLServer)
        Catch ex As Exception
            ' This flag is local, so an exception does not change the returned value.
            LBoo_Import_OK = False
            Fehler.Anzeige("ERROR", "Import_OnvistaDe", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_Komplettimport
    End Function
    ''' <summary>
    ''' Same flow as the Onvista import, but it uses the 8-column Ariva index reader under the
    ''' exchange name "Ariva.De (Indexes)".
    ''' </summary>
    Public Function Import_ArivaDe_Indexes(LStr_File_Name As String, LDat_letztes_ImportDatum As Date, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Komplettimport As Boolean = False

        Dim LStr_Text As String
        Dim Lstr_Importbezeichnung_je_Fenstertyp = ""

        HelperModul.GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Einlesen_Aktienkurse Then GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten Else GBoo_Import_NeuAnlage = False
        HelperModul.OKON()
        Dim LStr_Exchange As String = "Ariva.De (Indexes)"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Text = ";"
        Dim LInt_Anzahl_Kurse As Integer = 0
        Dim LBoo_Import_OK As Boolean = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim MeineEinträge As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Exchange)
            Dim KursListe As New List(Of FIMANAktienKurs)
            Dim LBoo_EOD = True
            KursListe = Import_ArivaDe_Indexes_Liste(LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LBoo_EOD, Protokoll)
            For Each NeuerKurs As FIMANAktienKurs In KursListe
                LDat_letztes_ImportDatum = ImportDatum_checken(NeuerKurs.KursDatum, LDat_letztes_ImportDatum)
                MeineEinträge = NeuerKurs.UebernahmeKurs(MeineEinträge)
            Next
            LBoo_Komplettimport = True
            HelperModul.Wait(1)
            LBoo_Import_OK = True
            LInt_Anzahl_Kurse = KursListe.Count
            LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            Dim LStr_SQL_CommandText As String = FIMANAktienKurs.SQLCommandISIN
            Import_KurseDataTable(LStr_SQL_CommandText, LBoo_Import_OK, LInt_ImportFenster, Protokoll, MeineEinträge, LvGitter_ImportListe, LInt_Anzahl_Kurse, LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LSQLServer)
        Catch ex As Exception
            LBoo_Import_OK = False
            Fehler.Anzeige("ERROR", "Import_ArivaDe_Indexes", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_Komplettimport
    End Function

    ''' <summary>
    ''' Same flow as the Onvista import, for the 2017 Börse Frankfurt layout.
    ''' </summary>
    Public Function Import_BoerseFrankfurtDe2017(LStr_File_Name As String, LDat_letztes_ImportDatum As Date, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Komplettimport As Boolean = False

        Dim LStr_Text As String
        Dim Lstr_Importbezeichnung_je_Fenstertyp = ""

        HelperModul.GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Einlesen_Aktienkurse Then GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten Else GBoo_Import_NeuAnlage = False
        HelperModul.OKON()
        ' The 2017 and 2022 layouts share this exchange name, so the import table and the log do
        ' not tell them apart.
        Dim LStr_Exchange As String = "BoerseFrankfurtDE"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Text = ";"
        Dim LInt_Anzahl_Kurse As Integer = 0
        Dim LBoo_Import_OK As Boolean = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim MeineEinträge As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Exchange)
            Dim KursListe As New List(Of FIMANAktienKurs)
            Dim LBoo_EOD = True
            KursListe = Import_BoerseFrankfurtDe2017_Liste(LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LBoo_EOD, Protokoll)
            For Each NeuerKurs As FIMANAktienKurs In KursListe
                LDat_letztes_ImportDatum = ImportDatum_checken(NeuerKurs.KursDatum, LDat_letztes_ImportDatum)
                MeineEinträge = NeuerKurs.UebernahmeKurs(MeineEinträge)
            Next
            LBoo_Komplettimport = True
            HelperModul.Wait(1)
            LBoo_Import_OK = True
            LInt_Anzahl_Kurse = KursListe.Count
            LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            Dim LStr_SQL_CommandText As String = FIMANAktienKurs.SQLCommandISIN
            Import_KurseDataTable(LStr_SQL_CommandText, LBoo_Import_OK, LInt_ImportFenster, Protokoll, MeineEinträge, LvGitter_ImportListe, LInt_Anzahl_Kurse, LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LSQLServer)
        Catch ex As Exception
            LBoo_Import_OK = False
            Fehler.Anzeige("ERROR", "Import_BoerseFrankfurtDE_Einlesen3", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_Komplettimport
    End Function
    ''' <summary>
    ''' Same flow as the Onvista import, for the 2022 Börse Frankfurt layout, which has no name, low
    ''' or high values.
    ''' </summary>
    Public Function Import_BoerseFrankfurtDe2022(LStr_File_Name As String, LDat_letztes_ImportDatum As Date, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Komplettimport As Boolean = False

        Dim LStr_Text As String
        Dim Lstr_Importbezeichnung_je_Fenstertyp = ""

        HelperModul.GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Einlesen_Aktienkurse Then GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten Else GBoo_Import_NeuAnlage = False
        HelperModul.OKON()
        Dim LStr_Exchange As String = "BoerseFrankfurtDE"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Text = ";"
        Dim LInt_Anzahl_Kurse As Integer = 0
        Dim LBoo_Import_OK As Boolean = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim MeineEinträge As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Exchange)
            Dim KursListe As New List(Of FIMANAktienKurs)
            Dim LBoo_EOD = True
            KursListe = Import_BoerseFrankfurtDe2022_Liste(LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LBoo_EOD, Protokoll)
            For Each NeuerKurs As FIMANAktienKurs In KursListe
                LDat_letztes_ImportDatum = ImportDatum_checken(NeuerKurs.KursDatum, LDat_letztes_ImportDatum)
                MeineEinträge = NeuerKurs.UebernahmeKurs(MeineEinträge)
            Next
            LBoo_Komplettimport = True
            HelperModul.Wait(1)
            LBoo_Import_OK = True
            LInt_Anzahl_Kurse = KursListe.Count
            LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            Dim LStr_SQL_CommandText As String = FIMANAktienKurs.SQLCommandISIN
            Import_KurseDataTable(LStr_SQL_CommandText, LBoo_Import_OK, LInt_ImportFenster, Protokoll, MeineEinträge, LvGitter_ImportListe, LInt_Anzahl_Kurse, LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LSQLServer)
        Catch ex As Exception
            LBoo_Import_OK = False
            Fehler.Anzeige("ERROR", "Import_BoerseFrankfurtDE_Einlesen3", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_Komplettimport
    End Function
    ''' <summary>
    ''' Same flow as the Onvista import. The rows come from the Leeway reader after its segment and
    ''' exchange filter, so the count covers kept rows only.
    ''' </summary>
    Public Function Import_Leeway(LStr_File_Name As String, LDat_letztes_ImportDatum As Date, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_Komplettimport As Boolean = False

        Dim LStr_Text As String
        Dim Lstr_Importbezeichnung_je_Fenstertyp = ""

        HelperModul.GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Einlesen_Aktienkurse Then GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten Else GBoo_Import_NeuAnlage = False
        HelperModul.OKON()
        Dim LStr_Exchange As String = "Leeway"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

        MDou_Beginn_Zeit = Now.ToOADate

        LStr_Text = ";"
        Dim LInt_Anzahl_Kurse As Integer = 0
        Dim LBoo_Import_OK As Boolean = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim MeineEinträge As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Exchange)
            Dim KursListe As New List(Of FIMANAktienKurs)
            KursListe = Import_Leeway_Liste(LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, Protokoll)
            For Each NeuerKurs As FIMANAktienKurs In KursListe
                LDat_letztes_ImportDatum = ImportDatum_checken(NeuerKurs.KursDatum, LDat_letztes_ImportDatum)
                MeineEinträge = NeuerKurs.UebernahmeKurs(MeineEinträge)
            Next
            LBoo_Komplettimport = True
            HelperModul.Wait(1)
            LBoo_Import_OK = True
            LInt_Anzahl_Kurse = KursListe.Count
            LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
            Dim LStr_SQL_CommandText As String = FIMANAktienKurs.SQLCommandISIN
            Import_KurseDataTable(LStr_SQL_CommandText, LBoo_Import_OK, LInt_ImportFenster, Protokoll, MeineEinträge, LvGitter_ImportListe, LInt_Anzahl_Kurse, LStr_File_Name, LStr_Exchange, LDat_letztes_ImportDatum, LSQLServer)
        Catch ex As Exception
            LBoo_Import_OK = False
            Fehler.Anzeige("ERROR", "Import_Leeway", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_Komplettimport
    End Function

End Module
