Imports System.Web.Script.Serialization 'JavaScriptSerializer

Public Class AktienStammDownload
    Public Shared Function Download(ByVal StartID As Integer, ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView) As List(Of FIMANAktienName)
        ' Downloads one batch starting at StartID, saves rows whose name is not already stored,
        ' and records the next start position. Returns the rows as parsed, untrimmed, including
        ' ones skipped or already present.
        Dim l_ListX As New List(Of FIMANAktienName)
        Try
            ' Batch size comes from the INI file with a default of 50. The same key is rewritten
            ' below to grow or reset the batch.
            Dim Limit As Integer = INIFile.Auslesen("Aktien", "AktienStammDownload_Max", 50, 0)

            Dim LoadText As String = FIMANMandant.GHomepage.AktienService + "?start=" + StartID.ToString + "&format=json&num=" + Limit.ToString
            Dim File As String = Internet_Modul.Internet_Readfile(LoadText)
            If Helper.DataInService(File) = True Then
                ' Only stored after a non-empty batch, so each such run asks for one row more than
                ' the last, e.g. 50 becomes 51.
                Limit += 1
                Dim l_serializer As New JavaScriptSerializer
                Dim varDictionary As Dictionary(Of String, Object) = l_serializer.Deserialize(Of Dictionary(Of String, Object))(File)
                If IsNothing(varDictionary) = False Then
                    ' RecourseDict catches its own errors, so a malformed reply yields an empty or
                    ' partial list instead of an exception here.
                    l_ListX = RecourseDict(varDictionary, 0)
                    If l_ListX.Count > 0 Then
                        Dim MaxID As Integer = 0
                        For Each Zeile As FIMANAktienName In l_ListX
                            Dim ClsModel As New FIMANAktienName

                            ClsModel.NR = Zeile.NR
                            ' Lengths are cut to the database column sizes before saving.
                            ClsModel.AKTIE = HTML_Wandler(Left(Zeile.AKTIE, 255))                               '(Bezeichnung) wird in DB als Aktie gespeichert
                            ClsModel.INFO = HTML_Wandler(Left(Zeile.INFO, 255))
                            ClsModel.AKTIENART = Zeile.AKTIENART
                            ClsModel.ISIN = HTML_Wandler(Left(Zeile.ISIN, 30))
                            ClsModel.WKN = HTML_Wandler(Left(Zeile.WKN, 30))
                            ClsModel.TICKER = HTML_Wandler(Left(Zeile.TICKER, 30))
                            ClsModel.SPLITTINGFAKTOR = Zeile.SPLITTINGFAKTOR
                            ClsModel.SEGMENT = HTML_Wandler(Left(Zeile.SEGMENT, 50))
                            ClsModel.SEGMENT2 = HTML_Wandler(Left(Zeile.SEGMENT2, 50))
                            ClsModel.SEGMENT3 = HTML_Wandler(Left(Zeile.SEGMENT3, 50))
                            ClsModel.LOESCHSCHUTZ = Zeile.LOESCHSCHUTZ
                            ClsModel.WWW = Left(Zeile.WWW, 255)
                            ClsModel.IntradayConsorsbank = HTML_Wandler(Left(Zeile.IntradayConsorsbank, 255))
                            ClsModel.IntradayYahoo = HTML_Wandler(Left(Zeile.IntradayYahoo, 255))
                            ClsModel.WAEHRUNG = HTML_Wandler(Left(Zeile.WAEHRUNG, 255))
                            ' These two fields are always stored blank, whatever the service
                            ' delivers.
                            ClsModel.SUCHNAME = ""
                            ClsModel.TICKER2 = ""
                            ' This column's limit is read from the database rather than fixed
                            ' here.
                            ClsModel.ANMERKUNGEN = HTML_Wandler(Left(Zeile.ANMERKUNGEN, MaxLaenge_Nachrichtenfeld(LSQLServer)))
                            ClsModel.CASHFLOW = HTML_Wandler(Left(Zeile.CASHFLOW, 15))
                            ClsModel.GEWINN = HTML_Wandler(Left(Zeile.GEWINN, 15))
                            ClsModel.SPEKULATION = HTML_Wandler(Left(Zeile.SPEKULATION, 30))
                            ClsModel.DIVIDENDE = HTML_Wandler(Left(Zeile.DIVIDENDE, 15))
                            ClsModel.STREUBESITZ = HTML_Wandler(Left(Zeile.STREUBESITZ, 15))
                            ClsModel.STAMMKAPITAL = HTML_Wandler(Left(Zeile.STAMMKAPITAL, 15))
                            ClsModel.BOERSENWERT = HTML_Wandler(Left(Zeile.BOERSENWERT, 15))
                            ClsModel.MARKTKAPITALISIERUNG = HTML_Wandler(Left(Zeile.MARKTKAPITALISIERUNG, 15))
                            ClsModel.NETTOKONZERNUMSATZ = HTML_Wandler(Left(Zeile.NETTOKONZERNUMSATZ, 15))
                            ClsModel.BUCHWERT = HTML_Wandler(Left(Zeile.BUCHWERT, 15))
                            ClsModel.UMSATZTEXT = HTML_Wandler(Left(Zeile.UMSATZTEXT, 100))
                            ClsModel.KennungWikipedia = HTML_Wandler(Left(Zeile.KennungWikipedia, 100))
                            ClsModel.EMISSIONSJAHR = Left(Zeile.EMISSIONSJAHR, 10)
                            ClsModel.HVLAST = HTML_Wandler(Left(Zeile.HVLAST, 10))
                            ClsModel.HVNEXT = HTML_Wandler(Left(Zeile.HVNEXT, 10))
                            ClsModel.AUSGABEAUFSCHLAG = HTML_Wandler(Left(Zeile.AUSGABEAUFSCHLAG, 5))
                            ClsModel.ZUSCHL_VERW = HTML_Wandler(Left(Zeile.ZUSCHL_VERW, 20))
                            ' Rows without a name are neither saved nor logged, and their NR does
                            ' not move the next start position.
                            If Zeile.AKTIE <> "" Then
                                ' AktienStamm_suchen passes a lookup error on, so the batch stops
                                ' here without a write attempt.
                                If Not AktienStamm_suchen(LSQLServer, ClsModel) Then
                                    If Aktien_Modul.AktienStamm_schreiben(ClsModel, LSQLServer) = True Then
                                        Aktien_Modul.Hauptprotokoll_anzeigen("AktienStammDownload", Protokoll, " sichere (" + ClsModel.NR.ToString + ") " + ClsModel.AKTIE, AgentenSpeakIcons.Stern)
                                    Else
                                        Aktien_Modul.Hauptprotokoll_anzeigen("AktienStammDownload", Protokoll, " konnte (" + ClsModel.NR.ToString + ") " + ClsModel.AKTIE + " nicht sichern", AgentenSpeakIcons.Warnung)
                                    End If
                                Else
                                    Aktien_Modul.Hauptprotokoll_anzeigen("AktienStammDownload", Protokoll, " (" + ClsModel.NR.ToString + ") " + ClsModel.AKTIE + " ist bereits vorhanden", AgentenSpeakIcons.Stern)
                                End If
                                ' The highest NR among named rows, not the last one, sets the next
                                ' start position.
                                If Zeile.NR > MaxID Then
                                    MaxID = Zeile.NR
                                End If
                            End If
                        Next
                        'für Protokoll
                        MaxID += 1
                        ' Next start is one past the highest NR, e.g. NR 101 to 150 gives "A151".
                        ' If no row had a name, MaxID stays 0 and this becomes "A1".
                        Dim AV1_Daten As String = "A" + MaxID.ToString
                        Aktien_Modul.Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "AktienStammV1", AV1_Daten, True, LSQLServer, 0)
                        'in INI
                        Dim dummy As Integer = INIFile.Schreiben("Aktien", "AktienStammDownload_Max", Limit, 0)
                    End If
                Else
                    ' The reply deserialized to Nothing, so the batch size is reset to 1.
                    Dim dummy As Integer = INIFile.Schreiben("Aktien", "AktienStammDownload_Max", Str(1), 0)        'wenn kein download steht 
                    Aktien_Modul.Hauptprotokoll_anzeigen("AktienStammDownload", Protokoll, " Der AktienStamm-Service steht online nicht zur Verfügung.", AgentenSpeakIcons.Warnung)
                End If
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("AktienStammDownload", Protokoll, " Es gibt keine AktienStamm-Daten.", AgentenSpeakIcons.Stern)
            End If
        Catch ex As Exception
            ' Any failure also resets the batch size to 1. The list already built is still
            ' returned.
            Dim dummy As Integer = INIFile.Schreiben("Aktien", "AktienStammDownload_Max", Str(1), 0)
            Fehler.Anzeige("ERROR", "AktienStammDownload", ex, ex.Message, True, True, False)
        End Try
        Return l_ListX
    End Function
    ''' <summary>
    ''' Any exception is reported and then passed on to the caller.
    ''' </summary>
    Public Shared Function AktienStamm_suchen(ByVal LSQLServer As SQLDatenbank, ByVal clsAktie As FIMANAktienName) As Boolean
        Dim RC As Boolean = False
        Try
            RC = clsAktie.AktienStamm_suchen(LSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_suchen", ex, ex.Message, True, True, False)
            Throw
        End Try
        Return RC
    End Function
    ''' <summary>
    ''' Expects a dictionary whose values are lists of dictionaries, each holding one dictionary per
    ''' stock row. A value of another shape, a missing key or a null field raises an exception. It
    ''' is reported, and only the rows read before it are returned.
    ''' </summary>
    Public Shared Function RecourseDict(ByVal d As Dictionary(Of String, Object), ByVal depth As Integer) As List(Of FIMANAktienName)
        Dim l_ListX As New List(Of FIMANAktienName)
        Try
            For Each kvPair As ArrayList In d.Values
                Dim prefix As String = New String(CChar(vbTab), depth)
                For Each x As Dictionary(Of String, Object) In kvPair
                    For Each Zeile As Dictionary(Of String, Object) In x.Values
                        Dim varAktie As New FIMANAktienName
                        ' ID, Aktienart and Splittingfaktor go through ConvertToInteger.
                        ' Loeschschutz goes through ConvertToBoolean.
                        varAktie.NR = ConvertToInteger(Zeile("ID").ToString)
                        varAktie.AKTIE = HTML_Wandler(Zeile("Aktie").ToString)
                        varAktie.INFO = HTML_Wandler(Zeile("Info").ToString)
                        varAktie.AKTIENART = ConvertToInteger(Zeile("Aktienart").ToString)
                        varAktie.ISIN = Zeile("ISIN").ToString
                        varAktie.WKN = Zeile("WKN").ToString
                        varAktie.TICKER = Zeile("Ticker").ToString
                        varAktie.SPLITTINGFAKTOR = ConvertToInteger(Zeile("Splittingfaktor").ToString)
                        varAktie.SEGMENT = HTML_Wandler(Zeile("Segment").ToString)
                        varAktie.SEGMENT2 = HTML_Wandler(Zeile("Segment2").ToString)
                        varAktie.SEGMENT3 = HTML_Wandler(Zeile("Segment3").ToString)
                        varAktie.LOESCHSCHUTZ = ConvertToBoolean(Zeile("Loeschschutz").ToString)
                        varAktie.WWW = Zeile("WWW").ToString
                        varAktie.UID = Zeile("UID").ToString
                        varAktie.IntradayConsorsbank = Zeile("IntradayConsorsbank").ToString
                        varAktie.IntradayYahoo = Zeile("IntradayYahoo").ToString
                        varAktie.WAEHRUNG = Zeile("WAEHRUNG").ToString
                        varAktie.ANMERKUNGEN = HTML_Wandler(Zeile("ANMERKUNGEN").ToString)
                        varAktie.CASHFLOW = Zeile("CASHFLOW").ToString
                        varAktie.GEWINN = Zeile("GEWINN").ToString
                        varAktie.SPEKULATION = Zeile("SPEKULATION").ToString
                        varAktie.DIVIDENDE = Zeile("DIVIDENDE").ToString
                        varAktie.STREUBESITZ = Zeile("STREUBESITZ").ToString
                        varAktie.STAMMKAPITAL = Zeile("STAMMKAPITAL").ToString
                        varAktie.BOERSENWERT = Zeile("BOERSENWERT").ToString
                        varAktie.MARKTKAPITALISIERUNG = Zeile("MARKTKAPITALISIERUNG").ToString
                        varAktie.NETTOKONZERNUMSATZ = Zeile("NETTOKONZERNUMSATZ").ToString
                        varAktie.BUCHWERT = Zeile("BUCHWERT").ToString
                        varAktie.UMSATZTEXT = HTML_Wandler(Zeile("UMSATZTEXT").ToString)
                        varAktie.KennungWikipedia = HTML_Wandler(Zeile("KennungWikipedia").ToString)
                        varAktie.EMISSIONSJAHR = Zeile("EMISSIONSJAHR").ToString
                        varAktie.HVLAST = Zeile("HVLAST").ToString
                        varAktie.HVNEXT = Zeile("HVNEXT").ToString
                        varAktie.AUSGABEAUFSCHLAG = Zeile("AUSGABEAUFSCHLAG").ToString
                        varAktie.ZUSCHL_VERW = Zeile("ZUSCHL_VERW").ToString
                        l_ListX.Add(varAktie)
                    Next
                Next
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RecourseDict", ex, ex.Message, True, True, False)
        End Try
        Return l_ListX
    End Function
End Class
