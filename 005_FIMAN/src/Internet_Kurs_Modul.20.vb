Imports FIMANHost
Imports System.IO
Imports System.Text
Imports System.Xml

Partial Module Internet_Kurs_Modul

#Region "Aktien - Import von Kursen, Splittings- oder Dividendendaten"

#Region "Import"

#Region "Aktien Import"

    ''' <summary>
    ''' Runs the general DataTable import, then ImportEnde with the count it returns. If the import
    ''' throws, ImportEnde is skipped; errors are shown, not rethrown.
    ''' </summary>
    Public Sub Import_KurseDataTable(ByVal LStrSQL As String,
                                     ByVal LBoo_EinlesenKorrekt As Boolean,
                                     ByVal LInt_ImportFenster As ImportFenster,
                                     ByVal Protokoll As FIMANProtokoll,
                                     ByVal DTImport As DataTable,
                                     ByVal LvGitter_ImportListe As ListView,
                                     ByVal LDou_Anzahl_Import_Gesamt As Double,
                                     ByVal LStr_File_Name As String,
                                     ByVal LStr_Anbieter As String,
                                     ByVal LDat_letztes_ImportDatum As Date,
                                     ByVal LSQLServer As SQLDatenbank)
        Try
            Dim LDou_Anzahl_Kurse_Import_Gesamt As Double = 0
            LDou_Anzahl_Kurse_Import_Gesamt = Import_KurseDataTable_allgemein(LStrSQL, LBoo_EinlesenKorrekt,
                                                                           LInt_ImportFenster, Protokoll, DTImport,
                                                                           LDou_Anzahl_Import_Gesamt, LStr_File_Name, LStr_Anbieter, LSQLServer)
            ImportEnde(LStr_Anbieter, LBoo_EinlesenKorrekt, Protokoll, LInt_ImportFenster, LDat_letztes_ImportDatum, LvGitter_ImportListe, LDou_Anzahl_Import_Gesamt, LDou_Anzahl_Kurse_Import_Gesamt, LSQLServer)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_KurseDataTable", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads a semicolon-separated share price list and returns one FIMANAktienKurs per row whose
    ''' date and close price parse. A missing file gives an empty list; after an exception the rows
    ''' read so far are returned and the error is shown.
    ''' </summary>
    Public Function Import_Aktien_BoerseDe_Liste(ByVal LStr_File_Name As String,
                                                 ByVal LStr_Anbieter As String,
                                                 ByVal LDat_letztes_ImportDatum As Date,
                                                 ByVal LBoo_EOD As Boolean,
                                                 ByVal Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)
        Dim LList_Aktienkurse As New List(Of FIMANAktienKurs)
        Dim NR As Integer = 0
        Dim LInt_Import_Fehler As Integer = 0
        Dim LStr_Spaltenzahl As Integer = 0
        If File.Exists(LStr_File_Name) Then
            Dim DataReader As StreamReader = Nothing
            Dim Line As String
            Try
                DataReader = New StreamReader(LStr_File_Name, Encoding.Default)
                Line = String.Empty
                Do While Not DataReader.EndOfStream
                    Dim LBoo_Import_fehlerfrei As Boolean = True
                    ' Double quotes are removed before splitting, so a ';' inside a quoted field
                    ' splits that field.
                    Line = DataReader.ReadLine.Replace("""", "")
                    'http://www.boerse.de/historische-kurse/Osram-Kurs/DE000LED6000
                    If Line.IndexOf(";") >= 0 Then
                        Dim LString_Array() As String = Line.Split(Char.Parse(";"))
                        If LString_Array.Length >= 10 AndAlso (LBoo_EOD OrElse LString_Array.Length >= 14) Then
                            ' NR counts every row with enough fields, including rows dropped
                            ' below, so the numbers in the list can have gaps.
                            NR = NR + 1
                            Dim LAktienKurs As New FIMANAktienKurs
                            LAktienKurs.NR = NR
                            Dim LStr_DatumUhrzeit As String = LString_Array(0)
                            'DATUM ENTHÄLT DATUM UND UHRZEIT W/ 01.06.2016 07:53:38
                            'http://www.boerse.de/historische-kurse/Bayer/DE000BAY0017
                            'Datum,Schluss,Stück,Bid,Ask,Vortag,Eröffnung,Hoch,Tief,Volumen,VolumenBoerse,Anzahl
                            'Datum;Kurs;Tagesmitte;Bid;Ask;Vortag;Eroeffnung;Hoch;Tief;Volumen;VolumenUSUxUeberlagert;VolumenBoerse;Anzahl;Kurszeit;Waehrung

                            If LBoo_EOD = False Then
                                ' For intraday data the time from field 13 is appended, e.g.
                                ' 01.06.2016 and 07:53:38 give 01.06.2016 07:53:38. Date.TryParse
                                ' uses the current culture.
                                LStr_DatumUhrzeit = LStr_DatumUhrzeit + " " + LString_Array(13)
                            End If
                            If Date.TryParse(LStr_DatumUhrzeit, LAktienKurs.KursDatum) = False Then
                                LBoo_Import_fehlerfrei = False
                            End If
                            LAktienKurs.AKTIENFIRMA = LString_Array(1)
                            LAktienKurs.ISIN = LString_Array(2)

                            Dim LStr_Kurs As String = PunktUmwandlung(LString_Array(3))
                            ' A close price that does not parse drops the row; open, high, low and
                            ' volume fall back to 0 instead.
                            If Double.TryParse(LStr_Kurs, LAktienKurs.KursClose) = False Then
                                LBoo_Import_fehlerfrei = False
                            End If
                            Dim LStr_KursOpen As String = PunktUmwandlung(LString_Array(6))
                            If Double.TryParse(LStr_KursOpen, LAktienKurs.KursOpen) = False Then
                                LAktienKurs.KursOpen = 0
                            End If
                            Dim LStr_KursHigh As String = PunktUmwandlung(LString_Array(7))
                            If Double.TryParse(LStr_KursHigh, LAktienKurs.KursHigh) = False Then
                                LAktienKurs.KursHigh = 0
                            End If
                            Dim LStr_KursLow As String = PunktUmwandlung(LString_Array(8))
                            If Double.TryParse(LStr_KursLow, LAktienKurs.KursLow) = False Then
                                LAktienKurs.KursLow = 0
                            End If
                            Dim LStr_Umsatz As String = PunktUmwandlung(LString_Array(9))
                            If Double.TryParse(LStr_Umsatz, LAktienKurs.Umsatz) = False Then
                                LAktienKurs.Umsatz = 0
                            End If
                            LAktienKurs.WKN = ""
                            LAktienKurs.Info = ""
                            LAktienKurs.TICKER = ""
                            LAktienKurs.ERSATZ1 = ""
                            LAktienKurs.ERSATZ2 = ""
                            LAktienKurs.SPLITTINGFAKTOR = 1
                            ' Eurofaktor comes from the module's Waehrung_Nr, not from the row.
                            LAktienKurs.Eurofaktor = EuroFaktor(Waehrung_Nr)
                            LAktienKurs.PROVIDER = "Boerse.de"
                            LAktienKurs.Waehrung = "EUR"
                            ' Rows dropped here are not counted in LInt_Import_Fehler.
                            If LBoo_Import_fehlerfrei = True Then
                                ' OLE Automation date in days; 01.06.2016 07:53:38 gives about
                                ' 42522.329.
                                LAktienKurs.DATUM = LAktienKurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(LAktienKurs.KursDatum, LDat_letztes_ImportDatum)
                                LList_Aktienkurse.Add(LAktienKurs)
                            End If
                        Else
                            ' Only the field count of the last short row is kept for the log
                            ' message.
                            LInt_Import_Fehler = LInt_Import_Fehler + 1
                            LStr_Spaltenzahl = LString_Array.Length
                        End If
                    End If
                Loop
                ' 10 is the expected field count passed to the log message.
                Spaltenzahl_stimmt_nicht_mehr(LInt_Import_Fehler, 10, LStr_Spaltenzahl, "Aktien_BoerseDe_Liste", LStr_File_Name, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Aktien_BoerseDE_Einlesen", ex, ex.Message, True, True, False)
            Finally
                ' The Finally closes the reader whether or not reading failed.
                If DataReader IsNot Nothing Then DataReader.Close()
            End Try
        End If
        Return LList_Aktienkurse
    End Function

    ''' <summary>
    ''' Same as Import_Aktien_BoerseDe_Liste, except that the currency is read from field 14 instead
    ''' of being set to EUR.
    ''' </summary>
    Public Function Import_Aktien_BoerseDe_Liste2(ByVal LStr_File_Name As String,
                                                 ByVal LStr_Anbieter As String,
                                                 ByVal LDat_letztes_ImportDatum As Date,
                                                 ByVal LBoo_EOD As Boolean,
                                                 ByVal Protokoll As FIMANProtokoll) As List(Of FIMANAktienKurs)
        Dim LList_Aktienkurse As New List(Of FIMANAktienKurs)
        Dim NR As Integer = 0
        Dim LInt_Import_Fehler As Integer = 0
        Dim LStr_Spaltenzahl As Integer = 0
        If File.Exists(LStr_File_Name) Then
            Dim DataReader As StreamReader = Nothing
            Dim Line As String
            Try
                DataReader = New StreamReader(LStr_File_Name, Encoding.Default)
                Line = String.Empty
                Do While Not DataReader.EndOfStream
                    Dim LBoo_Import_fehlerfrei As Boolean = True
                    Line = DataReader.ReadLine.Replace("""", "")
                    'http://www.boerse.de/historische-kurse/Osram-Kurs/DE000LED6000
                    If Line.IndexOf(";") >= 0 Then
                        Dim LString_Array() As String = Line.Split(Char.Parse(";"))
                        If LString_Array.Length >= 15 Then
                            NR = NR + 1
                            Dim LAktienKurs As New FIMANAktienKurs
                            LAktienKurs.NR = NR
                            Dim LStr_DatumUhrzeit As String = LString_Array(0)
                            'DATUM ENTHÄLT DATUM UND UHRZEIT W/ 01.06.2016 07:53:38
                            'http://www.boerse.de/historische-kurse/Bayer/DE000BAY0017
                            'Datum,Schluss,Stück,Bid,Ask,Vortag,Eröffnung,Hoch,Tief,Volumen,VolumenBoerse,Anzahl
                            'Datum;Kurs;Tagesmitte;Bid;Ask;Vortag;Eroeffnung;Hoch;Tief;Volumen;VolumenUSUxUeberlagert;VolumenBoerse;Anzahl;Kurszeit;Waehrung

                            If LBoo_EOD = False Then
                                LStr_DatumUhrzeit = LStr_DatumUhrzeit + " " + LString_Array(13)
                            End If
                            If Date.TryParse(LStr_DatumUhrzeit, LAktienKurs.KursDatum) = False Then
                                LBoo_Import_fehlerfrei = False
                            End If
                            LAktienKurs.AKTIENFIRMA = LString_Array(1)
                            LAktienKurs.ISIN = LString_Array(2)

                            Dim LStr_Kurs As String = PunktUmwandlung(LString_Array(3))
                            If Double.TryParse(LStr_Kurs, LAktienKurs.KursClose) = False Then
                                LBoo_Import_fehlerfrei = False
                            End If
                            Dim LStr_KursOpen As String = PunktUmwandlung(LString_Array(6))
                            If Double.TryParse(LStr_KursOpen, LAktienKurs.KursOpen) = False Then
                                LAktienKurs.KursOpen = 0
                            End If
                            Dim LStr_KursHigh As String = PunktUmwandlung(LString_Array(7))
                            If Double.TryParse(LStr_KursHigh, LAktienKurs.KursHigh) = False Then
                                LAktienKurs.KursHigh = 0
                            End If
                            Dim LStr_KursLow As String = PunktUmwandlung(LString_Array(8))
                            If Double.TryParse(LStr_KursLow, LAktienKurs.KursLow) = False Then
                                LAktienKurs.KursLow = 0
                            End If
                            Dim LStr_Umsatz As String = PunktUmwandlung(LString_Array(9))
                            If Double.TryParse(LStr_Umsatz, LAktienKurs.Umsatz) = False Then
                                LAktienKurs.Umsatz = 0
                            End If
                            ' Needs at least 15 fields. Eurofaktor below still comes from
                            ' Waehrung_Nr, not from this currency.
                            LAktienKurs.Waehrung = LString_Array(14)
                            LAktienKurs.WKN = ""
                            LAktienKurs.Info = ""
                            LAktienKurs.TICKER = ""
                            LAktienKurs.ERSATZ1 = ""
                            LAktienKurs.ERSATZ2 = ""
                            LAktienKurs.SPLITTINGFAKTOR = 1
                            LAktienKurs.Eurofaktor = EuroFaktor(Waehrung_Nr)
                            LAktienKurs.PROVIDER = "Boerse.de"
                            If LBoo_Import_fehlerfrei = True Then
                                LAktienKurs.DATUM = LAktienKurs.KursDatum.ToOADate
                                LDat_letztes_ImportDatum = ImportDatum_checken(LAktienKurs.KursDatum, LDat_letztes_ImportDatum)
                                LList_Aktienkurse.Add(LAktienKurs)
                            End If
                        Else
                            LInt_Import_Fehler = LInt_Import_Fehler + 1
                            LStr_Spaltenzahl = LString_Array.Length
                        End If
                    End If
                Loop
                Spaltenzahl_stimmt_nicht_mehr(LInt_Import_Fehler, 10, LStr_Spaltenzahl, "Aktien_BoerseDe_Liste2", LStr_File_Name, Protokoll)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Aktien_BoerseDE_Einlesen", ex, ex.Message, True, True, False)
            Finally
                If DataReader IsNot Nothing Then DataReader.Close()
            End Try
        End If
        Return LList_Aktienkurse
    End Function


    ''' <summary>
    ''' Reads currency reference rates from an XML file whose Cube elements carry time, currency and
    ''' rate attributes, and stores each rate through Import_Kurs as a DISAGIO price. Errors are
    ''' shown, not rethrown.
    ''' </summary>
    Public Sub Import_MethodeXML(ByVal LStr_Datei As String,
                                 ByVal Protokoll As FIMANProtokoll,
                                 ByVal LInt_ImportFenster As ImportFenster,
                                 ByVal LBoo_Protokoll_sichern As Boolean,
                                 ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                 ByVal LSQLServer As SQLDatenbank)

        Dim XmlLesen As XmlTextReader = Nothing
        Dim Art(1, 1) As String
        Dim SWaehrung As String = Nothing
        Dim SWaehrungKurs As String = Nothing
        Dim Nummer As Integer
        Dim LStrID As String = ""
        Dim Zeilen As Integer
        Dim Zeile As Integer
        Dim LDou_Einlesefehler As Double

        Try

            XmlLesen = New XmlTextReader(LStr_Datei)
            With XmlLesen
                While .Read

                    If .Name <> "" Then
                        If .Name = "gesmes:name" Then
                            SWaehrung = .ReadString
                        End If

                        For Anz As Integer = 0 To .AttributeCount - 1
                            If .Name = "Cube" Then
                                If .AttributeCount = 1 Then

                                    .MoveToAttribute("time")
                                    ' The date is kept as a short date string in the current
                                    ' culture and parsed back with CDate, so both steps must use
                                    ' the same culture. Every rate gets the date of the last time
                                    ' attribute read.
                                    SWaehrungKurs = Date.Parse(.Value).ToShortDateString
                                    LStrID = SWaehrungKurs
                                End If

                                If .AttributeCount = 2 Then
                                    SWaehrung = ""
                                    SWaehrungKurs = ""
                                    .MoveToAttribute("currency")
                                    SWaehrung = .Value
                                    .MoveToAttribute("rate")
                                    SWaehrungKurs = .Value
                                End If
                            End If

                            ' Only the first pass over an element's attributes stores a pair, so a
                            ' Cube with currency and rate adds one column, not two.
                            If Anz Mod 2 = 0 Then
                                ' Nothing is stored until gesmes:name or a currency Cube has set
                                ' SWaehrung.
                                If Not SWaehrung Is Nothing Then
                                    Art(0, Nummer) = SWaehrung
                                    ' The decimal point of the rate becomes a comma before
                                    ' ConvertToDouble reads it later, e.g. 1.0812 becomes 1,0812.
                                    SWaehrungKurs = SWaehrungKurs.Replace(".", ",")
                                    Art(1, Nummer) = SWaehrungKurs

                                    'Defintionen werden um 2 ARR erweitert
                                    Nummer += 1
                                    ' Art has two rows, name and value, and grows by one column
                                    ' per stored pair, so one empty column always remains after
                                    ' the last pair.
                                    ReDim Preserve Art(1, Nummer)
                                End If
                            End If
                            .MoveToNextAttribute()
                        Next
                    End If
                End While
            End With

            ' With n stored pairs Art has n+1 columns and Length 2n+2, so Length/2-2 = n-1 drops
            ' the empty last column; e.g. 3 pairs: 8/2-2 = 2 keeps columns 0 to 2.
            ReDim Preserve Art(1, Art.Length / 2 - 2)
            ' Computed on the already trimmed array, so Zeilen equals the new upper bound.
            Zeilen = Art.Length / 2 - 1

            ' The loop starts at 1, so column 0 is never imported.
            For Zeile = 1 To Zeilen

                Dim Kurswert As New FIMANAktienKurs
                Kurswert.AKTIENFIRMA = Art(0, Zeile)
                Dim LAktienname As New FIMANAktienName
                Try
                    LAktienname = Aktienname_readSuchtext(Art(0, Zeile), LSQLServer)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Import_Methode2.3", ex, ex.Message, True, True, False)
                End Try
                ' When no name record is returned the rate is skipped.
                If LAktienname IsNot Nothing Then
                    Kurswert.KursClose = ConvertToDouble(Art(1, Zeile))
                    Kurswert.KursDatum = CDate(LStrID)
                    Kurswert.DATUM = Kurswert.KursDatum.ToOADate
                    ' Zero and negative rates are skipped.
                    If Kurswert.KursClose > 0 Then
                        Kurswert.SPLITTINGFAKTOR = LAktienname.SPLITTINGFAKTOR
                        ' A stored split factor of 0 is treated as 1, no split.
                        If Kurswert.SPLITTINGFAKTOR = 0 Then
                            Kurswert.SPLITTINGFAKTOR = 1
                        End If
                        Kurswert.Eurofaktor = EuroFaktor(Waehrung_Nr)
                        Dim MaxMin As TYPE_AKTIEN_MAXMIN
                        MaxMin.MAX52_Wert = LAktienname.MAX52
                        MaxMin.MAX52_Datum = LAktienname.DATUM_MAX
                        MaxMin.MIN52_Wert = LAktienname.MIN52
                        MaxMin.MIN52_Datum = LAktienname.DATUM_MIN
                        Kurswert.NR_Aktien = LAktienname.NR
                        Try
                            ' Each rate has its own Try, so one failure does not stop the rest. A
                            ' True result is counted, and the summary reports this count as the
                            ' number of currencies read in.
                            If Import_Kurs(LAktienname, Kurswert, KURSTYP.DISAGIO, LBoo_Kurse_ueberschreiben, Protokoll, MaxMin, LSQLServer) = True Then
                                LDou_Einlesefehler += 1
                            End If
                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "Import_Methode2.4", ex, ex.Message, True, True, False)
                        End Try
                    End If
                End If
            Next
            Hauptprotokoll_anzeigen("Import-MethodeXML", Protokoll, "Von " + Zeilen.ToString + " Datensätzen, wurden " + LDou_Einlesefehler.ToString + " Währungen eingelesen", AgentenSpeakIcons.Success)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_MethodeXML", ex, ex.Message, True, True, False)
        Finally
            If XmlLesen IsNot Nothing Then XmlLesen.Close()
        End Try

    End Sub

    Public Sub Import_AktienVerbindungen(ByVal LStr_File_Name As String,
                                   ByVal LStr_Kennung As String,
                                   ByVal Protokoll As FIMANProtokoll,
                                   ByVal LInt_ImportFenster As ImportFenster,
                                   ByVal LBoo_Protokoll_sichern As Boolean,
                                   ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                   ByVal LvGitter_ImportListe As ListView,
                                   ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                   ByVal LSQLServer As SQLDatenbank)

        '"VERBINDUNG";"ADD";"ISIN";"KENNNR";"DATUM";"ES","11999";"DATUM";"DE0005190003";"12.12.2020";"0,23"
        '"VERBINDUNG";"ADD";"ISIN";"KENNNR";"DATUM";"BMW","DE0005190003";"DATUM";"11999";"12.12.2020";"0,23"
        Dim LInt_File_Ziel As Integer
        Dim LInt_Progressbar_Wert As Integer
        GBoo_Berechnung_läuft = True
        Dim LInt_Datensatzlaenge As Long
        Dim LInt_Datensatzlaenge_akkumuliert As Long
        Dim LInt_Eingabe_Längenprüfung As Long
        Dim Begrenzer As String
        Dim Feldtrenner As String
        Dim LDou_Datensaetze_Gelesen As Double
        Dim LDou_Datensaetze_Eingelesen As Double
        Dim LDou_Ende_Zeit As Double
        Dim LDou_Importdauer As Double
        Dim LStr_Line As String
        Dim LStr_Zwischenspeicher As String
        Dim LStr_Zeilenkennung As String
        Dim LStr_Haupt_ISIN As String
        Dim LStr_Haupt_KENNNR As String
        Dim LStr_Haupt_TICKER As String
        Dim LStr_Haupt_Name As String
        Dim LStr_Tochter_ISIN As String
        Dim LStr_Tochter_KENNNR As String
        Dim LStr_Tochter_TICKER As String
        Dim LStr_Spaltenname As String
        Dim LStr_Spaltenwert As String
        Dim LStr_Spaltenwert1 As String
        Dim Lstr_ZielDateinummer As String
        Dim LStr_Text_Logbuch As String
        Const Pos1 As Integer = 1
        Const Laenge_Daten1 As Integer = 200
        LStr_Haupt_ISIN = ""
        LStr_Haupt_KENNNR = ""
        LStr_Haupt_TICKER = ""
        LStr_Haupt_Name = ""
        LStr_Tochter_ISIN = ""
        LStr_Tochter_KENNNR = ""
        LStr_Tochter_TICKER = ""
        Dim LStr_Datei_Protokoll_sichern As String
        LStr_Datei_Protokoll_sichern = "AktienVerbindungen"
        LStr_Text_Logbuch = ""
        HelperModul.OKON()
        Try

            Lstr_ZielDateinummer = ""
            LStr_Zeilenkennung = ""
            LStr_Zwischenspeicher = ""
            LStr_Spaltenname = ""
            LStr_Spaltenwert = ""
            LStr_Spaltenwert1 = ""
            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

            MDou_Beginn_Zeit = Now.ToOADate

            ' New master data is created only when the log mode is Überschreiben and the caller
            ' asked for it.
            If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Überschreiben Then
                GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
            Else
                GBoo_Import_NeuAnlage = False
            End If

            Try
                LInt_File_Ziel = FreeFile()
                FileClose(LInt_File_Ziel)
                FileOpen(LInt_File_Ziel, LStr_File_Name, OpenMode.Input, OpenAccess.Read)
                ' The whole file stays locked against other processes until the Unlock after the
                ' loop.
                Lock(LInt_File_Ziel)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Import_Methode2", ex, ex.Message, True, True, False)
            End Try

            Begrenzer = ";"
            Feldtrenner = ":"

            LInt_Datensatzlaenge = LOF(LInt_File_Ziel)
            LInt_Datensatzlaenge_akkumuliert = 0
            LDou_Datensaetze_Gelesen = 0
            LDou_Datensaetze_Eingelesen = 0

            While EOF(LInt_File_Ziel) = False
                ' A cancel request closes the file and leaves at once, so none of the summary
                ' lines are written.
                If GBoo_Berechnungs_Abbruch = True Then
                    FileClose(LInt_File_Ziel)
                    GBoo_Berechnung_läuft = False
                    ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
                    Exit Sub
                End If
                LStr_Line = LineInput(LInt_File_Ziel)
                LStr_Line = HTML_Wandler(LStr_Line)
                LDou_Datensaetze_Gelesen += 1
                LInt_Eingabe_Längenprüfung = Len(LStr_Line)
                LInt_Datensatzlaenge_akkumuliert = LInt_Datensatzlaenge_akkumuliert + LInt_Eingabe_Längenprüfung
                If LInt_Datensatzlaenge <> 0 Then
                    ' LOF counts bytes and Len counts characters without the line breaks, so the
                    ' percentage is approximate and can end below 100; e.g. 250 of 1000 bytes
                    ' gives 25. The check above avoids dividing by zero for an empty file.
                    LInt_Progressbar_Wert = CInt(LInt_Datensatzlaenge_akkumuliert / LInt_Datensatzlaenge * 100)
                End If
                ' Every line is padded with spaces or cut to exactly 200 characters, so text past
                ' character 200 is lost.
                LStr_Line = Left((LStr_Line + Space(Laenge_Daten1)), Laenge_Daten1)
                LStr_Line = LStr_Line.Replace("'", "")

                Dim LInt_Zeilenkontrolle As Double = 1
                Wait(1)
                ' Blank lines are counted as read but skip the progress display below.
                If Helper.Trim(LStr_Line) = "" Then
                    Continue While
                End If
                LInt_Zeilenkontrolle = 0

                ' The line is split only when it contains the delimiter. LStr_Zeilenkennung and the field
                ' variables are not reset per line, so a line failing that test reaches the
                ' second Select with the values of the last split line.
                If InStr(Pos1, LStr_Line, Begrenzer) > 0 Then
                    If InStr(Pos1, LStr_Line, Begrenzer) > 0 Then
                        ' A VERBINDUNG line needs at least ten fields; with fewer, the index
                        ' access throws and the outer Catch ends the whole import.
                        Dim LString_Array() As String = LStr_Line.Split(Char.Parse(Begrenzer))
                        LStr_Zeilenkennung = LString_Array(0)
                        Select Case LStr_Zeilenkennung
                            Case "VERBINDUNG"
                                LStr_Spaltenname = LString_Array(1)       '  Ein Feldname z.B. ADD
                                LStr_Haupt_ISIN = LString_Array(2)
                                ' Fields 3 to 6 are cut to 40 characters; fields 7 to 9 are used
                                ' at full length.
                                LStr_Spaltenwert = HelperModul.LeftS(LString_Array(3), 40)
                                LStr_Haupt_KENNNR = HelperModul.LeftS(LString_Array(4), 40)
                                LStr_Haupt_TICKER = HelperModul.LeftS(LString_Array(5), 40)
                                LStr_Haupt_Name = HelperModul.LeftS(LString_Array(6), 40)
                                LStr_Tochter_ISIN = LString_Array(7)
                                LStr_Tochter_KENNNR = LString_Array(8)
                                LStr_Tochter_TICKER = LString_Array(9)
                            Case "KOMMENTAR"
                            Case Else
                                Hauptprotokoll_anzeigen("Import-AktienVerbindungen", Protokoll, Helper.Trim(LStr_Haupt_ISIN) & " Die Kennung " & LStr_Zeilenkennung & " gibt es nicht", AgentenSpeakIcons.ErrorSpeak)

                        End Select
                    End If
                End If

                Select Case LStr_Zeilenkennung
                    Case "VERBINDUNG"
                        Select Case LStr_Spaltenname

                            Case "ADD"
                                Dim LBeteiligung_neu As New FIMANAktienBeteiligungen
                                LBeteiligung_neu.HAUPT_ISIN = ""
                                LBeteiligung_neu.HAUPT_KENNNR = ""
                                LBeteiligung_neu.HAUPT_TICKER = ""
                                LBeteiligung_neu.HAUPT_NAME = ""
                                LBeteiligung_neu.TOCHTER_ISIN = ""
                                LBeteiligung_neu.TOCHTER_KENNNR = ""
                                LBeteiligung_neu.TOCHTER_TICKER = ""
                                LBeteiligung_neu.TOCHTER_NAME = ""
                                ' Field 3 names which key of the parent company field 4 holds, and
                                ' the field 4 value goes into that column, e.g. KENNNR;11999 sets
                                ' HAUPT_KENNNR to 11999. An unknown key name leaves all parent
                                ' keys empty.
                                Select Case LStr_Spaltenwert
                                    Case "ISIN"
                                        LBeteiligung_neu.HAUPT_ISIN = LStr_Haupt_KENNNR
                                    Case "KENNNR"
                                        LBeteiligung_neu.HAUPT_KENNNR = LStr_Haupt_KENNNR
                                    Case "TICKER"
                                        LBeteiligung_neu.HAUPT_TICKER = LStr_Haupt_KENNNR
                                    Case "NAME"
                                        LBeteiligung_neu.HAUPT_NAME = LStr_Haupt_KENNNR
                                End Select
                                ' Fields 5 and 6 work the same way for the subsidiary. Here
                                ' LStr_Haupt_TICKER holds the key name and LStr_Haupt_Name the key
                                ' value, whatever the variable names say.
                                Select Case LStr_Haupt_TICKER
                                    Case "ISIN"
                                        LBeteiligung_neu.TOCHTER_ISIN = LStr_Haupt_Name
                                    Case "KENNNR"
                                        LBeteiligung_neu.TOCHTER_KENNNR = LStr_Haupt_Name
                                    Case "TICKER"
                                        LBeteiligung_neu.TOCHTER_TICKER = LStr_Haupt_Name
                                    Case "NAME"
                                        LBeteiligung_neu.TOCHTER_NAME = LStr_Haupt_Name
                                End Select
                                ' The date is taken from field 8 only when field 7 is the word
                                ' DATUM; otherwise Datum keeps its default.
                                Select Case LStr_Tochter_ISIN
                                    Case "DATUM"
                                        LBeteiligung_neu.Datum = ConvertToDate(LStr_Tochter_KENNNR)
                                End Select
                                ' Field 9 is the share in percent with a decimal comma, e.g. 0,23.
                                ' When it is the last field it carries the trailing spaces added
                                ' by the padding to 200 characters.
                                LBeteiligung_neu.Prozent = ConvertToDouble(LStr_Tochter_TICKER)
                                Dim LBoo_Speichern As Boolean = False
                                ' A link that Read finds already stored is not added;
                                ' LBoo_Speichern then stays False and the line is logged as not
                                ' saved.
                                If LBeteiligung_neu.Read(LBeteiligung_neu.HAUPT_ISIN, LBeteiligung_neu.HAUPT_KENNNR, LBeteiligung_neu.HAUPT_TICKER, LBeteiligung_neu.HAUPT_NAME, LBeteiligung_neu.TOCHTER_ISIN, LBeteiligung_neu.TOCHTER_KENNNR, LBeteiligung_neu.TOCHTER_TICKER, LBeteiligung_neu.TOCHTER_NAME, LSQLServer, FIMANMandant.GMandant) Then
                                Else
                                    LBoo_Speichern = LBeteiligung_neu.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    If LBoo_Speichern Then LDou_Datensaetze_Eingelesen += 1
                                End If
                                If LBoo_Speichern = False Then
                                    Hauptprotokoll_anzeigen("Import-AktienVerbindungen", Protokoll, Helper.Trim(LStr_Haupt_ISIN) & " Die Kennung " & LStr_Zeilenkennung & " konnte nicht gesichert werden", AgentenSpeakIcons.ErrorSpeak)
                                End If

                        End Select


                    Case "KOMMENTAR"
                    Case Else

                End Select
                ' Shown for every non-blank line, including KOMMENTAR lines and lines that were
                ' not split.
                Prozent_Anzeige(LInt_ImportFenster, Helper.Trim(LStr_Haupt_ISIN) & " Beteiligung von " & LStr_Spaltenwert & " an " & LStr_Haupt_TICKER & " gespeichert", LInt_Progressbar_Wert, Protokoll)

            End While
            Unlock(LInt_File_Ziel)
            FileClose(LInt_File_Ziel)
            Hauptprotokoll_anzeigen("Import-AktienVerbindungen", Protokoll, "Von " & LDou_Datensaetze_Gelesen.ToString & " Datensätzen, wurden " & LDou_Datensaetze_Eingelesen.ToString & " eingelesen", AgentenSpeakIcons.Success)
            LDou_Ende_Zeit = Now.ToOADate
            ' Both times are OLE Automation dates in days, so the difference is a fraction of a
            ' day; 0.0125 days formats as 0:18:00. The H:mm:ss format wraps at 24 hours.
            LDou_Importdauer = LDou_Ende_Zeit - MDou_Beginn_Zeit
            Hauptprotokoll_anzeigen("Import-AktienVerbindungen", Protokoll, "Importdauer: " & Format(Date.FromOADate(LDou_Importdauer), "H:mm:ss"), AgentenSpeakIcons.Success)
            Hauptprotokoll_anzeigen("Import-AktienVerbindungen", Protokoll, "Datenimport METHODE-2 ist beendet ...", AgentenSpeakIcons.Success)
            If Val(Lstr_ZielDateinummer) > 0 Then
                If LBoo_Protokoll_sichern Then
                    Protokoll_sichern_letzter_Import(LvGitter_ImportListe, LStr_Datei_Protokoll_sichern, Lstr_ZielDateinummer, True, LSQLServer, 2)
                End If
            End If

            GBoo_Berechnung_läuft = False
            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Import_AktienVerbindungen", ex, ex.Message, True, True, False)
            If LInt_File_Ziel > 0 Then FileClose(LInt_File_Ziel)
            GBoo_Berechnung_läuft = False
            ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
        End Try
    End Sub


#End Region


#End Region

#End Region

End Module
