Imports System.Web.Script.Serialization

''' <summary>
''' Fetches entries changed since a given day. It updates stored entries matched by UID and inserts
''' the others.
''' </summary>
Public Class DividendeDownloadAendern
    ''' <summary>
    ''' StartID is an OLE Automation day count. Being a Long, it carries whole days only.
    ''' </summary>
    Public Shared Function Download(StartID As Long, LSQLServer As SQLDatenbank, Protokoll As FIMANProtokoll, LvGitter_ImportListe As ListView) As List(Of FIMANAktienDividende)
        Dim Liste As New List(Of FIMANAktienDividende)
        Try
            Dim IDMax As Integer = INIFile.Auslesen("Aktien", "AktienDividendeDownloadAendern_Max", 50, 0)
            ' start gets the four-digit year, the same text as year. month and day are zero-padded
            ' to two digits.
            Dim von As String = Format(Date.FromOADate(StartID), "yyyy")
            Dim jahv As String = Format(Date.FromOADate(StartID), "yyyy")
            Dim Monv As String = Format(Date.FromOADate(StartID), "MM")
            Dim Tagv As String = Format(Date.FromOADate(StartID), "dd")
            Dim url = FIMANMandant.GHomepage.DividendeService & "?start=" & von & "&year=" & jahv & "&month=" & Monv & "&day=" & Tagv & "&format=json&num=" & IDMax.ToString & "&neu=y"
            ' Brings the protocol window forward before the blocking download.
            Protokoll.LBoo_Fenster_nach_vorne_bringen = True
            Dim json As String = Internet_Modul.Internet_readFile(url)
            If DataInService(json) Then
                If json <> "" Then
                    If InStr(json, "es gibt keine Daten") = 0 Then
                        ' Raised only when the service returned data. It is stored back only after
                        ' a non-empty batch.
                        IDMax += 1
                        Dim js As New JavaScriptSerializer()
                        Dim jasonObject As Dictionary(Of String, Object) = js.Deserialize(Of Dictionary(Of String, Object))(json)
                        If IsNothing(jasonObject) = False Then
                            Liste = RecourseDict(jasonObject, 0)
                            If Liste.Count > 0 Then
                                For Each item In Liste
                                    ' A fresh object, so only ReadUID can set NR here. The copies
                                    ' below never touch NR, and the service ID in item.NR is not
                                    ' carried over. NR > 0 afterwards means a stored entry was
                                    ' found.
                                    Dim i As New FIMANAktienDividende
                                    Dim UID As String = HTML_Wandler(Strings.Left(item.UID, 50))
                                    If i.ReadUID(UID, LSQLServer, FIMANMandant.GMandant) Then

                                    Else

                                    End If
                                    ' Each text is cut to its maximum length before HTML_Wandler:
                                    ' 250 characters, Link 255, UID 50, currency 3.
                                    i.AktienFirma = HTML_Wandler(Strings.Left(item.AktienFirma, 250))
                                    i.Info = HTML_Wandler(Strings.Left(item.Info, 250))
                                    i.ISIN = HTML_Wandler(Strings.Left(item.ISIN, 250))
                                    i.WKN = HTML_Wandler(Strings.Left(item.WKN, 250))
                                    i.TICKER = HTML_Wandler(Strings.Left(item.TICKER, 250))
                                    i.PROVIDER = HTML_Wandler(Strings.Left(item.PROVIDER, 250))
                                    i.Link = HTML_Wandler(Strings.Left(item.Link, 255))
                                    i.UID = HTML_Wandler(Strings.Left(item.UID, 50))
                                    i.Dividende = item.Dividende
                                    i.Waehrung = HTML_Wandler(Strings.Left(item.Waehrung, 3))
                                    i.Datum = item.Datum
                                    i.DatumEintrag = item.DatumEintrag
                                    i.Monat = item.Monat
                                    i.Jahr = item.Jahr

                                    ' A positive NR updates the stored row, anything else inserts.
                                    If i.NR > 0 Then
                                        If AktienDividende_aendern(i, LSQLServer) Then
                                            Hauptprotokoll_anzeigen("AktienDividendeDownloadAendern", Protokoll, "Dividende: (" & i.NR.ToString & ") " & i.AktienFirma & " wurde geändert", 2)
                                        Else
                                            Hauptprotokoll_anzeigen("AktienDividendeDownloadAendern", Protokoll, "Fehler: (" & i.NR.ToString & ") " & i.AktienFirma & " konnte nicht geändert werden", 1)
                                        End If

                                    Else
                                        If AktienDividende_schreiben(i, LSQLServer) Then
                                            Hauptprotokoll_anzeigen("AktienDividendeDownloadAendern", Protokoll, " sichere Dividende (" & i.NR.ToString & ") " & i.AktienFirma, 2)
                                        Else
                                            Hauptprotokoll_anzeigen("AktienDividendeDownloadAendern", Protokoll, " konnte (" & i.NR.ToString & ") " & i.AktienFirma & " nicht sichern", 1)
                                        End If
                                    End If
                                Next
                                Dim Datum As String = Now.ToOADate.ToString
                                ' Kept under its own key, apart from the add routine's
                                ' "AktienDividendeV1".
                                Aktien_Modul.Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "AktienDividendeV1aendern", Datum, True, LSQLServer, 2)
                                Dim bo As Integer = INIFile.Schreiben("Aktien", "AktienDividendeDownloadAendern_Max", IDMax, 0)
                            End If
                        End If
                    Else
                        Hauptprotokoll_anzeigen("AktienDividendeDownloadAendern", Protokoll, " Es wurden keine Dividende gefunden", 2)
                    End If
                Else
                    Hauptprotokoll_anzeigen("AktienDividendeDownloadAendern", Protokoll, " Es wurden keine Dividende gefunden", 3)
                End If
            Else
                Hauptprotokoll_anzeigen("AktienDividendeDownloadAendern", Protokoll, " Es gibt keine Dividende-Daten.", 2)
            End If
        Catch ex As Exception
            ' The next run then fetches one entry per batch. Changes made before the exception
            ' remain.
            Dim bo As Integer = INIFile.Schreiben("Aktien", "AktienDividendeDownloadAendern_Max", Str(1), 0)
            Fehler.Anzeige("ERROR", "AktienDividendeDownloadAendern", ex, ex.Message, True, True)
        End Try
        ' Returns the entries as received from the service, not the trimmed and converted copies
        ' that were written.
        Return Liste
    End Function

    ''' <summary>
    ''' Same record layout as the add routine's parser. Any missing or null field ends parsing with
    ''' a partial list.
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
            Fehler.Anzeige("ERROR", "RecourseDict", ex, ex.Message, True, True)
        End Try
        Return Liste
    End Function
End Class
