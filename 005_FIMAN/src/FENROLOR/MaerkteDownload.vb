Option Strict Off
Option Explicit On

Imports FIMAN
Imports FENROLOR

Namespace Global.FENROLOR
''' <summary>
''' Downloads the list of stock exchanges and adds new markets or changes existing ones.
''' </summary>
Public Class MaerkteDownload

    ''' <summary>
    ''' Requests MaerkteDownload_Max entries (default 80). After a non-empty result it stores ten
    ''' more for the next run (80 becomes 90); an unparsable answer or an exception resets it to "
    ''' 1".
    ''' </summary>
    Public Shared Function Download(LSQLServer As SQLDatenbank, Protokoll As FIMANProtokoll, LvGitter_ImportListe As ListView) As List(Of FIMANAktienMarkt)
        Dim AktienMarktListe As New List(Of FIMANAktienMarkt)
        Dim AnzahlMarkt As Integer
        Dim Antwort As String
        Dim URL As String
        Try
            AnzahlMarkt = INIFile.Auslesen("Aktien", "MaerkteDownload_Max", 80, 0)

            URL = FIMANMandant.GHomepage.MaerkteService & "?format=json&num=" & AnzahlMarkt.ToString
            AnzahlMarkt = AnzahlMarkt + 10

            Antwort = Internet_Readfile(URL)

            If DataInService(Antwort) Then
                Dim deserializer As Web.Script.Serialization.JavaScriptSerializer = New Web.Script.Serialization.JavaScriptSerializer()
                Dim responseDict As Dictionary(Of String, Object) = deserializer.Deserialize(Of Dictionary(Of String, Object))(Antwort)

                If Not responseDict Is Nothing Then
                    AktienMarktListe = RecourseDict(responseDict, 0)

                    If AktienMarktListe.Count > 0 Then
                        Dim RichtigeNr As Integer = 0

                        For Each AktienMarkt As FIMANAktienMarkt In AktienMarktListe
                            AktienMarkt.SQLServer = FIMANDatenbank.GSQLServer
                            ' Entries whose name is empty are skipped, including those whose NAME
                            ' could not be read.
                            If AktienMarkt.Name <> "" Then
                                ' Existence is checked by NrWeb against the global connection,
                                ' while Change and Add write through LSQLServer.
                                If FIMANAktienMarkt.MaerkteAuslesen(AktienMarkt.NrWeb, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                                    'Markt ändern
                                    If AktienMarkt.Change(LSQLServer, FIMANMandant.GMandant) Then
                                        Call Hauptprotokoll_anzeigen("Download Märkte", Protokoll, " ändere (" & AktienMarkt.NrWeb.ToString & ") " & AktienMarkt.Name, AgentenSpeakIcons.info)
                                    End If
                                Else
                                    'Markt hinzufügen
                                    If AktienMarkt.Add(LSQLServer, FIMANMandant.GMandant) Then
                                        Call Hauptprotokoll_anzeigen("Download Märkte", Protokoll, " sichere (" & AktienMarkt.NrWeb.ToString & ") " & AktienMarkt.Name, AgentenSpeakIcons.info)
                                    End If
                                End If

                            End If
                        Next

                        RichtigeNr = RichtigeNr + 1

                        Dim IntNr As Integer = INIFile.Schreiben("Aktien", "MaerkteDownload_Max", AnzahlMarkt, 0)
                    End If
                Else
                    Dim Inumm As Integer = INIFile.Schreiben("Aktien", "MaerkteDownload_Max", Str(1), 0)
                    Call Hauptprotokoll_anzeigen("Download Märkte", Protokoll, " Der Maerkte-Service steht online nicht zur Verfügung.", AgentenSpeakIcons.warnung)
                End If
            Else
                Call Hauptprotokoll_anzeigen("Download Märkte", Protokoll, " Es gibt keine Märkte-Daten.", AgentenSpeakIcons.info)
            End If

        Catch ex As Exception
            Dim IntNr As Integer = INIFile.Schreiben("Aktien", "MaerkteDownload_Max", Str(1), 0)

            Call Fehler.Anzeige("ERROR", "download-Maerkte", ex, ex.Message, True, True, False)
        End Try

        Return AktienMarktListe
    End Function

    ''' <summary>
    ''' Expects the same nesting as the price list. A failure reading NR or NAME is logged and the
    ''' market is still added with NrWeb 0 or an empty name; any other failure ends parsing with the
    ''' markets read so far.
    ''' </summary>
    Public Shared Function RecourseDict(d As Dictionary(Of String, Object), depth As Integer) As List(Of FIMANAktienMarkt)
        Dim AktienMarktListe As New List(Of FIMANAktienMarkt)

        Try
            For Each k As ArrayList In d.Values
                Dim temp2 As String = New String(CChar(vbTab), depth)
                For Each k2 As Dictionary(Of String, Object) In k
                    For Each k3 As Dictionary(Of String, Object) In k2.Values
                        Dim AktienMarkt As New FIMANAktienMarkt
                        AktienMarkt.SQLServer = FIMANDatenbank.GSQLServer

                        Try
                            AktienMarkt.NrWeb = ConvertToInteger(k3("NR").ToString)
                        Catch ex As Exception
                            AktienMarkt.NrWeb = 0
                            ' NrWeb was already reset, so the log always shows 0 here.
                            Call FIMANLogging.Add("SettingsDownload-werte", "Wert (NR) mit Markt-NR:" & AktienMarkt.NrWeb.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                        End Try
                        Try
                            ' The name goes through HTML_Wandler before it is stored.
                            AktienMarkt.Name = Help.HTML_Wandler(k3("NAME").ToString)
                        Catch ex As Exception
                            AktienMarkt.Name = ""
                            Call FIMANLogging.Add("SettingsDownload-werte", "Wert (NR) mit Markt-NR:" & AktienMarkt.NrWeb.ToString & " Fehler:" & ex.Message, "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                        End Try

                        AktienMarktListe.Add(AktienMarkt)
                    Next
                Next
            Next
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "RecourseDict-Maerkte", ex, ex.Message, True, True, False)
        End Try

        Return AktienMarktListe
    End Function

End Class
End Namespace
