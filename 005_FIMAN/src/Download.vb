Imports FIMAN.Fehler
Imports System.Web.Script.Serialization


Public Class SettingsDownload
    Public Shared Function Download(ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView) As List(Of FIMANSettings)
        Dim Liste As New List(Of FIMANSettings)
        Protokoll.LBoo_Fenster_nach_vorne_bringen = True

        Try
            ' The stored count grows by one after each successful import. For example, 50 is
            ' requested now and 51 next time. Any exception resets it to 1.
            Dim SettingsDownloadMax As Integer = INIFile.Auslesen("Aktien", "SettingsDownload_Max", 50, 0)
            Dim SettingsUrl As String = FIMANMandant.GHomepage.SettingsService & "?format=json&num=" & SettingsDownloadMax.ToString()
            SettingsDownloadMax = SettingsDownloadMax + 1
            Dim Inhalt As String = Internet_Readfile(SettingsUrl)
            If DataInService(Inhalt) Then
                Dim jss As New JavaScriptSerializer()
                Dim dict As Dictionary(Of String, Object) = jss.Deserialize(Of Dictionary(Of String, Object))(Inhalt)
                If dict IsNot Nothing Then
                    Liste = RecourseDict(dict, 0)
                    If Liste.Count > 0 Then
                        Dim z As Integer = 0
                        For Each Settings In Liste
                            Settings.SQLServer = GSQLServer
                            ' Records without a KeyID, including those whose KeyID failed to
                            ' parse, are never stored.
                            If Settings.Setting_KeyID <> "" Then
                                ' True takes the update path, False the insert path.
                                Dim Change As Boolean = FIMANSettings.SettingAuslesen(Settings.Setting_KeyID, GSQLServer, False)
                                If Change Then
                                    'Change             
                                    If Settings.Change(LSQLServer, GMandant) = True Then
                                        Hauptprotokoll_anzeigen("Download Settings", Protokoll, " ändere (" & Settings.Setting_KeyID & ") " & Settings.Setting_KeyBez, AgentenSpeakIcons.Computing)
                                    End If
                                Else
                                    If Settings.Add(LSQLServer, GMandant) = True Then
                                        Hauptprotokoll_anzeigen("Download Settings", Protokoll, " sichere (" & Settings.Setting_KeyID & ") " & Settings.Setting_KeyBez, AgentenSpeakIcons.Computing)
                                    End If
                                End If
                            End If
                        Next
                        z = z + 1
                        ' Written only when at least one record was parsed.
                        Dim Ergint As Integer = INIFile.Schreiben("Aktien", "SettingsDownload_Max", SettingsDownloadMax, 0)
                    End If
                Else
                    Hauptprotokoll_anzeigen("Download Settings", Protokoll, " Der Settings-Service steht online nicht zur Verfügung.", AgentenSpeakIcons.Warning)
                End If
            Else
                Hauptprotokoll_anzeigen("Download Settings", Protokoll, " Es gibt keine Settings-Daten.", AgentenSpeakIcons.Computing)
            End If
        Catch ex As Exception
            Dim Ergint As Integer = INIFile.Schreiben("Aktien", "SettingsDownload_Max", Str(1), 0)
            Anzeige("ERROR", "download-Settings", ex.Message, True, True, False)
        End Try
        Return Liste
    End Function
    Public Shared Function RecourseDict(ByVal d As Dictionary(Of String, Object), Optional ByVal depth As Integer = 0) As List(Of FIMANSettings)
        Dim Liste As New List(Of FIMANSettings)
        Try
            ' JavaScriptSerializer turns JSON arrays into ArrayList and objects into Dictionary(Of
            ' String, Object). The expected shape is a top-level object whose values are arrays,
            ' whose elements are objects whose values are the records. Any other shape throws a
            ' cast error, and the outer Catch then returns only the records read so far.
            For Each dict As ArrayList In d.Values
                Dim tabs As String = New String(vbTab, depth)
                For Each item As Dictionary(Of String, Object) In dict
                    For Each item2 As Dictionary(Of String, Object) In item.Values
                        Dim Aktie As New FIMANSettings
                        Aktie.SQLServer = GSQLServer
                        ' Each field is read in its own Try. A missing key or a null value only
                        ' blanks that field and logs it, and the record is still added.
                        Try
                            Aktie.NR = ConvertToInteger(item2("Setting_ID").ToString)
                        Catch ex As Exception
                            Aktie.NR = 0
                            ' NR is already 0 here, so the log line shows 0, not the received
                            ' value.
                            Call FIMANLogging.Add("SettingsDownload-werte", "Wert (NR) mit settings-NR:" & Aktie.NR.ToString & " Fehler:" & ex.Message, "24.04.22.2061", GSQLServer, GMandant)
                        End Try
                        Try
                            Aktie.Setting_KeyID = item2("Setting_KeyID").ToString
                        Catch ex As Exception
                            Aktie.Setting_KeyID = ""
                            Call FIMANLogging.Add("SettingsDownload-werte", "Wert (KeyID) mit settings-NR:" & Aktie.NR.ToString & " Fehler:" & ex.Message, "24.04.22.2061", GSQLServer, GMandant)
                        End Try
                        Try
                            Aktie.Setting_KeyValue = item2("Setting_KeyValue").ToString
                        Catch ex As Exception
                            Aktie.Setting_KeyValue = ""
                            Call FIMANLogging.Add("SettingsDownload-werte", "Wert (KeyValue) mit settings-NR:" & Aktie.NR.ToString & " Fehler:" & ex.Message, "24.04.22.2061", GSQLServer, GMandant)
                        End Try
                        Try
                            Aktie.Setting_KeyBez = item2("Setting_KeyBez").ToString
                        Catch ex As Exception
                            Aktie.Setting_KeyBez = ""
                            Call FIMANLogging.Add("SettingsDownload-werte", "Wert (KeyBez) mit settings-NR:" & Aktie.NR.ToString & " Fehler:" & ex.Message, "24.04.22.2061", GSQLServer, GMandant)
                        End Try
                        Try
                            Aktie.Setting_Cachen = ConvertToInteger(item2("Setting_Cachen").ToString)
                        Catch ex As Exception
                            Aktie.Setting_Cachen = 0
                            Call FIMANLogging.Add("SettingsDownload-werte", "Wert (Cachen) mit settings-NR:" & Aktie.NR.ToString & " Fehler:" & ex.Message, "24.04.22.2061", GSQLServer, GMandant)
                        End Try
                        Liste.Add(Aktie)
                    Next
                Next
            Next
        Catch ex As Exception
            Anzeige("ERROR", "RecourseDict-Settings", ex.Message, True, True, False)
        End Try
        Return Liste
    End Function
