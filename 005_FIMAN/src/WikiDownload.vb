Imports System.Web.Script.Serialization

''' <summary>
''' New entries of the FIMAN Wiki service: the first pass of Download_Wiki_V1, before
''' WikiDownloadAendern fetches the changed ones.
''' </summary>
Public Class WikiDownload

    ''' <summary>
    ''' Loads up to WikiDownload_Max entries from number StartID on, stores those whose UID is not
    ''' stored yet, and keeps the number after the highest one read as the last import "WikiV1".
    ''' Returns the parsed list (what had been parsed when an error occurs).
    ''' </summary>
    Public Shared Function Download(ByVal StartID As Integer, ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView) As List(Of FIMANWiki)
        Dim WikiListe As New List(Of FIMANWiki)
        Try
            Dim Max As Integer = INIFile.Auslesen("Aktien", "WikiDownload_Max", 50, INIFile.ENUM_INIPROFIL.LOKAL_0)
            Dim Data1 As String = Internet_Modul.Internet_Readfile(FIMANMandant.GHomepage.WikiService & "?start=" & StartID.ToString & "&format=json&num=" & Max.ToString)
            If Helper.DataInService(Data1) AndAlso InStr(Data1, "es gibt keine Daten") = 0 Then
                Dim dict As Dictionary(Of String, Object) = New JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Object))(Data1)
                If dict IsNot Nothing Then WikiListe = WikiDownloadAendern.RecourseDict(dict, 0)
                Dim MaxID As Integer = StartID
                For Each [single] As FIMANWiki In WikiListe
                    MaxID = Math.Max(MaxID, [single].NR)
                    Dim W As New FIMANWiki
                    If Not W.ReadUID(Strings.Left([single].UID, 50), LSQLServer, FIMANMandant.GMandant) Then
                        W.Bezeichnung = Strings.Left([single].Bezeichnung, 255)
                        W.Info = Strings.Left([single].Info, 50000)
                        W.Quelle = Help.HTML_Wandler(Strings.Left([single].Quelle, 255))
                        W.Kategorie = Strings.Left([single].Kategorie, 40)
                        W.UID = Strings.Left([single].UID, 50)
                        W.Datum = [single].Datum
                        If Wiki_schreiben(W, LSQLServer) Then Hauptprotokoll_anzeigen(NameOf(WikiDownload), Protokoll, " sichere Wiki " & W.Bezeichnung, AgentenSpeakIcons.Information)
                    End If
                Next
                If WikiListe.Count > 0 Then Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "WikiV1", (MaxID + 1).ToString, True, LSQLServer, 2)
            Else
                Hauptprotokoll_anzeigen(NameOf(WikiDownload), Protokoll, " Es wurden keine Wiki gefunden", AgentenSpeakIcons.Information)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(WikiDownload), ex, ex.Message, True, True, False)
        End Try
        Return WikiListe
    End Function

End Class
