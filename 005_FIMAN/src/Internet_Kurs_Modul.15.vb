Imports System.IO
Imports System.Text
Imports CalendarLibrary
Imports FIMAN_PrintListViewVB
Imports FIMANAct
Imports FIMANFassade
Imports FIMANHelper
Imports FIMANHost
Imports FIMANKonstante

Imports HBCINet.zkTypes
Imports HBCINet.Download
Imports HBCINet.Net2003

Partial Module Internet_Kurs_Modul
#Region "Variablen"
#End Region
#Region "Import Schnittstellen"

    ''' <summary>
    ''' Importieren der Kurse der Consorts im CSV Format
    ''' Eingangsdatei - Standartformat von Boerse Frankfurt
    ''' Start der Zeile als 1. Spalte zählen (laut Microsoft)
    ''' Spalten:  1= WKN
    '''           2= Bezeichnung
    '''           3= Kurs
    '''           5= Eröffnung, 6= Hoch, 7= Tief, 8= Umsatz
    '''           9= Währung, 10= Zeit, 11= Datum
    ''' </summary>
    ''' <param name="LStr_File_Name">CSV-Datei-Eingabedatei</param>
    ''' <param name="LDat_letztes_ImportDatum">letztes Importdatum aus Protokoll_letzter_Import</param>
    ''' <returns>Importliste</returns>
    Public Function Import_CortalConsorsDe_Liste(ByVal LStr_File_Name As String, ByVal LStr_Anbieter As String,
                                           ByVal LDat_letztes_ImportDatum As Date,
                                           ByVal LBoo_EOD As Boolean, ByVal Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)
        ' Counts every row with the right field count, including rows later rejected for a bad
        ' price or date. NR values in the returned list can therefore have gaps.
        Dim Counternummer As Integer
        Dim Mitarb_Waehrung As String = ""

        Dim LList_Import As New List(Of FIMANAktienKurs)

        Dim FehlerZaehler As Integer = 0
        Dim FehlerSpaltenzahl As Integer = 0
        Dim FehlerSpaltenzahlIST As Integer = 0

        If IO.File.Exists(LStr_File_Name) Then
            Dim Stream_Reader As StreamReader = Nothing
            Try
                ' Encoding.Default is the system ANSI code page on .NET Framework. A byte order
                ' mark in the file still takes precedence.
                Stream_Reader = New StreamReader(LStr_File_Name, System.Text.Encoding.Default)
                Dim ZeilenInhalt As String = String.Empty

                While Stream_Reader.EndOfStream = False
                    Dim BoolKorrekt = True

                    ' Quotes are stripped before splitting, so a quoted value containing a
                    ' semicolon yields extra fields and fails the field count check.
                    ZeilenInhalt = Stream_Reader.ReadLine.Replace(Chr(34), "")

                    If ZeilenInhalt.IndexOf(";") >= 0 Then
                        Dim strArray() As String = ZeilenInhalt.Split(Chr(59))
                        ' Exactly 12 fields are needed. Index 3 is not read.
                        If strArray.Length = 12 Then
                            Counternummer += 1
                            Dim LFIMANAktienKurs As New FIMANAktienKurs

                            LFIMANAktienKurs.NR = Counternummer
                            LFIMANAktienKurs.WKN = strArray(0)
                            LFIMANAktienKurs.AKTIENFIRMA = strArray(1)

                            ' Close price and date are mandatory for a row. Open, high, low and
                            ' volume fall back to 0.0 when they do not parse.
                            Dim Booleschester_Wert As Boolean = Double.TryParse(PunktUmwandlung(strArray(2)), LFIMANAktienKurs.KursClose)
                            If Booleschester_Wert = False Then BoolKorrekt = False

                            Booleschester_Wert = Double.TryParse(PunktUmwandlung(strArray(4)), LFIMANAktienKurs.KursOpen)
                            If Booleschester_Wert = False Then LFIMANAktienKurs.KursOpen = 0.0

                            Booleschester_Wert = Double.TryParse(PunktUmwandlung(strArray(5)), LFIMANAktienKurs.KursHigh)
                            If Booleschester_Wert = False Then LFIMANAktienKurs.KursHigh = 0.0

                            Booleschester_Wert = Double.TryParse(PunktUmwandlung(strArray(6)), LFIMANAktienKurs.KursLow)
                            If Booleschester_Wert = False Then LFIMANAktienKurs.KursLow = 0.0

                            Booleschester_Wert = Double.TryParse(PunktUmwandlung(strArray(7)), LFIMANAktienKurs.Umsatz)
                            If Booleschester_Wert = False Then LFIMANAktienKurs.Umsatz = 0.0

                            LFIMANAktienKurs.Waehrung = strArray(8)

                            Dim KurszeitPart1 As String = strArray(9)
                            Dim KurszeitPart2 As String = strArray(10)

                            ' The date column is always required. For end-of-day data the time
                            ' stays at midnight.
                            Booleschester_Wert = DateTime.TryParse(KurszeitPart2, LFIMANAktienKurs.KursDatum)
                            If Booleschester_Wert = False Then BoolKorrekt = False

                            If LBoo_EOD = False Then
                                ' Intraday rows are parsed again from date plus time, e.g. the
                                ' date field, a space, then the time field. If the time does not
                                ' parse, the whole row is rejected.
                                Booleschester_Wert = DateTime.TryParse(KurszeitPart2 & " " & KurszeitPart1, LFIMANAktienKurs.KursDatum)
                                If Booleschester_Wert = False Then BoolKorrekt = False
                            End If

                            LFIMANAktienKurs.ISIN = ""
                            LFIMANAktienKurs.Info = ""
                            LFIMANAktienKurs.TICKER = ""
                            LFIMANAktienKurs.ERSATZ1 = ""
                            LFIMANAktienKurs.ERSATZ2 = ""

                            LFIMANAktienKurs.SPLITTINGFAKTOR = 1.0

                            LFIMANAktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIMANAktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Frankfurt)

                            LFIMANAktienKurs.PROVIDER = "CortalConsors"

                            If BoolKorrekt = True Then
                                ' DATUM holds the same moment as an OLE Automation date: whole
                                ' days in the integer part, time of day in the fraction.
                                LFIMANAktienKurs.DATUM = LFIMANAktienKurs.KursDatum.ToOADate
                                ' Each accepted row's date is passed through ImportDatum_checken,
                                ' and the result is carried on to the next row.
                                LDat_letztes_ImportDatum = ImportDatum_checken(LFIMANAktienKurs.KursDatum, LDat_letztes_ImportDatum)

                                LList_Import.Add(LFIMANAktienKurs)
                            End If
                        Else
                            ' Only the field count of the last faulty row is kept for the report.
                            FehlerZaehler += 1
                            FehlerSpaltenzahlIST = strArray.Length
                            Continue While
                        End If
                    End If
                End While
                Spaltenzahl_stimmt_nicht_mehr(FehlerZaehler, 10, FehlerSpaltenzahlIST, "CortalConsorsDe_Liste", LStr_File_Name, Protokoll)

            Catch ex As Exception
                ' On an exception the rows collected up to that point are still returned.
                Fehler.Anzeige("ERROR", "Import_BoerseFrankfurtDE_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If Stream_Reader IsNot Nothing Then Stream_Reader.Close()
            End Try
        End If

        ' A missing file gives an empty list, with no message.
        Return LList_Import
    End Function

    Public Function Import_DWS_CSV(ByVal LStr_File_Name As String,
                               ByVal LDat_letztes_ImportDatum As Date, ByVal Protokoll As FIMANProtokoll,
                               ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean,
                               ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank) As Boolean

        Dim LBoo_Einlesen_Korrekt As Boolean = False

        Dim FehlerZaehler As Integer = 0
        Dim FehlerSpaltenzahl As Integer = 0
        Dim FehlerSpaltenzahlIST As Integer = 0

        Dim LInt_Anzahl_Import_Erkannt As Integer

        ' Marks an import as running. ImportEnde and ImportEnde_anzeigen set it back to False.
        GBoo_Berechnung_läuft = True

        ' New master data may only be created when the protocol kind is _01_Anwendung. Every other
        ' kind forces it off regardless of the caller's choice.
        If Protokoll.Protokoll_Art = FIMANProtokoll.Art._01_Anwendung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            'Prüfen ob Emittenten und Co hinzugefügt werden können ...
            GBoo_Import_NeuAnlage = False
        End If
        Try
            ' A Date compared with Nothing tests for its default value, meaning no previous import
            ' date was supplied.
            If LDat_letztes_ImportDatum = Nothing Then
                Dim FI As New FileInfo(LStr_File_Name)
                ' The date is cut from fixed positions of the file name. Zero-based characters 3
                ' to 6 are the year, 7 and 8 the month, 9 and 10 the day, joined as DD.MM.YYYY. A
                ' name shorter than 11 characters makes Substring throw. The Catch below reports
                ' it and the date stays unset.
                Dim LStr_Datum As String = FI.Name.Substring(9, 2) & "." & FI.Name.Substring(7, 2) & "." & FI.Name.Substring(3, 4)
                LDat_letztes_ImportDatum = Convert.ToDateTime(LStr_Datum)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_DWS_CSV", ex, ex.Message, True, True, False)
        End Try
#Region "Datenverarbeitung"
        Dim LStr_Anbieter As String = "DWS"

        OKON()
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate

        Dim LStr_Trennzeichen As String = ";"
        LInt_Anzahl_Import_Erkannt = 0

        Dim LBoo_EinlesenKorrekt As Boolean = False
        Try
            'Speicher vorbereiten
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDat_Import As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Anbieter)

            Dim Stream_Reader As StreamReader = Nothing
            Try
                Stream_Reader = New StreamReader(LStr_File_Name, Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                While Stream_Reader.EndOfStream = False
                    LStr_Zeile = Stream_Reader.ReadLine.Replace("""", "")

                    Dim strArray() As String = LStr_Zeile.Split(Chr(59))
                    ' In the 16-field layout the price is at index 8 and the currency at index 5.
                    ' There is no date column, so every row gets the same date, taken from the
                    ' caller or the file name.
                    If strArray.Length = 16 Then
                        If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then
                            ' Incremented before any parsing, so the "recognised" count handed on
                            ' includes rows whose price or date then failed.
                            LInt_Anzahl_Import_Erkannt += 1

                            Dim LFIMANAktienKurs As New FIMANAktienKurs

                            LFIMANAktienKurs.NR = LInt_Anzahl_Import_Erkannt

                            LFIMANAktienKurs.AKTIENFIRMA = strArray(0)
                            LFIMANAktienKurs.ISIN = strArray(1)
                            LFIMANAktienKurs.WKN = strArray(2)
                            LFIMANAktienKurs.Waehrung = strArray(5)
                            LFIMANAktienKurs.Info = ""
                            LFIMANAktienKurs.TICKER = ""
                            LFIMANAktienKurs.ERSATZ1 = ""
                            LFIMANAktienKurs.ERSATZ2 = ""
                            LFIMANAktienKurs.Umsatz = 0.0
                            LFIMANAktienKurs.SPLITTINGFAKTOR = 1.0
                            LFIMANAktienKurs.KursOpen = 0.0
                            LFIMANAktienKurs.KursHigh = 0.0
                            LFIMANAktienKurs.KursLow = 0.0
                            LFIMANAktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIMANAktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Frankfurt)
                            LFIMANAktienKurs.PROVIDER = "DWS"

                            Dim LBoo_Erstes_Eintragen_OK As Boolean
                            LBoo_Erstes_Eintragen_OK = Double.TryParse(PunktUmwandlung(strArray(8)), LFIMANAktienKurs.KursClose)

                            If LBoo_Erstes_Eintragen_OK = True Then

                                LFIMANAktienKurs.KursDatum = LDat_letztes_ImportDatum
                                LFIMANAktienKurs.DATUM = LDat_letztes_ImportDatum.ToOADate

                                LDat_letztes_ImportDatum = ImportDatum_checken(LDat_letztes_ImportDatum, LDat_letztes_ImportDatum)
                                'Computerdaten für diesen Chartwert in der Datenbank übernehmen.
                                LDat_Import = LFIMANAktienKurs.UebernahmeKurs(LDat_Import)
                                LBoo_Einlesen_Korrekt = True
                            End If
                        End If
                    ElseIf strArray.Length = 143 Then
                        If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then
                            LInt_Anzahl_Import_Erkannt += 1

                            Dim LFIMANAktienKurs As New FIMANAktienKurs

                            LFIMANAktienKurs.NR = LInt_Anzahl_Import_Erkannt

                            LFIMANAktienKurs.AKTIENFIRMA = strArray(0)
                            LFIMANAktienKurs.ISIN = strArray(1)
                            LFIMANAktienKurs.WKN = strArray(2)
                            LFIMANAktienKurs.Waehrung = strArray(3)
                            LFIMANAktienKurs.Info = ""
                            LFIMANAktienKurs.TICKER = ""
                            LFIMANAktienKurs.ERSATZ1 = ""
                            LFIMANAktienKurs.ERSATZ2 = ""
                            LFIMANAktienKurs.Umsatz = 0.0
                            LFIMANAktienKurs.SPLITTINGFAKTOR = 1.0
                            LFIMANAktienKurs.KursOpen = 0.0
                            LFIMANAktienKurs.KursHigh = 0.0
                            LFIMANAktienKurs.KursLow = 0.0
                            LFIMANAktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIMANAktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Frankfurt)
                            LFIMANAktienKurs.PROVIDER = "DWS"

                            Dim LBoo_Erstes_Eintragen_OK As Boolean
                            LBoo_Erstes_Eintragen_OK = Double.TryParse(PunktUmwandlung(strArray(8)), LFIMANAktienKurs.KursClose)

                            If LBoo_Erstes_Eintragen_OK = True Then
                                LBoo_Erstes_Eintragen_OK = Date.TryParse(strArray(5), LFIMANAktienKurs.KursDatum)

                                If LBoo_Erstes_Eintragen_OK = True Then
                                    LFIMANAktienKurs.DATUM = LFIMANAktienKurs.KursDatum.ToOADate

                                    LDat_letztes_ImportDatum = ImportDatum_checken(LFIMANAktienKurs.KursDatum, LDat_letztes_ImportDatum)
                                    'Computerdaten für diesen Chartwert in der Datenbank übernehmen.
                                    LDat_Import = LFIMANAktienKurs.UebernahmeKurs(LDat_Import)
                                    LBoo_Einlesen_Korrekt = True
                                End If
                            End If
                        End If
                    ElseIf strArray.Length = 1 Then
                        Continue While
                    Else
                        FehlerZaehler += 1
                        FehlerSpaltenzahlIST = strArray.Length
                        Continue While
                    End If
                End While
                Wait(1)
                Spaltenzahl_stimmt_nicht_mehr(FehlerZaehler, 10, FehlerSpaltenzahlIST, "DWS_CSV", LStr_File_Name, Protokoll)
                ' This flag is set once the loop finishes, even if every row was rejected, and it
                ' is what Import_KurseDataTable receives. The returned result is the separate
                ' LBoo_Einlesen_Korrekt, which only an accepted row sets.
                LBoo_EinlesenKorrekt = True

                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim LStr_SQL As String = FIMANAktienKurs.SQLCommandISIN
                Import_KurseDataTable(LStr_SQL, LBoo_EinlesenKorrekt, LInt_ImportFenster, Protokoll, LDat_Import, LvGitter_ImportListe, LInt_Anzahl_Import_Erkannt, LStr_File_Name, LStr_Anbieter, LDat_letztes_ImportDatum, LSQLServer)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_DWS_Einlesen", ex, ex.Message, True, True, False)
            Finally
                Stream_Reader.Close()

            End Try
#End Region
        Catch ex As Exception
            LBoo_EinlesenKorrekt = False
            Fehler.Anzeige("ERROR", "Import_DWS_Einlesen3", ex, ex.Message, True, True, False)
        End Try
        ' True only if at least one row passed both the field count and the price/date parsing. An
        ' empty file, or one where every row fails, returns False even though
        ' Import_KurseDataTable was still called.
        Return LBoo_Einlesen_Korrekt
    End Function

    Public Sub Import_DWS(ByVal LStr_File_Name As String,
                               ByVal LDat_letztes_ImportDatum As Date, ByVal Protokoll As FIMANProtokoll,
                               ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean,
                               ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)

        Dim FehlerZaehler As Integer = 0
        Dim FehlerSpaltenzahl As Integer = 0
        Dim FehlerSpaltenzahlIST As Integer = 0

        Dim LInt_Anzahl_Import_Erkannt As Integer

        GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art._01_Anwendung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            'Prüfen ob Emittenten und Co hinzugefügt werden können ...
            GBoo_Import_NeuAnlage = False
        End If
#Region "Datenverarbeitung"

        Dim LStr_Anbieter As String = "DWS"

        OKON()
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate

        Dim LStr_Trennzeichen As String = ";"
        LInt_Anzahl_Import_Erkannt = 0

        Dim LBoo_EinlesenKorrekt As Boolean = False
        Try
            'Speicher vorbereiten
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDat_Import As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Anbieter)

            Dim Stream_Reader As StreamReader = Nothing
            Try
                Stream_Reader = New StreamReader(LStr_File_Name, Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                While Stream_Reader.EndOfStream = False
                    LStr_Zeile = Stream_Reader.ReadLine.Replace("""", "")

                    Dim strArray() As String = LStr_Zeile.Split(Chr(59))
                    ' Only rows with the header's 5 fields are read: name, ISIN, WKN, price date and
                    ' redemption price in euro. The header itself is dropped at its price, which is no
                    ' number. Every other line, including a blank line, is counted as a column error.
                    If strArray.Length = 5 Then
                        If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then
                            LInt_Anzahl_Import_Erkannt += 1

                            Dim LFIMANAktienKurs As New FIMANAktienKurs

                            LFIMANAktienKurs.NR = LInt_Anzahl_Import_Erkannt

                            LFIMANAktienKurs.AKTIENFIRMA = strArray(0)
                            LFIMANAktienKurs.ISIN = strArray(1)
                            LFIMANAktienKurs.WKN = strArray(2)
                            LFIMANAktienKurs.Waehrung = "EUR"
                            LFIMANAktienKurs.Info = ""
                            LFIMANAktienKurs.TICKER = ""
                            LFIMANAktienKurs.ERSATZ1 = ""
                            LFIMANAktienKurs.ERSATZ2 = ""
                            LFIMANAktienKurs.Umsatz = 0.0
                            LFIMANAktienKurs.SPLITTINGFAKTOR = 1.0
                            LFIMANAktienKurs.KursOpen = 0.0
                            LFIMANAktienKurs.KursHigh = 0.0
                            LFIMANAktienKurs.KursLow = 0.0
                            LFIMANAktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIMANAktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Frankfurt)
                            LFIMANAktienKurs.PROVIDER = "DWS"

                            Dim LBoo_Erstes_Eintragen_OK As Boolean
                            LBoo_Erstes_Eintragen_OK = Double.TryParse(PunktUmwandlung(strArray(4)), LFIMANAktienKurs.KursClose)

                            If LBoo_Erstes_Eintragen_OK = True Then
                                LBoo_Erstes_Eintragen_OK = Date.TryParse(strArray(3), LFIMANAktienKurs.KursDatum)

                                If LBoo_Erstes_Eintragen_OK = True Then
                                    LFIMANAktienKurs.DATUM = LFIMANAktienKurs.KursDatum.ToOADate

                                    LDat_letztes_ImportDatum = ImportDatum_checken(LFIMANAktienKurs.KursDatum, LDat_letztes_ImportDatum)
                                    'Computerdaten für diesen Chartwert in der Datenbank übernehmen.
                                    LDat_Import = LFIMANAktienKurs.UebernahmeKurs(LDat_Import)
                                End If
                            End If
                        End If
                    Else
                        FehlerZaehler += 1
                        FehlerSpaltenzahlIST = strArray.Length
                    End If
                End While
                Wait(1)
                Spaltenzahl_stimmt_nicht_mehr(FehlerZaehler, 10, FehlerSpaltenzahlIST, "DWS", LStr_File_Name, Protokoll)
                LBoo_EinlesenKorrekt = True

                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)

                Dim LStr_SQL As String = FIMANAktienKurs.SQLCommandISIN
                Import_KurseDataTable(LStr_SQL, LBoo_EinlesenKorrekt, LInt_ImportFenster, Protokoll, LDat_Import, LvGitter_ImportListe, LInt_Anzahl_Import_Erkannt, LStr_File_Name, LStr_Anbieter, LDat_letztes_ImportDatum, LSQLServer)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_DWS_Einlesen", ex, ex.Message, True, True, False)
            Finally
                Stream_Reader.Close()
            End Try
#End Region
        Catch ex As Exception
            LBoo_EinlesenKorrekt = False
            Fehler.Anzeige("ERROR", "Import_DWS_Einlesen3", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub ImportEnde_anzeigen(ByVal LStr_Anbieter As String, ByVal LBoo_EinlesenKorrekt As Boolean, ByVal Protokoll As FIMANProtokoll,
                                          ByVal LInt_ImportFenster As ImportFenster, ByVal LDou_Anzahl_Import_Gesamt As Double,
                                          ByVal LDou_Anzahl_Import_erkannt As Double, ByVal LSQLServer As SQLDatenbank)
        Try
#Region "Datenupdate"
            If LBoo_EinlesenKorrekt = True Then
                Wait(1)
                Hauptprotokoll_anzeigen("ImportEnde", Protokoll, "Von " & LDou_Anzahl_Import_Gesamt.ToString & " Datensätzen, wurden " & LDou_Anzahl_Import_erkannt.ToString & " eingelesen", AgentenSpeakIcons.ERFOLGREICH)

                Dim LDou_Ende_Zeit As Double = Now.ToOADate
                ' Both times are OLE Automation dates in days, so the difference is a fraction of
                ' a day. For example, 0.0125 days formats as 0:18:00. Only H:mm:ss is shown, so a
                ' run of 24 hours or more wraps around.
                Dim LDou_Dauer_Zeit As Double = LDou_Ende_Zeit - MDou_Beginn_Zeit
                Hauptprotokoll_anzeigen("ImportEnde", Protokoll, "Importdauer: " & Format(Date.FromOADate(LDou_Dauer_Zeit), "H:mm:ss"), AgentenSpeakIcons.ERFOLGREICH)
                Hauptprotokoll_anzeigen("ImportEnde", Protokoll, "Datenimport " & LStr_Anbieter & " ist beendet ...", AgentenSpeakIcons.ERFOLGREICH)

            End If
            ' The running flag and the progress bar are reset whether or not reading succeeded.
            GBoo_Berechnung_läuft = False
            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
#End Region
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ImportEnde", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub ImportEnde(ByVal LStr_Anbieter As String, ByVal LBoo_EinlesenKorrekt As Boolean, ByVal Protokoll As FIMANProtokoll,
                                          ByVal LInt_ImportFenster As ImportFenster, ByVal LDat_letztes_ImportDatum As Date,
                                          ByVal LvGitter_ImportListe As ListView, ByVal LDou_Anzahl_Import_Gesamt As Double, ByVal LDou_Anzahl_Import_erkannt As Double, ByVal LSQLServer As SQLDatenbank)
        Try
            ImportEnde_anzeigen(LStr_Anbieter, LBoo_EinlesenKorrekt, Protokoll, LInt_ImportFenster, LDou_Anzahl_Import_Gesamt,
                                LDou_Anzahl_Import_erkannt, LSQLServer)

            If LBoo_EinlesenKorrekt = True Then 'Nur bei richtigem Einlesen, letztes Importdatum speichern ...
                If LDat_letztes_ImportDatum.ToShortDateString.Trim <> "" Then
                    Protokoll_sichern_letzter_Import(LvGitter_ImportListe, LStr_Anbieter, LDat_letztes_ImportDatum.ToShortDateString, True, LSQLServer, 1)
                Else
                    Info_Zeile("ERROR", "Es gibt kein Import-Datum (" & LDat_letztes_ImportDatum.ToShortDateString & ") für " & LStr_Anbieter & " und kann daher nicht geschrieben werden.", "", False)
                End If
            End If
            GBoo_Berechnung_läuft = False
            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ImportEnde", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' This overload only shows the summary and resets the running flag and progress bar. It saves
    ''' no last import date.
    ''' </summary>
    Public Sub ImportEnde(ByVal LStr_Anbieter As String, ByVal LBoo_EinlesenKorrekt As Boolean, ByVal Protokoll As FIMANProtokoll,
                                          ByVal LInt_ImportFenster As ImportFenster,
                                          ByVal LDou_Anzahl_Import_Gesamt As Double, ByVal LDou_Anzahl_Import_erkannt As Double, ByVal LSQLServer As SQLDatenbank)
        ImportEnde_anzeigen(LStr_Anbieter, LBoo_EinlesenKorrekt, Protokoll, LInt_ImportFenster, LDou_Anzahl_Import_Gesamt,
                                LDou_Anzahl_Import_erkannt, LSQLServer)
    End Sub


    ''' <summary>
    ''' Importieren der Kurse über die automatische Erkennung der CSV-Datei
    ''' </summary>
    ''' <param name="LStr_File_Name">CSV-Datei-Eingabedatei</param>
    ''' <param name="LDat_letztes_ImportDatum">letztes Importdatum aus Protokoll_letzter_Import</param>
    Public Sub Import_UnionErkennung(ByVal LStr_File_Name As String,
                               ByVal LDat_letztes_ImportDatum As Date, ByVal Protokoll As FIMANProtokoll,
                               ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean,
                               ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)

        Automatik_Erkennung("", LStr_File_Name, False, Protokoll, LInt_ImportFenster, True, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

    End Sub

    Public Function Import_Bundesanzeiger(ByVal LStr_File_Name As String,
                               ByVal LDat_letztes_ImportDatum As Date, ByVal Protokoll As FIMANProtokoll,
                               ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean,
                               ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim Fehlermeldung As String = ""

        Dim FehlerZaehler As Integer = 0
        Dim FehlerSpaltenzahl As Integer = 0
        Dim FehlerSpaltenzahlIST As Integer = 0

        Dim LBoo_Einlesen_Korrekt As Boolean = False
        Dim LInt_Anzahl_Import_Erkannt As Integer

        GBoo_Berechnung_läuft = True

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art._01_Anwendung Then
            GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
        Else
            GBoo_Import_NeuAnlage = False
        End If

        OKON()

        Dim LStr_Anbieter As String = "Bundesanzeiger"
        ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)
        MDou_Beginn_Zeit = Now.ToOADate

        Dim LStr_Trennzeichen As String = ";"
        LInt_Anzahl_Import_Erkannt = 0

        Dim LBoo_EinlesenKorrekt As Boolean = False
        Try 'Speicher vorbereiten
            Prozent_Anzeige(LInt_ImportFenster, "Datenbank-Vorbereitungen", 10, Protokoll)
            Dim LDat_Import As DataTable = FIMANAktienKurs.CreateImportTable(LStr_Anbieter)


            Dim Stream_Reader As StreamReader = Nothing
            Try
                Stream_Reader = New StreamReader(LStr_File_Name, Encoding.Default)
                Dim LStr_Zeile As String = String.Empty
                ' The first line is read and discarded as the header row. It never reaches the
                ' loop.
                Dim LStr_Zeile_Erste As String = Stream_Reader.ReadLine

                While Stream_Reader.EndOfStream = False
                    Dim LBoo_EinlesenKorrekt_Zeile As Boolean = True
                    ' Fields arrive comma-separated and quoted. Each "," boundary is turned into a
                    ' semicolon first, and only then are the remaining quotes removed. This keeps
                    ' commas inside a value, so "a","b,c" becomes a;b,c. Only boundaries between
                    ' two quoted fields are converted, so unquoted fields stay joined to their
                    ' neighbours.
                    LStr_Zeile = Stream_Reader.ReadLine.Replace(""",""", ";")
                    LStr_Zeile = LStr_Zeile.Replace("""", "")

                    ' Lines without any semicolon after conversion are skipped and not counted as
                    ' errors.
                    If LStr_Zeile.IndexOf(LStr_Trennzeichen) >= 0 Then

                        Dim strArray() As String = LStr_Zeile.Split(Char.Parse(LStr_Trennzeichen))
                        ' Fields are date 0, name 1, ISIN 2, WKN 3, currency 5 and price 6.
                        If strArray.Length = 9 Then

                            LInt_Anzahl_Import_Erkannt += 1
                            Dim LFIMANAktienKurs As New FIMANAktienKurs

                            LFIMANAktienKurs.NR = LInt_Anzahl_Import_Erkannt
                            Dim LStr_Close As String = ""
                            LFIMANAktienKurs.Waehrung = ""

                            LFIMANAktienKurs.AKTIENFIRMA = strArray(1)
                            LFIMANAktienKurs.ISIN = strArray(2)
                            LFIMANAktienKurs.WKN = strArray(3)
                            'kurs und Einheiten
                            LStr_Close = strArray(6)
                            LFIMANAktienKurs.Waehrung = strArray(5)

                            Dim LStr_Kurszeit As String = Datumscheck(strArray(0))
                            If DateTime.TryParse(LStr_Kurszeit, LFIMANAktienKurs.KursDatum) = False Then LBoo_EinlesenKorrekt_Zeile = False
                            ' Every dot is removed before conversion, so 1.234,56 reaches
                            ' PunktUmwandlung as 1234,56. Prices in this export must therefore use
                            ' the comma as the decimal separator.
                            LStr_Close = LStr_Close.Replace(".", "")
                            If Double.TryParse(PunktUmwandlung(LStr_Close), LFIMANAktienKurs.KursClose) = False Then LBoo_EinlesenKorrekt_Zeile = False

                            LFIMANAktienKurs.KursOpen = 0.0
                            LFIMANAktienKurs.KursHigh = 0.0
                            LFIMANAktienKurs.KursLow = 0.0
                            LFIMANAktienKurs.Umsatz = 0.0
                            LFIMANAktienKurs.Info = ""
                            LFIMANAktienKurs.TICKER = ""
                            LFIMANAktienKurs.ERSATZ1 = ""
                            LFIMANAktienKurs.ERSATZ2 = ""
                            LFIMANAktienKurs.SPLITTINGFAKTOR = 1.0
                            LFIMANAktienKurs.Eurofaktor = Help.EuroFaktor_abhaengig_von_Waehrung(LFIMANAktienKurs.Waehrung, Help.Waehrung_Nr, WaehrungDB.Frankfurt)
                            LFIMANAktienKurs.PROVIDER = LStr_Anbieter

                            If LBoo_EinlesenKorrekt_Zeile = True Then
                                LFIMANAktienKurs.DATUM = LFIMANAktienKurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(LFIMANAktienKurs.KursDatum, LDat_letztes_ImportDatum)
                                'Computerdaten für diesen Chartwert in der Datenbank übernehmen.
                                LDat_Import = LFIMANAktienKurs.UebernahmeKurs(LDat_Import)
                                LBoo_Einlesen_Korrekt = True
                            End If

                        Else
                            FehlerZaehler += 1
                            FehlerSpaltenzahlIST = strArray.Length
                            Continue While
                        End If
                    End If
                End While

                Spaltenzahl_stimmt_nicht_mehr(FehlerZaehler, 10, FehlerSpaltenzahlIST, "Bundesanzeiger", LStr_File_Name, Protokoll)
                LBoo_EinlesenKorrekt = True

                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7)
                Prozent_Anzeige(LInt_ImportFenster, "Werte eingelesen", 20, Protokoll)
                Hauptprotokoll_anzeigen("Import-Bundesanzeiger", Protokoll, "Werte für " & LStr_Anbieter & " wurden eingelesen", AgentenSpeakIcons.ERFOLGREICH)
                Dim LStr_SQL As String = FIMANAktienKurs.SQLCommandISIN
                Import_KurseDataTable(LStr_SQL, LBoo_EinlesenKorrekt, LInt_ImportFenster, Protokoll, LDat_Import, LvGitter_ImportListe, LInt_Anzahl_Import_Erkannt, LStr_File_Name, LStr_Anbieter, LDat_letztes_ImportDatum, LSQLServer)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Bundesanzeiger_Einlesen", ex, ex.Message, True, True, False)
            Finally
                Stream_Reader.Close()
            End Try
        Catch ex As Exception
            LBoo_EinlesenKorrekt = False
            Fehler.Anzeige("ERROR", "Import_UnionWKN_Einlesen3", ex, ex.Message, True, True, False)
        End Try
        Return LBoo_Einlesen_Korrekt
    End Function


#End Region
End Module
