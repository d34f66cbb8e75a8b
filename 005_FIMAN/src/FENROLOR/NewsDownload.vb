Imports FIMAN
Imports System.Threading.Thread
Imports System.Web
Imports System.Web.Script.Serialization
Imports ObteNix.Aktien_Modul
Imports ObteNix.DB_allg_Modul
Imports ObteNix.FIMANMandant
Imports ObteNix.FENROLORWebHomepagedaten

Namespace Global.FENROLOR
''' <summary>
''' Serves both as the record of one news item and, through its shared members, as the downloader
''' for the news service.
''' </summary>
Public Class NewsDownload
    Public Property ID As Integer
    Public Property Kennung As String

    ''' <summary>
    ''' Die gekürzte Information.
    ''' </summary>
    ''' <returns></returns>
    Public Property Nachricht As String
    Public Property Quelle As String
    Public Property Titel As String
    Public Property WKN As String
    Public Property ISIN As String
    Public Property Ticker As String

    ''' <summary>
    ''' Datum im format "am 12.07.2021 20:20 Uhr"
    ''' </summary>
    ''' <returns></returns>
    Public Property Datum As Date

    ''' <summary>
    ''' Download der News-Daten.
    ''' </summary>
    ''' <param name="StartID">Sollte immer Null sein.</param>
    ''' <param name="LSQLServer">Die Datenbank</param>
    ''' <param name="Protokoll">Hauptprotokoll</param>
    ''' <param name="LvGitter_ImportListe"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Download(ByVal StartID As Integer, ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, LvGitter_ImportListe As System.Windows.Forms.ListView) As List(Of NewsDownload)
        ' One request fetches up to lMax items starting at StartID, e.g.
        ' "?start=0&format=json&num=50" with the default amount.
        Dim NewsListe As New List(Of NewsDownload)
        Try
            Dim lMax As Integer = INIFile.Auslesen("Aktien", "NewsDownload_Max", 50, 0)   'Downloadmenge
            Dim Url As String = FIMANMandant.GHomepage.NewsService & "?start=" & StartID.ToString & "&format=json&num=" & lMax.ToString
            ' The amount grows only when items arrive. The stored value plus 1, plus another 20
            ' once above 40, capped at 500, is saved back, e.g. 50 becomes 71. After a reset to 1
            ' it rises by one per run until it passes 40.
            lMax = lMax + 1
            Dim Json_Liste_V2 = Internet_Modul.Internet_Readfile(Url)
            ' When the service reports no data, only a log line is written and the stored amount
            ' stays as it is.
            If Helper.DataInService(Json_Liste_V2) Then
                Dim ser As New JavaScriptSerializer
                Dim Dict = ser.Deserialize(Of Dictionary(Of String, Object))(Json_Liste_V2)
                If Dict IsNot Nothing Then
                    NewsListe = RecourseDict(Dict, 0)
                    If NewsListe.Count > 0 Then
                        Dim High_Import_ID As Integer = 0
                        For Each L_news In NewsListe
                            ' All items share the single GT_AktienNews_Daten record, so every
                            ' field must be overwritten before each AktienNews_schreiben.
                            Aktien_Modul.GT_AktienNews_Daten.Anbieter = "FENROLOR.example"
                            Aktien_Modul.GT_AktienNews_Daten.Nachricht = Help.HTML_Wandler_schlechteTags(L_news.Nachricht)
                            Aktien_Modul.GT_AktienNews_Daten.Reserve1 = 0
                            ' The title is cut to 80 characters before tag cleanup, so the stored
                            ' title can end up shorter.
                            Aktien_Modul.GT_AktienNews_Daten.Titel = Help.HTML_Wandler_schlechteTags(Left(L_news.Titel, 80))
                            ' Adds the current time of day to an item date without a time, e.g. a
                            ' date at midnight fetched at 14:30 gets +0.604 days. ToShortTimeString
                            ' drops the seconds. A date that has a time is kept as it is.
                            Aktien_Modul.GT_AktienNews_Daten.Datum = If(L_news.Datum.TimeOfDay = TimeSpan.Zero, L_news.Datum.ToOADate + TimeValue(Now.ToShortTimeString).ToOADate, L_news.Datum.ToOADate)
                            ' The WKN column receives Kennung, cut to 250 characters, not the
                            ' item's WKN.
                            Aktien_Modul.GT_AktienNews_Daten.WKN = Left(L_news.Kennung, 250)
                            Aktien_Modul.GT_AktienNews_Daten.Link = L_news.Quelle
                            Aktien_Modul.GT_AktienNews_Daten.ISIN = L_news.ISIN
                            Aktien_Modul.GT_AktienNews_Daten.Guid = L_news.ID.ToString
                            Aktien_Modul.GT_AktienNews_Daten.Gelesen = False

                            ' Items whose text fields are all empty are neither saved nor counted
                            ' for the highest ID. The ID alone does not count.
                            If L_news.Kennung <> "" Or L_news.Nachricht <> "" Or L_news.WKN <> "" Or
                               L_news.ISIN <> "" Or L_news.Titel <> "" Or L_news.Ticker <> "" Then
                                If Aktien_Modul.AktienNews_schreiben(LSQLServer) Then
                                    Aktien_Modul.Hauptprotokoll_anzeigen("Download News", Protokoll, " sichere (" & Aktien_Modul.GT_AktienNews_Daten.Anbieter & ":" & Format(Date.FromOADate(Aktien_Modul.GT_AktienNews_Daten.Datum), "dd.MM.yyyy") & ") " & Help.HTML_Wandler(Aktien_Modul.GT_AktienNews_Daten.Titel), AgentenSpeakIcons.Achtung)
                                End If
                                ' The highest ID rises even when writing the item fails.
                                If L_news.ID > High_Import_ID Then High_Import_ID = L_news.ID
                            End If
                        Next
                        ' The marker is one above the highest imported ID, e.g. IDs up to 150 give
                        ' "N151".
                        High_Import_ID += 1
                        Dim WertpapierMNR = "N" & High_Import_ID.ToString
                        Aktien_Modul.Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "NachrichtenV2", WertpapierMNR, True, LSQLServer, 0)
                        If lMax > 40 Then lMax = lMax + 20
                        If lMax > 500 Then lMax = 500
                        Dim lErgebnis As Integer = INIFile.Schreiben("Aktien", "NewsDownload_Max", lMax, 0)
                    End If
                Else
                    Dim lErgebnis As Integer = INIFile.Schreiben("Aktien", "NewsDownload_Max", Str(1), 0)
                    Aktien_Modul.Hauptprotokoll_anzeigen("Download News", Protokoll, " Der News-Service steht online nicht zur Verfügung.", AgentenSpeakIcons.Fehler)
                End If
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("Download News", Protokoll, " Es gibt keine News-Daten.", AgentenSpeakIcons.Achtung)
            End If
        Catch ex As Exception
            Dim lMax As Integer = INIFile.Schreiben("Aktien", "NewsDownload_Max", Str(1), 0)
            Fehler.Anzeige("ERROR", "download-News", ex.Message, True, True, False)
        End Try
        Return NewsListe
    End Function

    ''' <summary>
    ''' Expects top-level values that are arrays of objects, whose values are in turn objects
    ''' describing one news item each.
    ''' </summary>
    Public Shared Function RecourseDict(ByVal d As Dictionary(Of String, Object), ByVal depth As Integer) As List(Of NewsDownload)
        Dim NewsListe As New List(Of NewsDownload)
        Try
            For Each key In d.Values
                ' A top-level value that is not an ArrayList fails this cast, and the outer Catch
                ' ends parsing with the items found so far.
                Dim a As ArrayList = key
                Dim line = New String(ControlChars.Tab, depth)
                Try
                    For Each item In a
                        Dim item_Dict As Dictionary(Of String, Object) = item
                        Try
                            For Each item2 In item_Dict.Values
                                Dim item_Dict2 As Dictionary(Of String, Object) = item2
                                Dim News As NewsDownload = New NewsDownload
                                ' Objects with fewer than 8 entries are skipped silently. Nine
                                ' keys are read, so one missing key is still handled by the
                                ' per-field fallbacks.
                                If item_Dict2.Count >= 8 Then
                                    ' ID has no fallback of its own. A failure here is caught at
                                    ' the item level and drops this and the remaining news objects
                                    ' of the same element.
                                    News.ID = HelperModul.ConvertToInteger(item_Dict2("ID").ToString)
                                    Try
                                        ' A missing key or a JSON null (ToString on Nothing)
                                        ' throws, so the field becomes "" and the error is logged
                                        ' with the news ID.
                                        News.Kennung = item_Dict2("Kennung").ToString
                                    Catch ex As Exception
                                        News.Kennung = ""
                                        FIMANLogging.Add("NewsDownload-werte", "Wert (Kennung) mit news-ID:" & News.ID.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    End Try
                                    Try
                                        News.Nachricht = item_Dict2("Text").ToString
                                    Catch ex As Exception
                                        News.Nachricht = ""
                                        FIMANLogging.Add("NewsDownload-werte", "Wert (Nachricht) mit news-ID:" & News.ID.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    End Try
                                    Try
                                        News.Quelle = item_Dict2("Quelle").ToString
                                    Catch ex As Exception
                                        News.Quelle = ""
                                        FIMANLogging.Add("NewsDownload-werte", "Wert (Quelle) mit news-ID:" & News.ID.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    End Try
                                    Try
                                        News.Titel = item_Dict2("Titel").ToString
                                    Catch ex As Exception
                                        News.Titel = ""
                                        FIMANLogging.Add("NewsDownload-werte", "Wert (Titel) mit news-ID:" & News.ID.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    End Try
                                    Try
                                        News.WKN = item_Dict2("WKN").ToString
                                    Catch ex As Exception
                                        News.WKN = ""
                                        FIMANLogging.Add("NewsDownload-werte", "Wert (WKN) mit news-ID:" & News.ID.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    End Try
                                    Try
                                        News.ISIN = item_Dict2("ISIN").ToString
                                    Catch ex As Exception
                                        News.ISIN = ""
                                        FIMANLogging.Add("NewsDownload-werte", "Wert (ISIN) mit news-ID:" & News.ID.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    End Try

                                    Try
                                        News.Ticker = item_Dict2("Ticker").ToString
                                    Catch ex As Exception
                                        News.Ticker = ""
                                        FIMANLogging.Add("NewsDownload-werte", "Wert (Ticker) mit news-ID:" & News.ID.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    End Try
                                    Try
                                        ' An unreadable or missing date falls back to the current
                                        ' date and time.
                                        News.Datum = HelperModul.ConvertToDate(item_Dict2("Datum").ToString)
                                    Catch ex As Exception
                                        News.Datum = Date.Now
                                        FIMANLogging.Add("NewsDownload-werte", "Wert (Datum) mit news-ID:" & News.ID.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                    End Try
                                    NewsListe.Add(News)
                                End If
                            Next
                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "RecourseDict-News-werte", ex.Message, True, True, False)
                        End Try
                    Next
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "RecourseDict-News-item", ex.Message, True, True, False)
                End Try
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RecourseDict-News", ex.Message, True, True, False)
        End Try
        Return NewsListe
    End Function


End Class
End Namespace
