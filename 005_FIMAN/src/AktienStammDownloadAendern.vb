Imports System.Web.Script.Serialization

Public Class AktienStammDownloadAendern

    ''' <summary>
    ''' Imports changed shares for the date in StartID and returns the parsed list. On an exception
    ''' the list is still returned, holding whatever was parsed before the failure.
    ''' </summary>
    Shared Function Download(StartID As Integer, LSQLServer As SQLDatenbank, Protokoll As FIMANProtokoll, LvGitter_ImportListe As ListView) As List(Of FIMANAktienName)
        Dim gAktienliste As New List(Of FIMANAktienName)
        Try
            ' Batch size for the request, default 50. It grows by one after each non-empty import
            ' and drops to 1 after any exception.
            Dim _Max_Aktienliste As Integer = INIFile.Auslesen("Aktien", "AktienStammDownloadAendern_Max", 50, 0)
            ' StartID is an OLE Automation date serial. Only year, month and day are used, so any
            ' time fraction is ignored. Start and year are always the same year.
            Dim strStartYear As String = Format(Date.FromOADate(StartID), "yyyy")
            Dim strYear As String = Format(Date.FromOADate(StartID), "yyyy")
            ' "MM" and "dd" pad to two digits, so the query sends e.g. month=03&day=05.
            Dim strMonth As String = Format(Date.FromOADate(StartID), "MM")
            Dim strDay As String = Format(Date.FromOADate(StartID), "dd")
            Dim strRequstUrl As String = FIMANMandant.GHomepage.AktienService & "?start=" & strStartYear & "&year=" & strYear & "&month=" & strMonth & "&day=" & strDay & "&format=json&num=" & _Max_Aktienliste.ToString & "&neu=y"
            Dim strRawJSON As String = Internet_Modul.Internet_Readfile(strRequstUrl)
            If Helper.DataInService(strRawJSON) Then
                If strRawJSON <> "" Then
                    ' The service answers "no data" with this plain text instead of JSON. Checking
                    ' it before deserializing keeps that text away from the parser, which would
                    ' throw and reset the batch size.
                    If InStr(strRawJSON, "es gibt keine Daten") = 0 Then
                        ' Example: 50 becomes 51. This is only saved further down, when at least
                        ' one share was parsed.
                        _Max_Aktienliste = _Max_Aktienliste + 1
                        Dim ser = New JavaScriptSerializer()
                        Dim data = ser.Deserialize(Of Dictionary(Of String, Object))(strRawJSON)
                        If Not IsNothing(data) Then
                            ' RecourseDict returns the shares it read before any parse error, so
                            ' this list can be shorter than the response.
                            gAktienliste = RecourseDict(data, 0)
                            If gAktienliste.Count > 0 Then
                                Dim lcvd_Loschen As Integer = 0
                                For Each _Item As FIMANAktienName In gAktienliste
                                    Dim clsAktie As New FIMANAktienName
                                    ' The search key gets the same truncation and conversion as
                                    ' the ISIN stored below, so it matches what an earlier run
                                    ' saved.
                                    Dim _SuchtextWert As String = Help.HTML_Wandler(Left(_Item.ISIN, 30))
                                    If clsAktie.ReadSuchtext(_SuchtextWert, LSQLServer, FIMANMandant.GMandant) = True Then
                                    Else
                                    End If

                                    ' Left returns "" for Nothing, so missing values are stored as
                                    ' empty strings. The lengths cap each field before conversion.
                                    clsAktie.AKTIE = Help.HTML_Wandler(Left(_Item.AKTIE, 255))
                                    clsAktie.INFO = Help.HTML_Wandler(Left(_Item.INFO, 255))
                                    clsAktie.AKTIENART = _Item.AKTIENART
                                    clsAktie.ISIN = Help.HTML_Wandler(Left(_Item.ISIN, 30))
                                    clsAktie.WKN = Help.HTML_Wandler(Left(_Item.WKN, 30))
                                    clsAktie.TICKER = Help.HTML_Wandler(Left(_Item.TICKER, 30))
                                    clsAktie.KennungWikipedia = Help.HTML_Wandler(Left(_Item.KennungWikipedia, 100))
                                    clsAktie.SPLITTINGFAKTOR = _Item.SPLITTINGFAKTOR
                                    clsAktie.SEGMENT = Help.HTML_Wandler(Left(_Item.SEGMENT, 50))
                                    clsAktie.SEGMENT2 = Help.HTML_Wandler(Left(_Item.SEGMENT2, 50))
                                    clsAktie.SEGMENT3 = Help.HTML_Wandler(Left(_Item.SEGMENT3, 50))
                                    clsAktie.LOESCHSCHUTZ = _Item.LOESCHSCHUTZ
                                    clsAktie.WWW = Left(_Item.WWW, 255)
                                    clsAktie.IntradayConsorsbank = Help.HTML_Wandler(Left(_Item.IntradayConsorsbank, 255))
                                    clsAktie.IntradayYahoo = Help.HTML_Wandler(Left(_Item.IntradayYahoo, 255))
                                    clsAktie.WAEHRUNG = Help.HTML_Wandler(Left(_Item.WAEHRUNG, 3))
                                    clsAktie.UID = Help.HTML_Wandler(Left(_Item.UID, 50))
                                    ' The maximum length for notes depends on the connected
                                    ' database, not a fixed number.
                                    clsAktie.ANMERKUNGEN = Left(_Item.ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer))
                                    clsAktie.CASHFLOW = Help.HTML_Wandler(Left(_Item.CASHFLOW, 15))
                                    clsAktie.GEWINN = Help.HTML_Wandler(Left(_Item.GEWINN, 15))
                                    clsAktie.SPEKULATION = Help.HTML_Wandler(Left(_Item.SPEKULATION, 30))
                                    clsAktie.DIVIDENDE = Help.HTML_Wandler(Left(_Item.DIVIDENDE, 15))
                                    clsAktie.STREUBESITZ = Help.HTML_Wandler(Left(_Item.STREUBESITZ, 15))
                                    clsAktie.STAMMKAPITAL = Help.HTML_Wandler(Left(_Item.STAMMKAPITAL, 15))
                                    clsAktie.BOERSENWERT = Help.HTML_Wandler(Left(_Item.BOERSENWERT, 15))
                                    clsAktie.MARKTKAPITALISIERUNG = Help.HTML_Wandler(Left(_Item.MARKTKAPITALISIERUNG, 15))
                                    clsAktie.NETTOKONZERNUMSATZ = Help.HTML_Wandler(Left(_Item.NETTOKONZERNUMSATZ, 15))
                                    clsAktie.BUCHWERT = Help.HTML_Wandler(Left(_Item.BUCHWERT, 15))
                                    clsAktie.UMSATZTEXT = Help.HTML_Wandler(Left(_Item.UMSATZTEXT, 100))
                                    clsAktie.EMISSIONSJAHR = Left(_Item.EMISSIONSJAHR, 10)
                                    clsAktie.HVLAST = Help.HTML_Wandler(Left(_Item.HVLAST, 10))
                                    clsAktie.HVNEXT = Help.HTML_Wandler(Left(_Item.HVNEXT, 10))
                                    clsAktie.AUSGABEAUFSCHLAG = Help.HTML_Wandler(Left(_Item.AUSGABEAUFSCHLAG, 5))
                                    clsAktie.ZUSCHL_VERW = Help.HTML_Wandler(Left(_Item.ZUSCHL_VERW, 20))

                                    ' NR is never copied from the downloaded item. Only the ISIN
                                    ' lookup above can set it, so the local record decides between
                                    ' update and insert.
                                    If clsAktie.NR > 0 Then
                                        If Aktien_Modul.AktienStamm_aendern(clsAktie, LSQLServer) Then
                                            Hauptprotokoll_anzeigen("AktienStammDownloadAendern", Protokoll, " (" & clsAktie.NR.ToString & ") " & clsAktie.AKTIE & " wurde geändert", AgentenSpeakIcons.INFORMATION)
                                        Else
                                            Hauptprotokoll_anzeigen("AktienStammDownloadAendern", Protokoll, "Fehler: (" & clsAktie.NR.ToString & ") " & clsAktie.AKTIE & " konnte nicht geändert werden", AgentenSpeakIcons.ERRORS)
                                        End If
                                    Else
                                        If Aktien_Modul.AktienStamm_schreiben(clsAktie, LSQLServer) Then
                                            Hauptprotokoll_anzeigen("AktienStammDownloadAendern", Protokoll, " sichere (" & clsAktie.NR.ToString & ") " & clsAktie.AKTIE, AgentenSpeakIcons.INFORMATION)
                                        Else
                                            Hauptprotokoll_anzeigen("AktienStammDownloadAendern", Protokoll, " konnte (" & clsAktie.NR.ToString & ") " & clsAktie.AKTIE & " nicht sichern", AgentenSpeakIcons.ERRORS)
                                        End If
                                    End If
                                Next

                                ' The import marker is the current time as an OA date. ToString
                                ' uses the current culture, so the decimal separator depends on
                                ' the machine.
                                Dim LAktuelleWoche As String = Now().ToOADate.ToString()
                                ' Recorded once after the loop, even if single updates or inserts
                                ' failed.
                                Aktien_Modul.Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "AktienStammV1aendern", LAktuelleWoche, True, LSQLServer, 2)

                                ' Persisting here means the larger batch is only used after a run
                                ' that delivered shares.
                                Dim rc As Integer = INIFile.Schreiben("Aktien", "AktienStammDownloadAendern_Max", _Max_Aktienliste, 0)
                            End If
                        End If
                    Else
                        Hauptprotokoll_anzeigen("AktienStammDownloadAendern", Protokoll, " Es wurden keine Stammdaten gefunden", AgentenSpeakIcons.HINWEIS)
                    End If
                Else
                    Hauptprotokoll_anzeigen("AktienStammDownloadAendern", Protokoll, " Es wurden keine Stammdaten gefunden", AgentenSpeakIcons.HINWEIS)
                End If
            Else
                Hauptprotokoll_anzeigen("AktienStammDownloadAendern", Protokoll, " Es gibt keine AktienStamm-Daten.", AgentenSpeakIcons.INFORMATION)
            End If
        Catch ex As Exception
            ' Any failure, including a malformed response, resets the batch to 1 so the next run
            ' asks for a single record.
            Dim rc As Integer = INIFile.Schreiben("Aktien", "AktienStammDownloadAendern_Max", Str(1), 0)
            Fehler.Anzeige("ERROR", "AktienStammDownloadAendern", ex, ex.Message, True, True, False)
        End Try
        Return gAktienliste
    End Function

    ''' <summary>
    ''' Returns True when the lookup with an empty search text yields an object, otherwise False.
    ''' </summary>
    Shared Function AktienStamm_suchen(LSQLServer As SQLDatenbank, clsAktie As FIMANAktienName) As Boolean
        AktienStamm_suchen = False
        Dim clsAktienName As New FIMANAktienName
        clsAktienName = Aktienname_readSuchtext("", LSQLServer)
        If clsAktienName IsNot Nothing Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Expected shape: an object whose values are arrays, each element an object whose values are
    ''' share objects. A value of another type throws on the cast in the For Each. A missing key, or
    ''' a JSON null read with ToString, also throws. Either way the error is logged and the shares
    ''' read so far are returned.
    ''' </summary>
    Public Shared Function RecourseDict(d As Dictionary(Of String, Object), depth As Integer) As List(Of FIMANAktienName)
        Dim _Liste As New List(Of FIMANAktienName)
        Try
            For Each de As ArrayList In d.Values
                Dim indent As String = New String(vbTab, depth)
                For Each v As Dictionary(Of String, Object) In de
                    For Each AktienItem As Dictionary(Of String, Object) In v.Values
                        Dim _AktienName As New FIMANAktienName
                        ' The service ID lands in NR here, but Download does not use it.
                        _AktienName.NR = HelperModul.ConvertToInteger(AktienItem("ID").ToString)
                        _AktienName.AKTIE = Help.HTML_Wandler(AktienItem("Aktie").ToString)
                        _AktienName.INFO = Help.HTML_Wandler(AktienItem("Info").ToString)
                        _AktienName.AKTIENART = HelperModul.ConvertToInteger(AktienItem("Aktienart").ToString)
                        _AktienName.ISIN = AktienItem("ISIN").ToString
                        _AktienName.KennungWikipedia = AktienItem("KennungWikipedia").ToString
                        _AktienName.WKN = AktienItem("WKN").ToString
                        _AktienName.TICKER = AktienItem("Ticker").ToString
                        _AktienName.SPLITTINGFAKTOR = HelperModul.ConvertToInteger(AktienItem("Splittingfaktor").ToString)
                        _AktienName.SEGMENT = Help.HTML_Wandler(AktienItem("Segment").ToString)
                        _AktienName.SEGMENT2 = Help.HTML_Wandler(AktienItem("Segment2").ToString)
                        _AktienName.SEGMENT3 = Help.HTML_Wandler(AktienItem("Segment3").ToString)
                        _AktienName.LOESCHSCHUTZ = HelperModul.ConvertToBoolean(AktienItem("Loeschschutz").ToString)
                        _AktienName.WWW = AktienItem("WWW").ToString
                        _AktienName.UID = AktienItem("UID").ToString
                        _AktienName.IntradayConsorsbank = AktienItem("IntradayConsorsbank").ToString
                        _AktienName.IntradayYahoo = AktienItem("IntradayYahoo").ToString
                        _AktienName.WAEHRUNG = AktienItem("WAEHRUNG").ToString
                        _AktienName.ANMERKUNGEN = AktienItem("ANMERKUNGEN").ToString
                        _AktienName.CASHFLOW = AktienItem("CASHFLOW").ToString
                        _AktienName.GEWINN = AktienItem("GEWINN").ToString
                        _AktienName.SPEKULATION = AktienItem("SPEKULATION").ToString
                        _AktienName.DIVIDENDE = AktienItem("DIVIDENDE").ToString
                        _AktienName.STREUBESITZ = AktienItem("STREUBESITZ").ToString
                        _AktienName.STAMMKAPITAL = AktienItem("STAMMKAPITAL").ToString
                        _AktienName.BOERSENWERT = AktienItem("BOERSENWERT").ToString
                        _AktienName.MARKTKAPITALISIERUNG = AktienItem("MARKTKAPITALISIERUNG").ToString
                        _AktienName.NETTOKONZERNUMSATZ = AktienItem("NETTOKONZERNUMSATZ").ToString
                        _AktienName.BUCHWERT = AktienItem("BUCHWERT").ToString
                        _AktienName.UMSATZTEXT = Help.HTML_Wandler(AktienItem("UMSATZTEXT").ToString)
                        _AktienName.EMISSIONSJAHR = AktienItem("EMISSIONSJAHR").ToString
                        _AktienName.HVLAST = AktienItem("HVLAST").ToString
                        _AktienName.HVNEXT = AktienItem("HVNEXT").ToString
                        _AktienName.AUSGABEAUFSCHLAG = AktienItem("AUSGABEAUFSCHLAG").ToString
                        _AktienName.ZUSCHL_VERW = AktienItem("ZUSCHL_VERW").ToString
                        _Liste.Add(_AktienName)
                    Next
                Next
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RecourseDict", ex, ex.Message, True, True, False)
        End Try
        Return _Liste
    End Function

End Class
