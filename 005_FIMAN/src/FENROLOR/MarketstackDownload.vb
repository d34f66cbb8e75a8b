Imports FIMAN
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.IO
Imports ObteNix.Aktien_Modul
Imports ObteNix.DB_allg_Modul
Imports ObteNix.FIMANDatenbank
Imports ObteNix.FIMANMandant
Imports ObteNix.FENROLORWebHomepagedaten

Namespace Global.FENROLOR
''' <summary>
''' Fetches the latest quote for every ticker in the ticker file, one request each, turns the JSON
''' into FIMANAktienKurs records and can write them to a dated semicolon file.
''' </summary>
Public Class MarketstackDownload
    ''' <summary>
    ''' Download der Kursdaten.
    ''' </summary>
    ''' <param name="StartID">Sollte immer Null sein.</param>
    ''' <param name="LSQLServer">Die Datenbank</param>
    ''' <param name="Protokoll">Hauptprotokoll</param>
    ''' <param name="LvGitter_ImportListe"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Download(ByVal StartID As Integer, ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, LvGitter_ImportListe As System.Windows.Forms.ListView) As List(Of FIMANAktienKurs)
        ' Collects the quotes of all tickers. After an exception the list still holds every quote
        ' gathered before it, and it stays empty when the ticker list is empty.
        Dim AktienListe As New List(Of FIMANAktienKurs)
        Try
            'Die Downloadmenge festlegen
            Dim lMax As Integer = INIFile.Auslesen("Aktien", "MarketstackKursDownload_Max", 50, 0)
            Dim lMarketstackAccessKey As String = Aktien_Modul.Parameter_Intraday_Marketstack_AccessKey_laden
            Dim lMarketstackExchange As String = Aktien_Modul.Parameter_Intraday_Marketstack_Exchange_laden
            'Parameter aus wertpapier auslesen
            Dim wpListe = New List(Of FIMANAktienName)
            wpListe = FIMANAktienName.ReadListe_Ticker(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            Dim lMarketstackTickerdatei_Pfad = Aktien_Modul.Parameter_Intraday_MarketstackTickerdatei_Pfad_laden
            ' This second assignment replaces the list read from the database, so only the tickers
            ' from the ticker file are requested. The file reader is given the exchange suffix
            ' with a leading dot.
            wpListe = FIMANAktienName.ReadListe_Ticker_aus_Datei(lMarketstackTickerdatei_Pfad, "." & lMarketstackExchange)
            If wpListe.Count > 0 Then
                For Each lWP As FIMANAktienName In wpListe
                    ' Entries whose ticker is "-" are skipped and cost no request.
                    If Not lWP.TICKER = "-" Then
                        'Die eigentliche Abfrage
                        Dim lAbfrage As String = lWP.TICKER & "." & lMarketstackExchange
                        ' Each ticker is a separate request to the "/latest" endpoint and counts
                        ' against the monthly usage limit checked below.
                        Dim Url As String = FIMANMandant.GHomepage.MarketstackKursService & "/latest" & "?access_key=" & lMarketstackAccessKey.ToString & "&symbols=" & lAbfrage
                        lMax = lMax + 1
                        Dim Json_Liste_V2 = Internet_Modul.Internet_Readfile(Url)
                        'Prüfung auf Auslastung
                        If Not InStr(1, Json_Liste_V2, "Your monthly usage limit has been reached. Please upgrade your Subscription Plan.") > 0 Then
                            'Prüfung auf Verfügbarkeit
                            If Helper.DataInService(Json_Liste_V2) Then
                                'Prüfung auf Daten
                                If InStr(Json_Liste_V2, "es gibt keine Daten") = 0 Then
                                    'Verarbeitung Json
                                    'NEU seit 29.05.2020
                                    Dim ser As New JavaScriptSerializer
                                    ' JavaScriptSerializer throws on malformed JSON. That
                                    ' exception reaches the outer Catch, which stops the remaining
                                    ' tickers and resets MarketstackKursDownload_Max to 1.
                                    Dim dict = ser.Deserialize(Of Dictionary(Of String, Object))(Json_Liste_V2)
                                    If Not IsNothing(dict) Then
                                        Dim AktienKursListeTemp As New List(Of FIMANAktienKurs)
                                        ' Only the entries under the top-level "data" key become
                                        ' quotes.
                                        AktienKursListeTemp = RecourseDict(dict, 0)
                                        If AktienKursListeTemp.Count > 0 Then
                                            For Each L_Kurs In AktienKursListeTemp
                                                AktienListe.Add(L_Kurs)
                                            Next
                                        End If
                                    Else
                                        ' A reply that deserializes to Nothing, such as the
                                        ' literal null, counts as the service being unavailable
                                        ' and resets the stored download amount to 1.
                                        Dim lErgebnis As Integer = INIFile.Schreiben("Aktien", "MarketstackKursDownload_Max", Str(1), 0)
                                        Aktien_Modul.Hauptprotokoll_anzeigen("Download Kurse", Protokoll, " Der Kurs-Service steht online nicht zur Verfügung.", AgentenSpeakIcons.Fehler)
                                    End If
                                Else
                                    Aktien_Modul.Hauptprotokoll_anzeigen("Download Kurse", Protokoll, " Es wurden keine Kurse gefunden", AgentenSpeakIcons.Fehler)
                                End If
                            Else
                                Aktien_Modul.Hauptprotokoll_anzeigen("Download Kurse", Protokoll, "    Es gibt keine MarketstackKurs-Daten für " & lAbfrage & " (" & lWP.AKTIE & ")", AgentenSpeakIcons.Achtung)
                            End If
                        Else
                            ' The loop goes on after this, so every remaining ticker is still
                            ' requested and logs the same limit message.
                            Aktien_Modul.Hauptprotokoll_anzeigen("Download Kurse", Protokoll, "    Das monatl. Limit wurde erreicht: " & lAbfrage & " (" & lWP.AKTIE & ")", AgentenSpeakIcons.Achtung)
                        End If
                    End If
                Next
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("Download Kurse", Protokoll, " Es gibt keine Ticker-Liste.", AgentenSpeakIcons.Achtung)
            End If
        Catch ex As Exception
            ' Any exception ends the whole ticker loop, but the quotes collected so far are still
            ' returned.
            Dim lMax As Integer = INIFile.Schreiben("Aktien", "MarketstackKursDownload_Max", Str(1), 0)
            Fehler.Anzeige("ERROR", "MarketstackDownload:Download", ex.Message, True, True, False)
        End Try
        Return AktienListe
    End Function

    ''' <summary>
    ''' Reads only the top-level keys and does not descend. A "data" value that is neither an object
    ''' nor a string, which is how a JSON array arrives (as ArrayList), produces one quote per
    ''' element. All other keys add nothing.
    ''' </summary>
    Public Shared Function RecourseDict(ByVal d As Dictionary(Of String, Object), ByVal depth As Integer) As List(Of FIMANAktienKurs)
        Dim AktienListe As New List(Of FIMANAktienKurs)
        Try
            For Each key In d.Keys
                Dim line = New String(vbTab, depth)
                If TypeOf d(key) Is Dictionary(Of String, Object) Then
                    Console.WriteLine("{")
                ElseIf TypeOf d(key) Is String Then
                ElseIf TypeOf d(key) Is ArrayList() Then
                ElseIf key = "data" Then
                    ' Each element must be an object, and every key read below must exist.
                    ' Otherwise the exception is caught at the end, and the quotes parsed before
                    ' it are returned.
                    For Each item2 As Dictionary(Of String, Object) In d(key)
                        Dim AktienKurs As New FIMANAktienKurs
                        AktienKurs.SQLServer = FIMANDatenbank.GSQLServer
                        AktienKurs.NR = 0
                        AktienKurs.AKTIENFIRMA = ""
                        AktienKurs.TICKER = WertCheck(item2("symbol")).ToString
                        ' The decimal point is turned into a comma before conversion, e.g.
                        ' "123.45" is passed as "123,45".
                        AktienKurs.KursClose = HelperModul.ConvertToDouble(WertCheck(item2("close")).ToString.Replace(".", ","))
                        AktienKurs.KursOpen = HelperModul.ConvertToDouble(WertCheck(item2("open")).ToString.Replace(".", ","))
                        AktienKurs.KursHigh = HelperModul.ConvertToDouble(WertCheck(item2("high")).ToString.Replace(".", ","))
                        AktienKurs.KursLow = HelperModul.ConvertToDouble(WertCheck(item2("low")).ToString.Replace(".", ","))
                        AktienKurs.Eurofaktor = 1
                        AktienKurs.SPLITTINGFAKTOR = HelperModul.ConvertToDouble(WertCheck(item2("split_factor")).ToString.Replace(".", ","))
                        AktienKurs.KursArt = 0
                        AktienKurs.Umsatz = HelperModul.ConvertToDouble(WertCheck(item2("volume")).ToString.Replace(".", ","))
                        ' KursArt is set to 0 just above, so only the daily branch runs. Case 1
                        ' would add the "Uhrzeit" value as minutes to the date.
                        Select Case AktienKurs.KursArt
                            Case 0
                                'Daily
                                AktienKurs.KursDatum = HelperModul.ConvertToDate(WertCheck(item2("date")).ToString)
                            Case 1
                                'Intraday
                                AktienKurs.KursDatum = HelperModul.ConvertToDate(WertCheck(item2("date")).ToString).AddMinutes(HelperModul.ConvertToDouble(item2("Uhrzeit").ToString))
                            Case Else
                                AktienKurs.KursDatum = HelperModul.ConvertToDate(WertCheck(item2("date")).ToString)
                        End Select
                        ' DATUM holds the OLE Automation form: whole days since 30 Dec 1899, with
                        ' the time of day as the fraction, e.g. noon adds 0.5.
                        AktienKurs.DATUM = AktienKurs.KursDatum.ToOADate
                        AktienKurs.Waehrung = ""
                        AktienKurs.ISIN = ""
                        AktienKurs.WKN = ""
                        ' The exchange is stored twice, in Info and in exchange.
                        AktienKurs.Info = WertCheck(item2("exchange")).ToString
                        AktienKurs.UID = ""
                        AktienKurs.PROVIDER = "Marketstack-Kurs"
                        AktienKurs.adj_high = HelperModul.ConvertToDouble(WertCheck(item2("adj_high")).ToString.Replace(".", ","))
                        AktienKurs.adj_low = HelperModul.ConvertToDouble(WertCheck(item2("adj_low")).ToString.Replace(".", ","))
                        AktienKurs.adj_close = HelperModul.ConvertToDouble(WertCheck(item2("adj_close")).ToString.Replace(".", ","))
                        AktienKurs.adj_open = HelperModul.ConvertToDouble(WertCheck(item2("adj_open")).ToString.Replace(".", ","))
                        AktienKurs.adj_volume = HelperModul.ConvertToDouble(WertCheck(item2("adj_volume")).ToString.Replace(".", ","))
                        AktienKurs.dividend = HelperModul.ConvertToDouble(WertCheck(item2("dividend")).ToString.Replace(".", ","))
                        AktienKurs.exchange = WertCheck(item2("exchange")).ToString
                        AktienListe.Add(AktienKurs)
                    Next
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "MarketstackDownload:RecourseDict", ex.Message, True, True, False)
        End Try
        Return AktienListe
    End Function


    ''' <summary>
    ''' Maps a JSON null (Nothing) to an empty string so the following ToString calls do not throw.
    ''' A missing key still throws in the dictionary lookup before this is reached.
    ''' </summary>
    Public Shared Function WertCheck(Wert As Object) As String
        If Not IsNothing(Wert) Then
            Return Wert
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Writes the quotes to a file named by today's date in yyyyMMdd form with ".txt" added.
    ''' Returns True only when the header and all rows were written.
    ''' </summary>
    Public Shared Function Speichern(ByVal AktienKursListe As List(Of FIMANAktienKurs)) As Boolean
        Speichern = False
        Dim lPfad = Help.Datum_Wandler(Aktien_Modul.Parameter_Intraday_Marketstack_Pfad_laden())
        Try
            Dim lDateiname = Format(Now, "yyyyMMdd") & ".txt"
            ' Without a configured path the file goes to the client's own-files folder.
            If lPfad = "" Then lPfad = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien)
            ' A file of the same day is deleted first, so a second run that day replaces it
            ' instead of appending to it.
            If DB_allg_Modul.FileExist(Helper.QualifyPath(lPfad) & lDateiname) Then File.Delete(Helper.QualifyPath(lPfad) & lDateiname)
            If Not DB_allg_Modul.FileExist(Helper.QualifyPath(lPfad) & lDateiname) Then
                Dim lDatei = Helper.QualifyPath(lPfad) & lDateiname
                File.AppendAllText(lDatei, "Marketstack2021" & Environment.NewLine)
                File.AppendAllText(lDatei, "symbol" & ";" _
                                                   & "date" & ";" _
                                                   & "exchange" & ";" _
                                                   & "open" & ";" _
                                                   & "high" & ";" _
                                                   & "low" & ";" _
                                                   & "close" & ";" _
                                                   & "volume" & ";" _
                                                   & "adj_high" & ";" _
                                                   & "adj_low" & ";" _
                                                   & "adj_close" & ";" _
                                                   & "adj_open" & ";" _
                                                   & "adj_volume" & ";" _
                                                   & "split_factor" & ";" _
                                                   & "dividend" & ";" _
                                                   & "leer" _
                                                   & Environment.NewLine)

                For Each lKurs In AktienKursListe
                    Dim lAktienKurs = ""
                    ' If building a row throws, e.g. on a Nothing exchange, lAktienKurs stays ""
                    ' and an empty line is written in its place.
                    Try
                        lAktienKurs = lKurs.TICKER & ";" _
                                       & CStr(lKurs.KursDatum.ToShortDateString) & ";" _
                                       & CStr(lKurs.exchange.Trim) & ";" _
                                       & CStr(lKurs.KursOpen.ToString) & ";" _
                                       & CStr(lKurs.KursHigh.ToString) & ";" _
                                       & CStr(lKurs.KursLow.ToString) & ";" _
                                       & CStr(lKurs.KursClose.ToString) & ";" _
                                       & CStr(lKurs.Umsatz.ToString) & ";" _
                                       & CStr(lKurs.adj_high.ToString) & ";" _
                                       & CStr(lKurs.adj_low.ToString) & ";" _
                                      & CStr(lKurs.adj_close.ToString) & ";" _
                                      & CStr(lKurs.adj_open.ToString) & ";" _
                                      & CStr(lKurs.adj_volume.ToString) & ";" _
                                      & CStr(lKurs.split_factor.ToString) & ";" _
                                      & CStr(lKurs.dividend.ToString) & ";"
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "MarketstackDownload:Speichern2", ex.Message, True, True, False)
                    End Try
                    ' Line breaks are removed so each quote stays on exactly one line of the file.
                    lAktienKurs = Help.HTML_Wandler(lAktienKurs).Replace(vbLf, "").Replace(vbCr, "")
                    File.AppendAllText(lDatei, lAktienKurs & Environment.NewLine)
                Next
                Speichern = True
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "MarketstackDownload:Speichern", ex.Message, True, True, False)
        End Try
    End Function

    ''' <summary>
    ''' Fixed symbols in ticker.exchange form joined by commas. They do not depend on the ticker
    ''' file.
    ''' </summary>
    Public Shared Function AktienWert_Ermitteln() As String
        Return "CBK.XETRA" & "," & "DBK.XETRA" & "," & "SAP.XETRA"

    End Function

End Class


End Namespace
