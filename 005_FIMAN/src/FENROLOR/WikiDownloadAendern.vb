Imports FIMAN
Imports System.Web.Script.Serialization
Imports FENROLORHelper

Namespace Global.FENROLOR
Public Class WikiDownloadAendern

#Region "Wiki-Service  DOWNLOAD"
    ''' <summary>
    ''' Loads the entries for the day given by StartID, inserts or updates each one by its UID, and
    ''' returns the parsed list. After an exception, it returns whatever had been parsed by then.
    ''' </summary>
    Public Shared Function Download(ByVal StartID As Long, ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView) As List(Of FIMANWiki)
        Dim A As New List(Of FIMANWiki)
        Try
            Dim Max As Integer = INIFile.Auslesen("Aktien", "WikiDownloadAendern_Max", 50, 0)
            ' StartID is read as an OLE Automation date. Only year, month and day are used, so any
            ' time fraction is ignored.
            Dim Year As String = Format(Date.FromOADate(StartID), "yyyy")
            Dim cYear As String = Format(Date.FromOADate(StartID), "yyyy")
            Dim month As String = Format(Date.FromOADate(StartID), "MM")
            Dim day As String = Format(Date.FromOADate(StartID), "dd")

            Dim url As String = $"{FIMANMandant.GHomepage.WikiService}?start={Year}&year={cYear}&month={month}&day={day}&format=json&num={Max.ToString}&neu=y"
            Dim Data1 As String = Internet_Modul.Internet_Readfile(url)
            If DataInService(Data1) Then
                If Data1 <> "" Then
                    ' The service reports an empty day with this text in the body rather than with
                    ' an empty response.
                    If InStr(Data1, "es gibt keine Daten") = 0 Then
                        Max = Max + 1
                        Dim js As New JavaScriptSerializer
                        Dim dict As Dictionary(Of String, Object) = js.Deserialize(Of Dictionary(Of String, Object))(Data1)

                        If Not IsNothing(dict) Then
                            A = RecourseDict(dict, 0)
                            If A.Count > 0 Then
                                For Each [single] As FIMANWiki In A
                                    Dim W As New FIMANWiki
                                    'exist
                                    Dim UID As String = Help.HTML_Wandler(Left([single].UID, 50))
                                    If W.ReadUID(UID, LSQLServer, FIMANMandant.GMandant) Then
                                        'nicht löschen
                                    Else

                                    End If

                                    W.Bezeichnung = Help.HTML_Wandler(Left([single].Bezeichnung, 255))
                                    W.Info = Help.HTML_Wandler(Left([single].Info, 50000))
                                    W.Quelle = Help.HTML_Wandler(Left([single].Quelle, 255))
                                    W.Kategorie = Help.HTML_Wandler(Left([single].Kategorie, 40))
                                    W.UID = Help.HTML_Wandler(Left([single].UID, 50))
                                    W.Datum = [single].Datum
                                    ' W is new for each entry and NR is not copied from the
                                    ' service entry. Only ReadUID can make NR positive and choose
                                    ' the update path.
                                    If W.NR > 0 Then
                                        If Wiki_aendern(W, LSQLServer) Then Hauptprotokoll_anzeigen(NameOf(WikiDownloadAendern), Protokoll, "Wiki: (" & W.NR.ToString & ") " & W.Bezeichnung & " wurde geändert", AgentenSpeakIcons.Information) Else Hauptprotokoll_anzeigen(NameOf(WikiDownloadAendern), Protokoll, "Fehler: (" & W.NR.ToString & ") " & W.Bezeichnung & " konnte nicht geändert werden", AgentenSpeakIcons.Krititsch)
                                    Else
                                        If Wiki_schreiben(W, LSQLServer) Then Hauptprotokoll_anzeigen(NameOf(WikiDownloadAendern), Protokoll, " sichere Wiki (" & W.NR.ToString & ") " & W.Bezeichnung, AgentenSpeakIcons.Information) Else Hauptprotokoll_anzeigen(NameOf(WikiDownloadAendern), Protokoll, " konnte (" & W.NR.ToString & ") " & W.Bezeichnung & " nicht sichern", AgentenSpeakIcons.Krititsch)
                                    End If
                                Next
                                Dim MeldungsID As String = Now.ToOADate.ToString
                                Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "WikiV1aendern", MeldungsID, True, LSQLServer, 2)
                                Dim I As Integer = INIFile.Schreiben("Aktien", "WikiDownloadAendern_Max", Max, 0)

                            End If
                        End If
                    Else
                        Hauptprotokoll_anzeigen(NameOf(WikiDownloadAendern), Protokoll, " Es wurden keine Wiki gefunden", AgentenSpeakIcons.Information)
                    End If
                Else
                    Hauptprotokoll_anzeigen(NameOf(WikiDownloadAendern), Protokoll, " Es wurden keine Wiki gefunden", AgentenSpeakIcons.Nachdenklich)
                End If
            Else
                Hauptprotokoll_anzeigen(NameOf(WikiDownloadAendern), Protokoll, " Es gibt keine Wiki-Daten.", AgentenSpeakIcons.Information)
            End If

        Catch ex As Exception
            ' Any failure resets the stored batch size to 1.
            Dim I As Integer = INIFile.Schreiben("Aktien", "WikiDownloadAendern_Max", Str(1), 0)
            Fehler.Anzeige("ERROR", NameOf(WikiDownloadAendern), ex, ex.Message, True, True, False)
        End Try
        Return A
    End Function
    ''' <summary>
    ''' Expects each top-level value to be a list of dictionaries whose values are entry
    ''' dictionaries. A missing key throws, and the entries collected so far are returned.
    ''' </summary>
    Public Shared Function RecourseDict(ByVal d As Dictionary(Of String, Object), depth As Integer) As List(Of FIMANWiki)
        Dim WikiList As New List(Of FIMANWiki)
        Try
            Dim al As ArrayList
            For Each dObj In d.Values
                al = CType(dObj, ArrayList)
                Dim prefix As New String(CType(vbTab, Char), depth)
                For Each dItem As Object In al
                    ' The keys of the inner dictionary are ignored; only its values are read.
                    For Each kp As Dictionary(Of String, Object) In CType(dItem, Dictionary(Of String, Object)).Values
                        Dim W As New FIMANWiki
                        W.SQLServer = FIMANDatenbank.GSQLServer
                        W.NR = HelperModul.ConvertToInteger(kp("ID").ToString)
                        W.Bezeichnung = Help.HTML_Wandler(kp("Bezeichnung").ToString)
                        W.Quelle = kp("Quelle").ToString
                        W.Datum = HelperModul.ConvertToDate(kp("Datum").ToString)
                        W.Kategorie = Help.HTML_Wandler(kp("Kategorie").ToString)
                        W.Info = Help.HTML_Wandler(kp("Info").ToString)
                        W.UID = kp("UID").ToString


                        WikiList.Add(W)
                    Next
                Next
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(RecourseDict), ex, ex.Message, True, True, False)
        End Try
        Return WikiList
    End Function
#End Region
End Class
End Namespace
