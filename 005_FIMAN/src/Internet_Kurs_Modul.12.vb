Option Strict Off
Option Explicit On

Imports System.IO

Partial Module Internet_Kurs_Modul
    ''' <summary>
    ''' BITTE DIESE MODULE JETZT SO LASSEN
    ''' DIE EINZELNEN PROVIDER KÖNNEN ÜBERARBEITET WERDEN
    ''' ZUERST DEKA
    ''' </summary>
    ''' <param name="LStr_File_Name">FileName</param>
    ''' <param name="LDat_letztes_ImportDatum">Datum</param>
    ''' <param name="Protokoll">FIMANProtokoll</param>
    ''' <param name="LInt_ImportFenster">Import Fenster</param>
    ''' <param name="LBoo_Kurse_ueberschreiben">Kurse überschreiben</param>
    ''' <param name="LvGitter_ImportListe">Listview</param>
    ''' <param name="LBoo_UebernahmeInStammdaten">Übernahmen in Stammdaten</param>
    ''' <returns>Boolean</returns>
    ''' ----------------------------------------------------------------------------------------------------------
    ''' <created>2020-06-03</created>
    ''' <lastEdit>2020-06-03</lastEdit>
    ''' ----------------------------------------------------------------------------------------------------------
    Public Function Import_Deka_CSV2013_12(ByVal LStr_File_Name As String,
                              ByVal LDat_letztes_ImportDatum As Date,
                             ByVal Protokoll As FIMANProtokoll,
                             ByVal LInt_ImportFenster As ImportFenster,
                             ByVal LBoo_Kurse_ueberschreiben As Boolean,
                             ByVal LvGitter_ImportListe As System.Windows.Forms.ListView,
                             ByVal LBoo_UebernahmeInStammdaten As Boolean,
                             ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LokInt_Anzahl_Kurse As Integer
        Dim LokStr_Dummy_Text As String
        Dim LokBoo_ImportErfolgreich As Boolean = False
        Dim LokInt_Anzahl_Protokoll As Integer
        Dim LokBoo_WennStart_OK As Boolean
        Dim LokStr_Standort As String
        Dim LokBoo_Daten_Wandlung_OK As Boolean
        Dim LokInt_FehlerSpalten As Integer = 0
        Dim LokInt_AnzahSpalten As Integer = 0
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = Protokoll.Art.Eigen_Protokoll Then
            'Nur beim Normalen Import wird neu angelegt, bei Indexschein-Übernahmen nicht
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False    'immer False, sonst wird hier neu angelegt wenn Index-Schein nicht gefunden
        End If
        Try
            ' A date left unset by the caller (Nothing) is taken from the file name instead.
            If LDat_letztes_ImportDatum = Nothing Then

                Dim fi As IO.FileInfo = New IO.FileInfo(LStr_File_Name)

                ' Date from the file name: characters 4-7 are the year, 8-9 the month and 10-11
                ' the day, joined as day.month.year. A shorter name throws inside this Try; the
                ' error is shown and the import goes on with the date left unset.
                Dim LokStr_Datum As String = fi.Name.Substring(10, 2) & "." & fi.Name.Substring(8, 2) & "." & fi.Name.Substring(4, 4)
                LDat_letztes_ImportDatum = Helper.ConvertToDate(LokStr_Datum)
            End If
        Catch exc As Exception
            Fehler.Anzeige("ERROR", "Import_Deka_CSV2013_12", exc, exc.Message, True, True)
        End Try
        Dim LokStr_Kuerzel As String = "Deka"
        Dim LokStr_Spalten_Trenner As String
        OKON()

        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        LokStr_Spalten_Trenner = ";"
        LokInt_Anzahl_Kurse = 0
        LokBoo_WennStart_OK = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LokData_TabImport As DataTable = FIMANAktienKurs.CreateImportTable(LokStr_Kuerzel)
            Dim objReader As System.IO.StreamReader = Nothing
            Try
                'Datei Lesen
                objReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LokStr_Dummy_Text = String.Empty
                Do While objReader.EndOfStream = False

                    ' All double quotes are removed before splitting, so a semicolon inside a
                    ' quoted field still splits it and changes the column count.
                    LokStr_Dummy_Text = objReader.ReadLine.Replace(Chr(34), "")

                    Dim LokStr_Spalten As String() = LokStr_Dummy_Text.Split(";")

                    ' Lines without a semicolon are skipped and not counted. Of the rest, 12 and 9
                    ' columns give prices, 10 columns are skipped quietly, and any other count is
                    ' tallied for Spaltenzahl_stimmt_nicht_mehr.
                    If LokStr_Dummy_Text.IndexOf(";") >= 0 Then
                        ' 12-column layout: ISIN in 0, name in 1, date in 2, close in 4, currency
                        ' in 11.
                        If LokStr_Spalten.Length = 12 Then
                            LokInt_Anzahl_Kurse += 1
                            Dim LokAktie_Kurs As FIMANAktienKurs = New FIMANAktienKurs
                            ' NR is assigned before parsing, so rows dropped for a bad price or
                            ' date leave gaps in the numbering.
                            LokAktie_Kurs.NR = LokInt_Anzahl_Kurse                 'Zählt Kurse zur Kontrolle
                            LokAktie_Kurs.ISIN = LokStr_Spalten(0)
                            LokAktie_Kurs.AKTIENFIRMA = LokStr_Spalten(1)
                            LokAktie_Kurs.WKN = ""
                            LokAktie_Kurs.Info = ""
                            LokAktie_Kurs.TICKER = ""
                            LokAktie_Kurs.ERSATZ1 = ""
                            LokAktie_Kurs.ERSATZ2 = ""
                            LokAktie_Kurs.Umsatz = 0
                            LokAktie_Kurs.SPLITTINGFAKTOR = 1 'Hier auch Buchungsart
                            LokAktie_Kurs.KursOpen = 0
                            LokAktie_Kurs.KursHigh = 0
                            LokAktie_Kurs.KursLow = 0
                            LokAktie_Kurs.Waehrung = LokStr_Spalten(11)
                            ' Eurofaktor is looked up from Waehrung, so Waehrung must be assigned
                            ' first.
                            LokAktie_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LokAktie_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Importtabelle)
                            LokAktie_Kurs.PROVIDER = "Deka"
                            Dim LokDou_Kurs_Close As Double
                            If Double.TryParse(Aktien_Modul.PunktUmwandlung(LokStr_Spalten(4)), LokDou_Kurs_Close) Then
                                LokAktie_Kurs.KursClose = LokDou_Kurs_Close
                                Dim LokDat_Datum As Date
                                ' Date.TryParse reads the text with the current culture. A failed
                                ' price or date drops the row without any report and without
                                ' counting it as a format error.
                                If Date.TryParse(LokStr_Spalten(2), LokDat_Datum) Then
                                    LokAktie_Kurs.KursDatum = LokDat_Datum
                                    LokAktie_Kurs.DATUM = LokDat_Datum.ToOADate
                                    ' The running import date is updated on every row and handed
                                    ' to Import_KurseDataTable at the end.
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LokDat_Datum, LDat_letztes_ImportDatum)
                                    LokData_TabImport = LokAktie_Kurs.UebernahmeKurs(LokData_TabImport)
                                    LokBoo_ImportErfolgreich = True
                                End If
                            End If
                        ElseIf LokStr_Spalten.Length = 9 Then
                            ' Immer Neu Anlage, sonnst wäre bei Index-Scheine nicht Eindeutige gefunden und die Position eine Neuanlage
                            LokInt_Anzahl_Kurse += 1
                            Dim LokAktie_Kurs As FIMANAktienKurs = New FIMANAktienKurs
                            LokAktie_Kurs.NR = LokInt_Anzahl_Kurse                 'Zählt Kurse zur Kontrolle
                            LokAktie_Kurs.ISIN = LokStr_Spalten(0)
                            LokAktie_Kurs.AKTIENFIRMA = LokStr_Spalten(1)
                            LokAktie_Kurs.WKN = ""
                            LokAktie_Kurs.Info = ""
                            LokAktie_Kurs.TICKER = ""
                            LokAktie_Kurs.ERSATZ1 = ""
                            LokAktie_Kurs.ERSATZ2 = ""
                            LokAktie_Kurs.Umsatz = 0
                            LokAktie_Kurs.SPLITTINGFAKTOR = 1 'Hier auch Buchungsart
                            LokAktie_Kurs.KursOpen = 0
                            LokAktie_Kurs.KursHigh = 0
                            LokAktie_Kurs.KursLow = 0
                            ' The 9-column layout uses the same positions as the 12-column one,
                            ' except that the currency is in column 8.
                            LokAktie_Kurs.Waehrung = LokStr_Spalten(8)
                            LokAktie_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LokAktie_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Importtabelle)
                            LokAktie_Kurs.PROVIDER = "Deka"
                            Dim LokDou_Kurs_Close As Double
                            If Double.TryParse(Aktien_Modul.PunktUmwandlung(LokStr_Spalten(4)), LokDou_Kurs_Close) Then
                                LokAktie_Kurs.KursClose = LokDou_Kurs_Close
                                Dim LokDat_Datum As Date
                                If Date.TryParse(LokStr_Spalten(2), LokDat_Datum) Then
                                    LokAktie_Kurs.KursDatum = LokDat_Datum
                                    LokAktie_Kurs.DATUM = LokDat_Datum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LokDat_Datum, LDat_letztes_ImportDatum)
                                    LokData_TabImport = LokAktie_Kurs.UebernahmeKurs(LokData_TabImport)
                                    LokBoo_ImportErfolgreich = True
                                End If
                            End If
                        Else
                            ' alte Version mit 10 Spalten
                            If LokStr_Spalten.Length = 10 Then Continue Do
                            LokInt_FehlerSpalten += 1
                            LokInt_AnzahSpalten = LokStr_Spalten.Length
                        End If
                    Else
                        '--- Spaltentrenner fehlerhaft
                    End If
                Loop
                Wait(1)
                ' Every import in this module passes the same fixed 10 as the second argument.
                Call Spaltenzahl_stimmt_nicht_mehr(LokInt_FehlerSpalten, 10, LokInt_AnzahSpalten, "Deka_CSV2013_12", LStr_File_Name, Protokoll)
                LokBoo_WennStart_OK = True
                LokInt_Anzahl_Protokoll = LokInt_Anzahl_Kurse
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                Dim LokStr_SQL_Command As String = FIMANAktienKurs.SQLCommandISIN
                Call Import_KurseDataTable(LokStr_SQL_Command, LokBoo_WennStart_OK, LInt_ImportFenster, Protokoll, LokData_TabImport, LvGitter_ImportListe, LokInt_Anzahl_Protokoll, LStr_File_Name, LokStr_Kuerzel, LDat_letztes_ImportDatum, LSQLServer)
            Catch exc As Exception
                Fehler.Anzeige("ERROR", "Import_Deka_Einlesen", exc, exc.Message, True, True)
            Finally
                If Not objReader Is Nothing Then
                    objReader.Close()
                End If
            End Try
        Catch exc As Exception
            LokBoo_WennStart_OK = False
            Fehler.Anzeige("ERROR", "Import_Deka_Einlesen3", exc, exc.Message, True, True)
        End Try
        ' True once at least one row reached the import table, regardless of what
        ' Import_KurseDataTable then does.
        Return LokBoo_ImportErfolgreich
    End Function
    ''' <summary>
    ''' BITTE DIESE MODULE JETZT SO LASSEN
    ''' DIE EINZELNEN PROVIDER KÖNNEN ÜBERARBEITET WERDEN
    ''' ZUERST DEKA
    ''' </summary>
    ''' <param name="LStr_File_Name">FileName</param>
    ''' <param name="LDat_letztes_ImportDatum">Datum</param>
    ''' <param name="Protokoll">FIMANProtokoll</param>
    ''' <param name="LInt_ImportFenster">Import Fenster</param>
    ''' <param name="LBoo_Kurse_ueberschreiben">Kurse überschreiben</param>
    ''' <param name="LvGitter_ImportListe">Listview</param>
    ''' <param name="LBoo_UebernahmeInStammdaten">Übernahmen in Stammdaten</param>
    Public Sub Import_Deka_CSV(ByVal LStr_File_Name As String,
                              ByVal LDat_letztes_ImportDatum As Date,
                             ByVal Protokoll As FIMANProtokoll,
                             ByVal LInt_ImportFenster As ImportFenster,
                             ByVal LBoo_Kurse_ueberschreiben As Boolean,
                             ByVal LvGitter_ImportListe As System.Windows.Forms.ListView,
                             ByVal LBoo_UebernahmeInStammdaten As Boolean,
                             ByVal LSQLServer As SQLDatenbank)
        Dim LokInt_Anzahl_Kurse As Integer = 0
        Dim LokStr_Dummy_Text As String
        Dim LokBoo_ImportErfolgreich As Boolean = False
        Dim LokInt_Anzahl_Protokoll As Integer
        Dim LokBoo_WennStart_OK As Boolean
        Dim LokStr_Standort As String
        Dim LokBoo_Daten_Wandlung_OK As Boolean
        Dim LokInt_FehlerSpalten As Integer = 0
        Dim LokInt_AnzahSpalten As Integer = 0
        GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = Protokoll.Art.Eigen_Protokoll Then
            'Nur beim Normalen Import wird neu angelegt, bei Indexschein-Übernahmen nicht
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False    'immer False, sonst wird hier neu angelegt wenn Index-Schein nicht gefunden
        End If
        Try
            If LDat_letztes_ImportDatum = Nothing Then
                Dim fi As IO.FileInfo = New IO.FileInfo(LStr_File_Name)
                ' Same as the other Deka import, but the year is at 0-3, the month at 4-5 and the
                ' day at 6-7. Convert.ToDateTime reads the text with the current culture.
                Dim LokStr_Datum As String = fi.Name.Substring(6, 2) & "." & fi.Name.Substring(4, 2) & "." & fi.Name.Substring(0, 4)
                LDat_letztes_ImportDatum = Convert.ToDateTime(LokStr_Datum)
            End If
        Catch exc As Exception
            Fehler.Anzeige("ERROR", "Import_Deka_CSV", exc, exc.Message, True, True)
        End Try
        Dim LokStr_Kuerzel As String = "Deka"
        Dim LokStr_Spalten_Trenner As String
        OKON()


        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate
        LokStr_Spalten_Trenner = ";"

        LokBoo_WennStart_OK = False
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LokData_TabImport As DataTable = FIMANAktienKurs.CreateImportTable(LokStr_Kuerzel)
            Dim objReader As System.IO.StreamReader = Nothing
            Try
                'Datei Lesen
                objReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                LokStr_Dummy_Text = String.Empty
                Do While objReader.EndOfStream = False

                    LokStr_Dummy_Text = objReader.ReadLine.Replace(Chr(34), "")

                    Dim LokStr_Spalten As String() = LokStr_Dummy_Text.Split(";")

                    ' Only lines with exactly 11 columns are read. Every other line, headers
                    ' included, is counted as a column error.
                    If LokStr_Spalten.Length = 11 Then
                        If LokStr_Dummy_Text.IndexOf(";") >= 0 Then
                            'Wenn im String ein "Spaltentrenner" ist (;) wird der Inhalt in die Tabelle Lesen
                            LokInt_Anzahl_Kurse += 1
                            Dim LokAktie_Kurs As FIMANAktienKurs = New FIMANAktienKurs
                            LokAktie_Kurs.NR = LokInt_Anzahl_Kurse                 'Zählt Kurse zur Kontrolle
                            LokAktie_Kurs.ISIN = Help.LaengePruefung(LokStr_Spalten(0), 250)
                            LokAktie_Kurs.AKTIENFIRMA = Help.LaengePruefung(LokStr_Spalten(1), 40)
                            LokAktie_Kurs.WKN = ""
                            LokAktie_Kurs.Info = ""
                            LokAktie_Kurs.TICKER = ""
                            LokAktie_Kurs.ERSATZ1 = ""
                            LokAktie_Kurs.ERSATZ2 = ""
                            LokAktie_Kurs.Umsatz = 0
                            LokAktie_Kurs.SPLITTINGFAKTOR = 1 'Hier auch Buchungsart
                            LokAktie_Kurs.KursOpen = 0
                            LokAktie_Kurs.KursHigh = 0
                            LokAktie_Kurs.KursLow = 0
                            LokAktie_Kurs.Waehrung = LokStr_Spalten(10)
                            LokAktie_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LokAktie_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Importtabelle)
                            LokAktie_Kurs.PROVIDER = "Deka"
                            Dim LokDou_Kurs_Close As Double
                            If Double.TryParse(PunktUmwandlung(LokStr_Spalten(4)), LokDou_Kurs_Close) Then
                                LokAktie_Kurs.KursClose = LokDou_Kurs_Close
                                Dim LokDat_Datum As Date
                                If Date.TryParse(LokStr_Spalten(2), LokDat_Datum) Then
                                    LokAktie_Kurs.KursDatum = LokDat_Datum
                                    LokAktie_Kurs.DATUM = LokDat_Datum.ToOADate
                                    LDat_letztes_ImportDatum = ImportDatum_checken(LokDat_Datum, LDat_letztes_ImportDatum)
                                    LokData_TabImport = LokAktie_Kurs.UebernahmeKurs(LokData_TabImport)
                                End If
                            End If
                        End If
                    Else
                        LokInt_FehlerSpalten += 1
                        ' Only the column count of the last wrong line is kept for the report.
                        LokInt_AnzahSpalten = LokStr_Spalten.Length
                    End If
                Loop
                Wait(1)
                Call Spaltenzahl_stimmt_nicht_mehr(LokInt_FehlerSpalten, 10, LokInt_AnzahSpalten, "Deka_CSV", LStr_File_Name, Protokoll)
                LokBoo_WennStart_OK = True
                LokInt_Anzahl_Protokoll = LokInt_Anzahl_Kurse
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim LokStr_SQL_Command As String = FIMANAktienKurs.SQLCommandISIN
                Call Import_KurseDataTable(LokStr_SQL_Command, LokBoo_WennStart_OK, LInt_ImportFenster, Protokoll, LokData_TabImport, LvGitter_ImportListe, LokInt_Anzahl_Protokoll, LStr_File_Name, LokStr_Kuerzel, LDat_letztes_ImportDatum, LSQLServer)
            Catch exc As Exception
                Fehler.Anzeige("ERROR", "Import_Deka_Einlesen", exc, exc.Message, True, True)
            Finally
                If Not objReader Is Nothing Then
                    objReader.Close()
                End If
            End Try
        Catch exc As Exception
            LokBoo_WennStart_OK = False
            Fehler.Anzeige("ERROR", "Import_Deka_Einlesen3", exc, exc.Message, True, True)
        End Try

    End Sub
    ''' <summary>
    ''' BITTE DIESE MODULE JETZT SO LASSEN
    ''' DIE EINZELNEN PROVIDER KÖNNEN ÜBERARBEITET WERDEN
    ''' ZUERST DEKA
    ''' </summary>
    ''' <param name="LStr_File_Name">FileName</param>
    ''' <param name="LDat_letztes_ImportDatum">Datum</param>
    ''' <param name="Protokoll">FIMANProtokoll</param>
    ''' <param name="LInt_ImportFenster">Import Fenster</param>
    ''' <param name="LBoo_Kurse_ueberschreiben">Kurse überschreiben</param>
    ''' <param name="LvGitter_ImportListe">Listview</param>
    ''' <param name="LBoo_UebernahmeInStammdaten">Übernahmen in Stammdaten</param>
    ''' <returns>Boolean</returns>
    ''' ----------------------------------------------------------------------------------------------------------
    ''' <created>2019-05-04</created>
    ''' <lastEdit>2019-05-04</lastEdit>
    ''' ----------------------------------------------------------------------------------------------------------
    Public Function Import_Invesco(ByVal LStr_File_Name As String,
                             ByVal LDat_letztes_ImportDatum As Date,
                            ByVal Protokoll As FIMANProtokoll,
                            ByVal LInt_ImportFenster As ImportFenster,
                            ByVal LBoo_Kurse_ueberschreiben As Boolean,
                            ByVal LvGitter_ImportListe As System.Windows.Forms.ListView,
                            ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LokBoo_ImportErfolgreich As Boolean = False
        Dim LokInt_Anzahl_Kurse As Integer
        Dim LokStr_Spalten_Trenner As String
        Dim LokStr_ISIN As String = ""

        HelperModul.GBoo_Berechnung_läuft = True
        If Protokoll.Protokoll_Art = Protokoll.Art.Eigen_Protokoll Then
            'Nur beim Normalen Import wird neu angelegt, bei Indexschein-Übernahmen nicht
            Aktien_Modul.GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            Aktien_Modul.GBoo_Import_NeuAnlage = False
        End If
        OKON()
        Const LokStr_Kuerzel As String = "Invesco"
        Dim LokInt_Anlage_mehrfach_Kurse As Integer = 0

        Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate

        LokStr_Spalten_Trenner = ";"

        LokInt_Anzahl_Kurse = 0
        Dim LokBoo_WennStart_OK As Boolean = False
        Dim LokInt_AnzahlProtokoll As Integer
        Dim LokInt_FehlerSpalten As Integer = 0
        Dim LokInt_AnzahSpalten As Integer = 0
        Try
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LokData_TabImport As DataTable = FIMANAktienKurs.CreateImportTable(LokStr_Kuerzel)
            Dim objReader As System.IO.StreamReader = Nothing
            Try
                'Datei Lesen
                objReader = New System.IO.StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim LokStr_Dummy_Text As String = String.Empty
                Do While objReader.EndOfStream = False
                    ' This is declared with an initializer inside the loop, so it is reset to True
                    ' on every line. Without "= True", a VB local in a loop keeps its value from
                    ' the previous pass, and one bad line would block every later row.
                    Dim LokBoo_Daten_Wandlung_OK As Boolean = True
                    LokStr_Dummy_Text = objReader.ReadLine.Replace(Chr(34), "")
                    LokStr_Dummy_Text = Help.HTML_Wandler(LokStr_Dummy_Text)
                    If LokStr_Dummy_Text.IndexOf(LokStr_Spalten_Trenner) >= 0 Then
                        Dim LokStr_Spalten As String() = LokStr_Dummy_Text.Split(Char.Parse(LokStr_Spalten_Trenner))
                        ' This is counted for every line holding a semicolon, including headers
                        ' and wrong layouts. NR and the protocol count therefore include lines
                        ' that never became prices.
                        LokInt_Anzahl_Kurse += 1

                        ' Invesco layout: name parts in 0 and 1, Info in 2, ISIN in 3, currency in
                        ' 4, close in 5, high in 9 and low in 10; open stays 0.
                        If LokStr_Spalten.Length = 12 Then
                            'Wenn im String ein "Spaltentrenner" ist (;) wird der Inhalt in die Tabelle Lesen
                            Dim LokAktie_Kurs As FIMANAktienKurs = New FIMANAktienKurs
                            LokAktie_Kurs.NR = LokInt_Anzahl_Kurse                 'Zählt Kurse zur Kontrolle
                            LokAktie_Kurs.ISIN = Help.LaengePruefung(LokStr_Spalten(3), 250)
                            ' VB passes a property to a ByRef parameter by copy-in/copy-out.
                            ' TryParse therefore writes the parsed number back into KursClose, and
                            ' on failure KursClose becomes 0; only the flag keeps such a row out
                            ' of the table.
                            If Double.TryParse(Aktien_Modul.PunktUmwandlung(LokStr_Spalten(5)), LokAktie_Kurs.KursClose) = False Then
                                LokBoo_Daten_Wandlung_OK = False
                            End If
                            ' The name is built as "Invesco <col 0> <col 1>", so columns "A" and
                            ' "B" give "Invesco A B". It then goes through LaengePruefung with 40.
                            LokAktie_Kurs.AKTIENFIRMA = String.Concat(LokStr_Kuerzel, " ", LokStr_Spalten(0), " ", LokStr_Spalten(1))
                            LokAktie_Kurs.AKTIENFIRMA = Help.LaengePruefung(LokAktie_Kurs.AKTIENFIRMA, 40)

                            LokAktie_Kurs.Waehrung = Help.LaengePruefung(LokStr_Spalten(4), 3)

                            LokAktie_Kurs.WKN = ""
                            ' Invesco rows carry no date column. Every row gets the date the
                            ' caller passed in, even an unset one. DatumsPruefung is applied to
                            ' that value only after the loop.
                            LokAktie_Kurs.KursDatum = LDat_letztes_ImportDatum
                            LokAktie_Kurs.KursOpen = 0
                            ' High and low use the same copy-back as the close. If any of the
                            ' three fails, the row is dropped.
                            If Double.TryParse(Aktien_Modul.PunktUmwandlung(LokStr_Spalten(9)), LokAktie_Kurs.KursHigh) = False Then LokBoo_Daten_Wandlung_OK = False
                            If Double.TryParse(Aktien_Modul.PunktUmwandlung(LokStr_Spalten(10)), LokAktie_Kurs.KursLow) = False Then LokBoo_Daten_Wandlung_OK = False


                            LokAktie_Kurs.Umsatz = 0 'ersetzt sonstinger (IntrinsicValue)
                            LokAktie_Kurs.Info = LokStr_Spalten(2) 'IntrinsicValue Ersateintrag 1
                            LokAktie_Kurs.Info = Help.LaengePruefung(LokAktie_Kurs.Info, 40)

                            LokAktie_Kurs.TICKER = "" 'Hier totally-return-indicative Ersateintrag 2
                            LokAktie_Kurs.ERSATZ1 = ""
                            LokAktie_Kurs.ERSATZ2 = ""

                            LokAktie_Kurs.SPLITTINGFAKTOR = 1 'Hier auch Buchungsart
                            LokAktie_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LokAktie_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Importtabelle)
                            LokAktie_Kurs.PROVIDER = LokStr_Kuerzel

                            If LokBoo_Daten_Wandlung_OK = True Then
                                LokAktie_Kurs.DATUM = LokAktie_Kurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(LokAktie_Kurs.KursDatum, LDat_letztes_ImportDatum)
                                LokData_TabImport = LokAktie_Kurs.UebernahmeKurs(LokData_TabImport)
                                LokBoo_ImportErfolgreich = True
                            End If
                        Else
                            LokInt_FehlerSpalten += 1
                            LokInt_AnzahSpalten = LokStr_Spalten.Length
                        End If
                    End If
                Loop
                ' The reader is closed before the database import starts. The Finally block calls
                ' Close again, which StreamReader allows.
                objReader.Close()
                Call Spaltenzahl_stimmt_nicht_mehr(LokInt_FehlerSpalten, 10, LokInt_AnzahSpalten, "Invesco", LStr_File_Name, Protokoll)
                LokBoo_WennStart_OK = True
                LokInt_AnzahlProtokoll = LokInt_Anzahl_Kurse
                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                Dim LokStr_SQL_Command As String = FIMANAktienKurs.SQLCommandISIN
                Call Import_KurseDataTable(LokStr_SQL_Command, LokBoo_WennStart_OK, LInt_ImportFenster, Protokoll, LokData_TabImport, LvGitter_ImportListe, LokInt_AnzahlProtokoll, LStr_File_Name, LokStr_Kuerzel, LDat_letztes_ImportDatum, LSQLServer)
            Catch exc As Exception
                Fehler.Anzeige("ERROR", "Import_Invesco_Einlesen", exc, exc.Message, True, True)
            Finally
                If Not objReader Is Nothing Then
                    objReader.Close()
                End If
            End Try
        Catch exc As Exception
            Fehler.Anzeige("ERROR", "Import_Invesco_Einlesen3", exc, exc.Message, True, True)
        End Try
        Return LokBoo_ImportErfolgreich
    End Function
    ''' <summary>
    ''' BITTE DIESE MODULE JETZT SO LASSEN
    ''' DIE EINZELNEN PROVIDER KÖNNEN ÜBERARBEITET WERDEN
    ''' ZUERST DEKA
    ''' </summary>
    ''' <param name="LStr_File_Name">FileName</param>
    ''' <param name="Protokoll">FIMANProtokoll</param>
    ''' <param name="LInt_ImportFenster">Import Fenster</param>
    ''' <param name="LBoo_Kurse_ueberschreiben">Kurse überschreiben</param>
    ''' <param name="LvGitter_ImportListe">Listview</param>
    ''' <param name="LBoo_UebernahmeInStammdaten">Übernahmen in Stammdaten</param>
    ''' <returns>Boolean</returns>
    ''' ----------------------------------------------------------------------------------------------------------
    ''' <created>2020-06-03</created>
    ''' <lastEdit>2020-06-03</lastEdit>
    ''' ----------------------------------------------------------------------------------------------------------
    Public Function Import_Lyxor(ByVal LStr_File_Name As String,
                             ByVal Protokoll As FIMANProtokoll,
                             ByVal LInt_ImportFenster As ImportFenster,
                             ByVal LBoo_Kurse_ueberschreiben As Boolean,
                             ByVal LvGitter_ImportListe As System.Windows.Forms.ListView,
                             ByVal LBoo_UebernahmeInStammdaten As Boolean,
                             ByVal LSQLServer As SQLDatenbank) As Integer

        ' Starts at -1 and rises by one for each price taken into the table. The function returns
        ' -1 when the file has at most four lines or no row parsed, and after three taken rows it
        ' holds 2.
        Dim LokInt_Anzahl_Kurse As Integer = -1
        Try
            Dim LokList_Content As List(Of String) = New List(Of String)
            LokList_Content = Help.Getfile(LStr_File_Name)
            If LokList_Content.Count > 4 Then
                ' Spaces and semicolons are removed so that only the date text reaches
                ' ConvertToDate.
                Dim LokStr_Datum_Text As String = LokList_Content(4).Replace(" ", "").Replace(";", "")
                Dim LDat_letztes_ImportDatum As Date = Helper.ConvertToDate(LokStr_Datum_Text)
                Dim LokStr_Standort As String = ""
                GBoo_Berechnung_läuft = True
                If Protokoll.Protokoll_Art = Protokoll.Art.Eigen_Protokoll Then
                    'Nur beim Normalen Import wird neu angelegt, bei Indexschein-Übernahmen nicht
                    GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
                Else
                    GBoo_Import_NeuAnlage = False    'immer False, sonst wird hier neu angelegt wenn Index-Schein nicht gefunden
                End If
                OKON()

                Const LokStr_Kuerzel As String = "Lyxor"
                Dim LokInt_Anlage_mehrfach_Kurse As Integer = 0

                ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
                MDou_Beginn_Zeit = Now.ToOADate

                Dim LokStr_Spalten_Trenner As String = ";"

                Dim LokInt_Anzahl_Zeilen As Integer = 0
                Dim LokBoo_WennStart_OK As Boolean = False
                Dim LokInt_AnzahlProtokoll As Integer
                Dim LokInt_FehlerSpalten As Integer = 0
                Dim LokInt_AnzahSpalten As Integer = 0
                Try
                    Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
                    Dim LokData_TabImport As DataTable = FIMANAktienKurs.CreateImportTable(LokStr_Kuerzel)
                    Try
                        'Datei Lesen
                        For Each LokStr_Dummy_Text As String In LokList_Content
                            Dim LokBoo_Daten_Wandlung_OK As Boolean = True
                            LokStr_Dummy_Text = LokStr_Dummy_Text.Replace(Chr(34), "")
                            LokStr_Dummy_Text = Help.HTML_Wandler(LokStr_Dummy_Text)
                            If LokStr_Dummy_Text.IndexOf(LokStr_Spalten_Trenner) >= 0 Then
                                Dim LokStr_Spalten As String() = LokStr_Dummy_Text.Split(Char.Parse(LokStr_Spalten_Trenner))
                                LokInt_Anzahl_Zeilen += 1
                                ' Both 15 and 16 columns are accepted. The positions used are name
                                ' 0, ISIN 1, WKN 2, currency 3, close 6 and Info 13, all within
                                ' the first 15.
                                If LokStr_Spalten.Length = 15 Or LokStr_Spalten.Length = 16 Then
                                    'Wenn im String ein "Spaltentrenner" ist (;) wird der Inhalt in die Tabelle Lesen
                                    Dim LokAktie_Kurs As FIMANAktienKurs = New FIMANAktienKurs
                                    LokAktie_Kurs.NR = LokInt_Anzahl_Zeilen                 'Zählt Kurse zur Kontrolle
                                    LokAktie_Kurs.ISIN = Help.LaengePruefung(LokStr_Spalten(1), 250)
                                    ' Dots are removed first, so column 6 may use dots only to
                                    ' group digits: "1.234,56EUR" becomes "1234,56" before
                                    ' PunktUmwandlung. Only the listed currency codes are
                                    ' stripped. Any other code left in the text makes TryParse
                                    ' fail and drops the row.
                                    Dim LokStr_Spalte_neu As String = LokStr_Spalten(6).Replace(".", "").Replace("EUR", "").Replace("CHF", "").Replace("USD", "").Replace("GBP", "").Replace("ILS", "").Replace("JPY", "").Replace("MXN", "").Replace("PLN", "").Replace("SEK", "")
                                    Dim LokStr_Spalten_Umwandlung As String = PunktUmwandlung(LokStr_Spalte_neu)
                                    If Double.TryParse(LokStr_Spalten_Umwandlung, LokAktie_Kurs.KursClose) = False Then
                                        LokBoo_Daten_Wandlung_OK = False
                                    End If
                                    LokAktie_Kurs.AKTIENFIRMA = LokStr_Spalten(0)
                                    LokAktie_Kurs.AKTIENFIRMA = Help.LaengePruefung(LokAktie_Kurs.AKTIENFIRMA, 40)

                                    LokAktie_Kurs.Waehrung = Help.LaengePruefung(LokStr_Spalten(3), 3)

                                    LokAktie_Kurs.WKN = Help.LaengePruefung(LokStr_Spalten(2), 250)
                                    LokAktie_Kurs.KursDatum = LDat_letztes_ImportDatum
                                    LokAktie_Kurs.KursOpen = 0
                                    LokAktie_Kurs.KursHigh = 0
                                    LokAktie_Kurs.KursLow = 0
                                    LokAktie_Kurs.Umsatz = 0   'ersetzt sonstinger (IntrinsicValue)
                                    LokAktie_Kurs.Info = LokStr_Spalten(13) 'IntrinsicValue Ersateintrag 1
                                    LokAktie_Kurs.Info = Help.LaengePruefung(LokAktie_Kurs.Info, 40)

                                    LokAktie_Kurs.TICKER = "" 'Hier totally-return-indicative Ersateintrag 2

                                    LokAktie_Kurs.ERSATZ1 = ""

                                    LokAktie_Kurs.ERSATZ2 = ""

                                    LokAktie_Kurs.SPLITTINGFAKTOR = 1 'Hier auch Buchungsart
                                    LokAktie_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LokAktie_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Importtabelle)
                                    LokAktie_Kurs.PROVIDER = LokStr_Kuerzel

                                    If LokBoo_Daten_Wandlung_OK = True Then
                                        LokAktie_Kurs.DATUM = LokAktie_Kurs.KursDatum.ToOADate
                                        LDat_letztes_ImportDatum = ImportDatum_checken(LokAktie_Kurs.KursDatum, LDat_letztes_ImportDatum)
                                        LokData_TabImport = LokAktie_Kurs.UebernahmeKurs(LokData_TabImport)
                                        LokInt_Anzahl_Kurse += 1
                                    End If
                                Else
                                    LokInt_FehlerSpalten += 1
                                    LokInt_AnzahSpalten = LokStr_Spalten.Length
                                End If
                            End If
                        Next
                        Call Spaltenzahl_stimmt_nicht_mehr(LokInt_FehlerSpalten, 10, LokInt_AnzahSpalten, "Lyxor", LStr_File_Name, Protokoll)
                        LokBoo_WennStart_OK = True
                        ' The protocol gets the count of all lines containing a separator, not the
                        ' number of prices taken over.
                        LokInt_AnzahlProtokoll = LokInt_Anzahl_Zeilen
                        Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                        ' This is met as soon as one row was taken over, because the counter
                        ' started at -1. The Else branch runs only when no row reached the table;
                        ' it then ends the import through ImportEnde with a price of 0.
                        If LokInt_Anzahl_Kurse >= 0 Then
                            Dim LokStr_SQL_Command As String = FIMANAktienKurs.SQLCommandISIN
                            Import_KurseDataTable(LokStr_SQL_Command, LokBoo_WennStart_OK, LInt_ImportFenster, Protokoll, LokData_TabImport, LvGitter_ImportListe, LokInt_AnzahlProtokoll, LStr_File_Name, LokStr_Kuerzel, LDat_letztes_ImportDatum, LSQLServer)
                        Else     'Wenn keine Kurse vorhanden sind, aber Beendeteinstellung angegeben sind
                            Dim LokDou_kurs As Double = 0

                            ' The fallback date comes from the file name. The last twelve
                            ' characters are taken, and their first eight are read as year (4),
                            ' month (2) and day (2). They are then reordered to day.month.year for
                            ' ImportDatum_checken.
                            Dim LokStr_Datum As String = Helper.RightS(LStr_File_Name, 12)
                            LokStr_Datum = LeftS(LokStr_Datum, 8)
                            LokStr_Datum = Helper.RightS(LokStr_Datum, 2) & "." & LokStr_Datum.Substring(4, 2) & "." & LeftS(LokStr_Datum, 4)
                            LDat_letztes_ImportDatum = ImportDatum_checken(LokStr_Datum, LDat_letztes_ImportDatum)
                            ImportEnde(LokStr_Kuerzel, LokBoo_WennStart_OK, Protokoll, LInt_ImportFenster, LDat_letztes_ImportDatum, LvGitter_ImportListe, LokInt_AnzahlProtokoll, LokDou_kurs, LSQLServer)
                        End If

                    Catch exc As Exception
                        Fehler.Anzeige("ERROR", "Import_Lyxor_Einlesen", exc, exc.Message, True, True)
                    End Try
                Catch exc As Exception
                    Fehler.Anzeige("ERROR", "Import_Lyxor_Einlesen3", exc, exc.Message, True, True)
                End Try
            Else

            End If
        Catch exc As Exception
            Fehler.Anzeige("ERROR", "Import_Lyxor_Einlesen4", exc, exc.Message, True, True)
        End Try
        Return LokInt_Anzahl_Kurse
    End Function
    ''' <summary>
    ''' BITTE DIESE MODULE JETZT SO LASSEN
    ''' DIE EINZELNEN PROVIDER KÖNNEN ÜBERARBEITET WERDEN
    ''' ZUERST DEKA
    ''' </summary>
    ''' <param name="LStr_File_Name">FileName</param>
    ''' <param name="Protokoll">FIMANProtokoll</param>
    ''' <param name="LInt_ImportFenster">Import Fenster</param>
    ''' <param name="LBoo_Kurse_ueberschreiben">Kurse überschreiben</param>
    ''' <param name="LvGitter_ImportListe">Listview</param>
    ''' <param name="LBoo_UebernahmeInStammdaten">Übernahmen in Stammdaten</param>
    ''' <returns>Boolean</returns>
    ''' ----------------------------------------------------------------------------------------------------------
    ''' <created>2020-06-03</created>
    ''' <lastEdit>2020-06-03</lastEdit>
    ''' ----------------------------------------------------------------------------------------------------------
    Public Function Import_Wisdomtree(ByVal LStr_File_Name As String,
                             ByVal Protokoll As FIMANProtokoll,
                             ByVal LInt_ImportFenster As ImportFenster,
                             ByVal LBoo_Kurse_ueberschreiben As Boolean,
                             ByVal LvGitter_ImportListe As System.Windows.Forms.ListView,
                             ByVal LBoo_UebernahmeInStammdaten As Boolean,
                             ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LokBoo_ImportErfolgreich As Boolean = False
        Dim LokInt_FehlerSpalten As Integer = 0
        Dim LokInt_AnzahSpalten As Integer = 0
        Try
            Dim LokList_Content As List(Of String) = New List(Of String)
            LokList_Content = Help.Getfile(LStr_File_Name)
            If LokList_Content.Count > 1 Then

                Dim LokStr_Überschrift As String = LokList_Content(0).Replace(";", "")
                If LokStr_Überschrift = "WisdomTree" Then
                    Dim LokStr_Datum_Text As String = LokList_Content(1).Replace("Stand", "").Replace(" ", "").Replace(";", "")
                    LokStr_Datum_Text = LokStr_Datum_Text.Substring(8, 2) & "." & LokStr_Datum_Text.Substring(5, 2) & "." & LokStr_Datum_Text.Substring(0, 4)
                    Dim LDat_letztes_ImportDatum As Date = Helper.ConvertToDate(LokStr_Datum_Text)
                    Dim LokStr_Standort As String = ""
                    GBoo_Berechnung_läuft = True
                    If Protokoll.Protokoll_Art = Protokoll.Art.Eigen_Protokoll Then
                        'Nur beim Normalen Import wird neu angelegt, bei Indexschein-Übernahmen nicht
                        GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
                    Else
                        GBoo_Import_NeuAnlage = False    'immer False, sonst wird hier neu angelegt wenn Index-Schein nicht gefunden
                    End If
                    OKON()

                    Const LokStr_Kuerzel As String = "Wisdomtree"
                    Dim LokInt_Anlage_mehrfach_Kurse As Integer = 0

                    ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
                    MDou_Beginn_Zeit = Now.ToOADate

                    Dim LokStr_Spalten_Trenner As String = ";"
                    Dim LokInt_Anzahl_Kurse As Integer = 0
                    Dim LokBoo_WennStart_OK As Boolean = False
                    Dim LokInt_AnzahlProtokoll As Integer
                    Try
                        Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
                        Dim LokData_TabImport As DataTable = FIMANAktienKurs.CreateImportTable(LokStr_Kuerzel)
                        Try
                            'Datei Lesen
                            For Each LokStr_Dummy_Text As String In LokList_Content
                                Dim LokBoo_Daten_Wandlung_OK As Boolean = True
                                LokStr_Dummy_Text = LokStr_Dummy_Text.Replace(Chr(34), "")
                                LokStr_Dummy_Text = Help.HTML_Wandler(LokStr_Dummy_Text)
                                If LokStr_Dummy_Text.IndexOf(LokStr_Spalten_Trenner) >= 0 Then
                                    Dim LokStr_Spalten As String() = LokStr_Dummy_Text.Split(Char.Parse(LokStr_Spalten_Trenner))
                                    ' This rises for every line with a semicolon, header lines
                                    ' included, so NR counts file lines rather than prices.
                                    LokInt_Anzahl_Kurse += 1
                                    ' 10 or 11 columns: name in 0, ticker in 1, currency in 5,
                                    ' close in 7.
                                    If LokStr_Spalten.Length = 10 Or LokStr_Spalten.Length = 11 Then
                                        'Wenn im String ein "Spaltentrenner" ist (;) wird der Inhalt in die Tabelle Lesen
                                        Dim LokAktie_Kurs As FIMANAktienKurs = New FIMANAktienKurs
                                        LokAktie_Kurs.NR = LokInt_Anzahl_Kurse                 'Zählt Kurse zur Kontrolle

                                        LokAktie_Kurs.ISIN = ""
                                        Dim LokStr_Spalte_57 As String = LokStr_Spalten(7)
                                        Dim LokStr_Spalten_Umwandlung As String = PunktUmwandlung(LokStr_Spalte_57)
                                        If Double.TryParse(LokStr_Spalten_Umwandlung, LokAktie_Kurs.KursClose) = False Then
                                            LokBoo_Daten_Wandlung_OK = False
                                        End If
                                        LokAktie_Kurs.AKTIENFIRMA = LokStr_Spalten(0)
                                        LokAktie_Kurs.AKTIENFIRMA = Help.LaengePruefung(LokAktie_Kurs.AKTIENFIRMA, 40)

                                        LokAktie_Kurs.Waehrung = LokStr_Spalten(5)

                                        LokAktie_Kurs.WKN = ""
                                        LokAktie_Kurs.KursDatum = LDat_letztes_ImportDatum
                                        LokAktie_Kurs.KursOpen = 0
                                        LokAktie_Kurs.KursHigh = 0
                                        LokAktie_Kurs.KursLow = 0
                                        LokAktie_Kurs.Umsatz = 0   'ersetzt sonstinger (IntrinsicValue)
                                        LokAktie_Kurs.Info = ""

                                        LokAktie_Kurs.TICKER = Help.LaengePruefung(LokStr_Spalten(1), 250) 'Hier totally-return-indicative Ersateintrag 2

                                        LokAktie_Kurs.ERSATZ1 = ""

                                        LokAktie_Kurs.ERSATZ2 = ""

                                        LokAktie_Kurs.SPLITTINGFAKTOR = 1 'Hier auch Buchungsart
                                        LokAktie_Kurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LokAktie_Kurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Importtabelle)
                                        LokAktie_Kurs.PROVIDER = LokStr_Kuerzel

                                        If LokBoo_Daten_Wandlung_OK = True Then
                                            LokAktie_Kurs.DATUM = LokAktie_Kurs.KursDatum.ToOADate
                                            LokData_TabImport = LokAktie_Kurs.UebernahmeKurs(LokData_TabImport)
                                            LokBoo_ImportErfolgreich = True
                                        End If
                                    Else
                                        LokInt_FehlerSpalten += 1
                                        LokInt_AnzahSpalten = LokStr_Spalten.Length
                                    End If
                                End If
                            Next
                            Call Spaltenzahl_stimmt_nicht_mehr(LokInt_FehlerSpalten, 10, LokInt_AnzahSpalten, "Wisdomtree", LStr_File_Name, Protokoll)
                            LokBoo_WennStart_OK = True
                            LokInt_AnzahlProtokoll = LokInt_Anzahl_Kurse
                            Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                            ' This import leaves ISIN empty and fills TICKER from column 1. It is
                            ' the only one here that uses SQLCommandKUERZEL instead of
                            ' SQLCommandISIN, so change the two together.
                            Dim LokStr_SQL_Command As String = FIMANAktienKurs.SQLCommandKUERZEL
                            Import_KurseDataTable(LokStr_SQL_Command, LokBoo_WennStart_OK, LInt_ImportFenster, Protokoll, LokData_TabImport, LvGitter_ImportListe, LokInt_AnzahlProtokoll, LStr_File_Name, LokStr_Kuerzel, LDat_letztes_ImportDatum, LSQLServer)
                        Catch exc As Exception
                            Fehler.Anzeige("ERROR", "Import_Wisdomtree_Einlesen", exc, exc.Message, True, True)
                        End Try
                    Catch exc As Exception
                        Fehler.Anzeige("ERROR", "Import_Wisdomtree_Einlesen3", exc, exc.Message, True, True)
                    End Try
                Else
                    Call Hauptprotokoll_anzeigen("Erkennung:WisdomTree", Protokoll, "WisdomTree wurde nicht erkannt: " & LStr_File_Name, AgentenSpeakIcons.Info)
                End If
            Else

            End If
        Catch exc As Exception
            Fehler.Anzeige("ERROR", "Import_Wisdomtree_Einlesen4", exc, exc.Message, True, True)
        End Try
        Return LokBoo_ImportErfolgreich
    End Function
End Module
