Imports System.Web.Script.Serialization

''' <summary>
''' Stores only dividend entries whose UID is not yet in the database. Entries are fetched in
''' batches that start at a service record ID.
''' </summary>
Public Class DividendeDownload
    Public Shared Function Download(StartID As Integer, LSQLServer As SQLDatenbank, Protokoll As FIMANProtokoll, LvGitter_ImportListe As ListView) As List(Of FIMANAktienDividende)
        Dim Liste As New List(Of FIMANAktienDividende)
        Try
            ' Batch size for the num parameter, default 50.
            Dim IDMax As Integer = INIFile.Auslesen("Aktien", "AktienDividendeDownload_Max", 50, 0)
            Dim url = FIMANMandant.GHomepage.DividendeService & "?start=" & StartID.ToString & "&format=json&num=" & IDMax.ToString
            ' Raised after the URL is built, so this request still uses the stored size. The
            ' larger value is written back only after a non-empty batch, so 50 is requested and 51
            ' is stored.
            IDMax += 1
            Dim json As String = Internet_Modul.Internet_readFile(url)
            If DataInService(json) Then
                ' The service reports an empty result with this text instead of JSON, so it is
                ' checked before deserializing.
                If InStr(json, "es gibt keine Daten") = 0 Then
                    Dim js As New JavaScriptSerializer()
                    Dim jasonObject As Dictionary(Of String, Object) = js.Deserialize(Of Dictionary(Of String, Object))(json)
                    If IsNothing(jasonObject) = False Then
                        Liste = RecourseDict(jasonObject, 0)
                        If Liste.Count > 0 Then
                            For Each item In Liste
                                item.SQLServer = FIMANDatenbank.GSQLServer
                                ' An entry needs at least one identifier: ticker, WKN or ISIN.
                                If item.TICKER <> "" Or item.WKN <> "" Or item.ISIN <> "" Then
                                    ' An OLE date of 10 is 8 January 1900. An uninitialised Date
                                    ' converts to 0, so entries without a usable date are skipped.
                                    If item.Datum.ToOADate > 10 Then
                                        ' The lookup key is the first 50 characters after
                                        ' HTML_Wandler, the same form the change routine writes
                                        ' into UID.
                                        Dim UID As String = HTML_Wandler(Strings.Left(item.UID, 50))
                                        If item.ReadUID(UID, LSQLServer, FIMANMandant.GMandant) = False Then
                                            If item.Add(LSQLServer, FIMANMandant.GMandant) Then
                                                Aktien_Modul.Hauptprotokoll_anzeigen("Download Dividende", Protokoll, " sichere Dividende (" & Format(item.Datum, "dd.MM.yyyy") & ") " & item.AktienFirma, 2)
                                            End If
                                        Else
                                            Aktien_Modul.Hauptprotokoll_anzeigen("Download Dividende", Protokoll, " (" & Format(item.Datum, "dd.MM.yyyy") & ") " & item.AktienFirma & " ist bereits vorhanden", 3)
                                        End If
                                    End If
                                End If
                            Next
                            Dim Datum As String = Now.ToOADate.ToString
                            Aktien_Modul.Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "AktienDividendeV1", Datum, True, LSQLServer, 2)
                            Dim bo As Integer = INIFile.Schreiben("Aktien", "AktienDividendeDownload_Max", IDMax, 0)
                        End If
                    Else
                        Dim bo As Integer = INIFile.Schreiben("Aktien", "AktienDividendeDownload_Max", Str(1), 0)
                        Aktien_Modul.Hauptprotokoll_anzeigen("Download Dividende", Protokoll, " Der Dividende-Service steht online nicht zur Verfügung.", 2)
                    End If
                Else
                    Aktien_Modul.Hauptprotokoll_anzeigen("Download Dividende", Protokoll, " Es wurden keine Dividende gefunden", 2)
                End If
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("Download Dividende", Protokoll, " Es gibt keine Dividende-Daten.", 2)
            End If
        Catch ex As Exception
            ' Entries stored before the exception stay in the database.
            Dim bo As Integer = INIFile.Schreiben("Aktien", "AktienDividendeDownload_Max", Str(1), 0)
            Fehler.Anzeige("ERROR", "download-Dividende", ex.Message, True, True)
        End Try
        ' Returns every parsed entry, including skipped and already present ones.
        Return Liste
    End Function

    ''' <summary>
    ''' Expects an object whose values are arrays of objects, and each value of those is one record.
    ''' A missing key or null field throws. Entries parsed before that point are returned and the
    ''' rest are dropped.
    ''' </summary>
    Public Shared Function RecourseDict(d As Dictionary(Of String, Object), depth As Integer) As List(Of FIMANAktienDividende)
        Dim Liste As New List(Of FIMANAktienDividende)
        Try
            For Each pair As KeyValuePair(Of String, Object) In d
                Dim [listOrEntry] As ArrayList = pair.Value
                Dim indent As String = New String(vbTab, depth)

                For Each dicty As Dictionary(Of String, Object) In [listOrEntry]
                    For Each p As Dictionary(Of String, Object) In dicty.Values
                        Dim i As New FIMANAktienDividende
                        i.SQLServer = FIMANDatenbank.GSQLServer
                        i.NR = ConvertToLong(p("ID").ToString)
                        i.AktienFirma = p("Aktienfirma").ToString
                        i.TICKER = p("Ticker").ToString
                        ' The decimal point becomes a comma before conversion, so "0.85" is passed
                        ' on as "0,85".
                        i.Dividende = ConvertToDouble(p("Dividende").ToString.Replace(".", ","))
                        i.Jahr = ConvertToInteger(p("Jahr").ToString.Replace(".", ","))
                        i.Monat = ConvertToInteger(p("Monat").ToString.Replace(".", ","))
                        i.Datum = ConvertToDate(p("Datum").ToString)
                        i.DatumEintrag = ConvertToDate(p("DatumEintrag").ToString)
                        i.Waehrung = p("Waehrung").ToString
                        i.ISIN = p("ISIN").ToString
                        i.WKN = p("WKN").ToString
                        i.Info = p("Info").ToString
                        i.UID = p("UID").ToString
                        i.PROVIDER = p("Provider").ToString
                        i.Link = p("Link").ToString
                        Liste.Add(i)
                    Next
                Next
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RecourseDict-Dividende", ex.Message, True, True)
        End Try
        Return Liste
    End Function

End Class
