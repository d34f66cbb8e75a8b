Option Strict Off
Option Explicit On

Imports FIMAN
Imports FENROLOR

Namespace Global.FENROLOR
''' <summary>
''' Fetches share prices from the price service configured for the current client and stores them in
''' the database together with the number of the last imported record.
''' </summary>
Public Class KursDownload

    ''' <summary>
    ''' Requests up to AktienKurseDownload_Max records (default 50) starting at StartID and returns
    ''' what was parsed, or an empty list after an error. The stored batch size grows by one after
    ''' each non-empty batch and is reset to 1 when the answer cannot be parsed or an exception
    ''' occurs.
    ''' </summary>
    Public Shared Function Download(StartID As Integer, LSQLServer As SQLDatenbank, Protokoll As FIMANProtokoll, LvGitter_ImportListe As ListView) As List(Of FIMANAktienKurs)
        Dim ListAktienKurs As New List(Of FIMANAktienKurs)
        Dim AnzahlKurs As Integer
        Dim Answer As String
        Dim Such As String
        Try
            AnzahlKurs = INIFile.Auslesen("Aktien", "AktienKurseDownload_Max", 50, 0)

            Such = FIMANMandant.GHomepage.AktienKursService & "?start=" & StartID.ToString & "&format=json&num=" & AnzahlKurs.ToString
            ' Raised after the URL is built, so the next run asks for one more record: 50
            ' requested now stores 51.
            AnzahlKurs = AnzahlKurs + 1

            Answer = Internet_Readfile(Such)

            If DataInService(Answer) Then
                ' Case-sensitive check; JSON is only parsed when this text is absent.
                If InStr(Answer, "es gibt keine Daten", CompareMethod.Binary) = 0 Then
                    Dim deserializer As Web.Script.Serialization.JavaScriptSerializer = New Web.Script.Serialization.JavaScriptSerializer()
                    Dim responseDict As Dictionary(Of String, Object) = deserializer.Deserialize(Of Dictionary(Of String, Object))(Answer)

                    If Not IsNothing(responseDict) Then
                        ListAktienKurs = RecourseDict(responseDict, 0)

                        If ListAktienKurs.Count > 0 Then
                            Dim RichtigeNr As Integer = 0

                            For Each AktienKurs As FIMANAktienKurs In ListAktienKurs
                                AktienKurs.SQLServer = FIMANDatenbank.GSQLServer

                                ' Records with neither WKN nor ISIN are only processed when their
                                ' close is zero; skipped records don't move RichtigeNr.
                                If AktienKurs.KursClose = 0 Or AktienKurs.WKN <> "" Or AktienKurs.ISIN <> "" Then
                                    ' Skips records whose date did not convert: an unset DateTime
                                    ' gives 0 here, and the limit of 10 lets only dates after
                                    ' 09.01.1900 through.
                                    If AktienKurs.KursDatum.ToOADate > 10 Then
                                        If AktienKurs.Add(LSQLServer, FIMANMandant.GMandant) Then Hauptprotokoll_anzeigen("Download Kurse", Protokoll, " sichere (" & Format(AktienKurs.KursDatum, "dd.MM.yyyy") & ") " & AktienKurs.PROVIDER & "/" & AktienKurs.ISIN & "/" & AktienKurs.WKN, AgentenSpeakIcons.info)
                                    End If

                                    ' Tracks the highest NR seen, whether or not Add succeeded.
                                    If AktienKurs.NR >= RichtigeNr Then
                                        RichtigeNr = AktienKurs.NR
                                    End If
                                End If
                            Next

                            ' The next import starts one past the highest NR: 1234 is saved as
                            ' "K1235".
                            RichtigeNr = RichtigeNr + 1

                            Dim Zeichenkette As String = "K" & RichtigeNr.ToString
                            Call Protokoll_sichern_letzter_Import(LvGitter_ImportListe, "AktienKursV1", Zeichenkette, True, LSQLServer, 0)

                            Dim IntNr As Integer = INIFile.Schreiben("Aktien", "AktienKurseDownload_Max", AnzahlKurs, 0)
                        End If
                    Else
                        ' Str(1) yields " 1" with a leading space.
                        Dim Inumm As Integer = INIFile.Schreiben("Aktien", "AktienKurseDownload_Max", Str(1), 0)
                        Hauptprotokoll_anzeigen("Download Kurse", Protokoll, " Der Kurs-Service steht online nicht zur Verfügung.", AgentenSpeakIcons.warnung)
                    End If
                Else
                    Hauptprotokoll_anzeigen("Download Kurse", Protokoll, " Es wurden keine Kurse gefunden", AgentenSpeakIcons.warnung)
                End If
            Else
                Hauptprotokoll_anzeigen("Download Kurse", Protokoll, " Es gibt keine Aktienkurs-Daten.", AgentenSpeakIcons.info)
            End If

        Catch ex As Exception
            Dim IntNr As Integer = INIFile.Schreiben("Aktien", "AktienKurseDownload_Max", Str(1), 0)

            Call Fehler.Anzeige("ERROR", "download-Kurse", ex.Message, True, True, False)
        End Try

        Return ListAktienKurs
    End Function

    ''' <summary>
    ''' Expects every top-level value to be an array of objects whose values are price records. A
    ''' wrong type or a missing key throws; the error is shown and the records parsed so far are
    ''' returned.
    ''' </summary>
    Public Shared Function RecourseDict(d As Dictionary(Of String, Object), depth As Integer) As List(Of FIMANAktienKurs)
        Dim LFIMANKursListe As New List(Of FIMANAktienKurs)

        Try
            For Each k As ArrayList In d.Values
                Dim temp2 As String = New String(CChar(vbTab), depth)
                For Each k2 As Dictionary(Of String, Object) In k
                    For Each k3 As Dictionary(Of String, Object) In k2.Values
                        Dim AktienKurs As New FIMANAktienKurs
                        AktienKurs.SQLServer = FIMANDatenbank.GSQLServer

                        AktienKurs.NR = ConvertToLong(k3("ID").ToString)
                        AktienKurs.AKTIENFIRMA = k3("Aktienfirma").ToString
                        AktienKurs.TICKER = k3("Ticker").ToString
                        AktienKurs.KursClose = ConvertToDouble(k3("KursClose").ToString.Replace(".", ","))
                        AktienKurs.KursOpen = ConvertToDouble(k3("KursOpen").ToString.Replace(".", ","))
                        AktienKurs.KursHigh = ConvertToDouble(k3("KursHigh").ToString.Replace(".", ","))
                        AktienKurs.KursLow = ConvertToDouble(k3("KursLow").ToString.Replace(".", ","))
                        AktienKurs.Eurofaktor = ConvertToDouble(k3("Eurofaktor").ToString.Replace(".", ","))
                        AktienKurs.SPLITTINGFAKTOR = ConvertToDouble(k3("Splittingfaktor").ToString.Replace(".", ","))
                        AktienKurs.KursArt = ConvertToInteger(k3("KursArt").ToString.Replace(".", ","))

                        ' For intraday prices, Uhrzeit counts minutes after midnight: 570 gives
                        ' 09:30. Other types keep only the date.
                        Select Case AktienKurs.KursArt
                            Case 0  'Close
                                AktienKurs.KursDatum = ConvertToDate(k3("Datum").ToString)
                            Case 1  'Intraday
                                AktienKurs.KursDatum = ConvertToDate(k3("Datum").ToString).AddMinutes(ConvertToDouble(k3("Uhrzeit").ToString))
                            Case Else
                                AktienKurs.KursDatum = ConvertToDate(k3("Datum").ToString)
                        End Select
                        ' Same moment kept as an OLE Automation date number.
                        AktienKurs.DATUM = AktienKurs.KursDatum.ToOADate
                        AktienKurs.Waehrung = k3("Waehrung").ToString
                        AktienKurs.ISIN = k3("ISIN").ToString
                        AktienKurs.WKN = k3("WKN").ToString
                        AktienKurs.Info = k3("Info").ToString
                        AktienKurs.UID = k3("UID").ToString
                        AktienKurs.PROVIDER = "FENROLOR.de-Kurs"

                        LFIMANKursListe.Add(AktienKurs)
                    Next
                Next
            Next
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "RecourseDict-Kurs", ex.Message, True, True, False)
        End Try

        Return LFIMANKursListe
    End Function


End Class
End Namespace