End Class
Public Class VotumDownload
    Public Shared Function Download(ByVal StartID As Long, ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView) As List(Of FIMANAktienVotum)
        Dim Liste As New List(Of FIMANAktienVotum)
        Try
            Dim VotumDownloadMax As Integer = INIFile.Auslesen("Aktien", "VotumDownload_Max", 50, 0)
            Dim VotumUrl As String = FIMANMandant.GHomepage.VotumService & "?start=" & StartID.ToString & "&format=json&num=" & VotumDownloadMax.ToString()
            VotumDownloadMax = VotumDownloadMax + 1
            Dim Inhalt As String = Internet_Readfile(VotumUrl)
            If DataInService(Inhalt) Then
                Dim jss As New JavaScriptSerializer()
                Dim dict As Dictionary(Of String, Object) = jss.Deserialize(Of Dictionary(Of String, Object))(Inhalt)
                If dict IsNot Nothing Then
                    Liste = RecourseDict(dict, 0)
                    If Liste.Count > 0 Then
                        Dim intZ As Integer = 0
                        For Each Aktie In Liste
                            Aktie.SQLServer = GSQLServer
                            Aktie.DB_ID = Aktie.ID
                            ' Only records with an institute, WKN or ISIN are stored and counted
                            ' toward the highest ID.
                            If Aktie.Institut <> "" Or Aktie.WKN <> "" Or Aktie.ISIN <> "" Then
                                If Aktie.Add(LSQLServer, GMandant) = True Then
                                    Hauptprotokoll_anzeigen("Download Votum", Protokoll, " sichere (" & Format(Aktie.DatumStand, "dd.MM.yyyy") & ") " & Aktie.Institut & "/" & Aktie.ISIN & "/" & Aktie.WKN, AgentenSpeakIcons.Computing)
                                End If
                                ' Counted even when Add returns False, so the next start moves
                                ' past records that already exist.
                                If Aktie.ID > intZ Then intZ = Aktie.ID
                            End If
                        Next
                        ' The next start is the highest stored ID plus one. For example, IDs 101
                        ' to 150 give "V151". If no record qualifies, this gives "V1".
                        intZ = intZ + 1
                        Dim sID As String = "V" & intZ.ToString
                        Call Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "VotumV1", sID, True, LSQLServer, 0)
                        Dim Ergint As Integer = INIFile.Schreiben("Aktien", "VotumDownload_Max", VotumDownloadMax, 0)
                    End If
                Else
                    ' An empty parse result resets the count to 1 here. The settings import keeps
                    ' its count in that case.
                    Dim Ergint As Integer = INIFile.Schreiben("Aktien", "VotumDownload_Max", Str(1), 0)
                    Hauptprotokoll_anzeigen("Download Votum", Protokoll, " Der Votum-Service steht online nicht zur Verfügung.", AgentenSpeakIcons.Warning)
                End If
            Else
                Hauptprotokoll_anzeigen("Download Votum", Protokoll, " Es gibt keine Votum-Daten.", AgentenSpeakIcons.Computing)
            End If
        Catch ex As Exception
            ' After any failure the next run requests a single entry.
            Dim Ergint As Integer = INIFile.Schreiben("Aktien", "VotumDownload_Max", Str(1), 0)
            Anzeige("ERROR", "download-Votum", ex, ex.Message, True, True, False)
        End Try
        Return Liste
    End Function
    Public Shared Function RecourseDict(ByVal d As Dictionary(Of String, Object), Optional ByVal depth As Integer = 0) As List(Of FIMANAktienVotum)
        Dim Liste As New List(Of FIMANAktienVotum)
        Try
            ' Same JSON shape as the settings import. Unlike there, the fields are read without a
            ' per-field Try. One missing key or null value ends the whole parse, and the records
            ' gathered so far are returned.
            For Each dict As ArrayList In d.Values
                Dim tabs As String = New String(vbTab, depth)
                For Each item As Dictionary(Of String, Object) In dict
                    For Each item2 As Dictionary(Of String, Object) In item.Values
                        Dim Aktie As New FIMANAktienVotum
                        Aktie.SQLServer = GSQLServer
                        Aktie.ID = ConvertToInteger(item2("ID").ToString)
                        Aktie.DB_ID = ConvertToInteger(item2("ID").ToString)
                        Aktie.Aktie_ID = ConvertToInteger(item2("Aktie_ID").ToString)
                        Aktie.ISIN = item2("ISIN").ToString
                        Aktie.WKN = item2("WKN").ToString
                        Aktie.Votum = item2("Votum").ToString
                        Aktie.Institut = item2("Institut").ToString
                        ' A record without Infos is skipped with a warning, and its dates are
                        ' never read. If the Infos key is absent, this line throws rather than
                        ' warns.
                        If Not IsNothing(item2("Infos")) Then
                            Aktie.Infos = item2("Infos").ToString
                            Aktie.DatumStand = ConvertToDate(item2("DatumStand").ToString)
                            Aktie.DatumGueltig = ConvertToDate(item2("DatumGueltig").ToString)
                            Liste.Add(Aktie)
                        Else
                            Info_Zeile("WARNING", "Leider war beim Votum " & Aktie.ID.ToString & " (" & Aktie.Institut & " / " & Aktie.ISIN & ") keine Info enthalten", "", False)
                        End If
                    Next
                Next
            Next
        Catch ex As Exception
            Anzeige("ERROR", "RecourseDict-Votum", ex, ex.Message, True, True, False)
        End Try
        Return Liste
    End Function
End Class
