Option Strict Off
Option Explicit On

Imports FIMAN
Imports FENROLOR
Imports System.Web.Script.Serialization

Namespace Global.FENROLOR
''' <summary>
''' Requests prices per ISIN from the Leeway service, writes them to a dated text file and, if
''' configured, imports that file.
''' </summary>
Public Class LeewayDownload

    ''' <summary>
    ''' Returns the number of collected price entries, or 0 when there are none or an error occurs.
    ''' </summary>
    Public Shared Function DownloadKurse(StartID As Integer, LSQLServer As SQLDatenbank, Protokoll As FIMANProtokoll, LvGitter_ImportListe As ListView, LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, LBoo_Protokoll_sichern As Boolean) As Integer
        Dim Ergebnis As Integer = 0

        Dim AnzahlKurs As Integer
        Dim AccesToken As String
        Dim AktienNameListe As New List(Of FIMANAktienName)
        Dim AnzahlMaxAktien As Integer
        Dim Zaehler As Integer
        Dim LandKennzeichen As String
        Dim LeewayListe As List(Of APILeeway)


        Try
            AnzahlKurs = INIFile.Auslesen("Aktien", "LeewayKursDownload_Max", 50, 0)

            AccesToken = Parameter_Intraday_Leeway_AccessKey_laden()

            AktienNameListe = New List(Of FIMANAktienName)
            AktienNameListe = FIMANAktienName.ReadListe_Ticker(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            AnzahlMaxAktien = Parameter_Intraday_Leeway_MaximaleAnzahl_laden()

            Zaehler = 0

            LandKennzeichen = Parameter_Intraday_Leeway_Segment_laden()
            ' The standard segment takes every entry with an ISIN; any other value filters the
            ' list by that segment.
            If LandKennzeichen = Konstante.Segment_Standard() Then
                AktienNameListe = FIMANAktienName.ReadListe_ISIN(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            Else
                AktienNameListe = FIMANAktienName.ReadListe_Segment(LandKennzeichen, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            End If

            If AktienNameListe.Count > 0 Then
                LeewayListe = New List(Of APILeeway)
                For Each AktienNr As FIMANAktienName In AktienNameListe
                    ' Entries with ISIN "-" or empty are skipped and don't count toward the limit.
                    If AktienNr.ISIN <> "-" And AktienNr.ISIN <> "" Then
                        ' The counter is checked before it is raised, so a maximum of 10 allows 11
                        ' requests. Later entries are still iterated but not requested.
                        If Zaehler <= AnzahlMaxAktien Then
                            Zaehler = Zaehler + 1

                            Dim ISINwert As String = AktienNr.ISIN
                            ' QualifyWebPath supplies the separator before the ISIN; the token
                            ' goes in the query string.
                            Dim url As String = QualifyWebPath(FIMANMandant.GHomepage.LeewayKursService, True) & ISINwert & "?apitoken=" & AccesToken.ToString

                            'anzhalUpdate festlegen
                            AnzahlKurs = AnzahlKurs + 1

                            ' Reads the country parameter, not the segment read above. It picks
                            ' the API_read overload and is read again for every ISIN.
                            LandKennzeichen = Parameter_Intraday_Leeway_Land_laden()
                            If LandKennzeichen = Konstante.Segment_Standard() Then
                                ' API_read gets the list built so far and returns it, so results
                                ' from all ISINs accumulate.
                                LeewayListe = APILeeway.API_read(url, LeewayListe)
                            Else
                                LeewayListe = APILeeway.API_read(LandKennzeichen, url, LeewayListe)
                            End If

                            Hauptprotokoll_anzeigen("Download-Leeway.de", Protokoll, "Wert geprüft:" & AktienNr.AKTIE, AgentenSpeakIcons.info)
                        End If
                    Else
                        'Kein Label eintragen
                    End If
                Next

                Hauptprotokoll_anzeigen("Download-Leeway.de", Protokoll, "Leeway.tech: Werte (" & LeewayListe.Count.ToString & ") wurden ausgelesen. Werden nun gespeichert.", AgentenSpeakIcons.info)

                If LeewayListe.Count > 0 Then
                    Try
                        Try
                            ' The file name comes from today's date, e.g. 20240315.txt. An
                            ' existing file of that name is deleted first, so the warning branch
                            ' runs only if the file is still there after deletion.
                            Dim Pfad As String = Datum_Wandler(Parameter_Intraday_Leeway_Pfad_laden())
                            Dim Dateiname As String = Format(Now, "yyyyMMdd") & ".txt"
                            Dim Datei As String = QualifyPath(Pfad) & Dateiname

                            If FileExist(QualifyPath(Pfad) & Dateiname) = True Then
                                System.IO.File.Delete(QualifyPath(Pfad) & Dateiname)
                            End If

                            If FileExist(QualifyPath(Pfad) & Dateiname) = False Then
                                ' Three header lines (format tag, column names, marker) come
                                ' first, then one semicolon-separated line per price ending with
                                ' an empty column.
                                System.IO.File.AppendAllText(Datei, "Leeway2022" & Environment.NewLine)
                                System.IO.File.AppendAllText(Datei, "Code;Exchange;Name;Type;ISIN;KursClose;Datum;countryName;Waehrung;leer" & Environment.NewLine)
                                System.IO.File.AppendAllText(Datei, "*NEUANLAGE*" & Environment.NewLine)

                                Try
                                    For Each Kurs As APILeeway In LeewayListe
                                        ' A failing row is reported and skipped; the other rows
                                        ' are still written.
                                        Try
                                            Dim leer As String = ""
                                            Dim Zeile As String = Kurs.Code & ";" & Kurs.Exchange & ";" & Kurs.Aktienname & ";" & Kurs.Type & ";" & Kurs.ISIN & ";" & Zahlformat(Kurs.KursClose, ZAHLFORMAT_ART.EURO_ohne_Symbol, False, False, 2) & ";" & Kurs.Datum.ToShortDateString & ";" & Kurs.countryName & ";" & Kurs.Waehrung & ";" & leer & Environment.NewLine

                                            System.IO.File.AppendAllText(Datei, Zeile)
                                        Catch ex6 As Exception
                                            Call Fehler.Anzeige("ERROR", "KursDownload_Leeway_de3", ex6, ex6.Message, True, True, False)
                                        End Try
                                    Next
                                Catch ex4 As Exception
                                    Call Fehler.Anzeige("ERROR", "KursDownload_Leeway_de1", ex4, ex4.Message, True, True, False)
                                End Try
                            Else
                                Hauptprotokoll_anzeigen("Download-Leeway.de", Protokoll, "Die Export-Datei für den" & Dateiname & " ist bereits vorhanden", AgentenSpeakIcons.warnung)
                            End If
                        Catch ex3 As Exception
                            Call Fehler.Anzeige("ERROR", "KursDownload_Leeway_de2", ex3, ex3.Message, True, True, False)
                        End Try
                    Finally
                    End Try

                    ' Counts collected entries even when writing the file failed.
                    Ergebnis = LeewayListe.Count
                Else
                    Hauptprotokoll_anzeigen("Download-Leeway.de", Protokoll, "Es gibt keine Kurse zum Speichern.", AgentenSpeakIcons.warnung)
                End If

                ' The section name is prefixed with the client name; the default is no import.
                Dim Boo_Import_Download As Boolean = INIFile.Auslesen(INI.INI_Mandanten_Namen & "Intraday", "Leeway_Import", False, 0)

                If Boo_Import_Download = True Then
                    ' The import reads today's file from the configured Leeway folder, where it
                    ' was written above.
                    Dim Pfad As String = Datum_Wandler(Parameter_Intraday_Leeway_Pfad_laden())
                    Dim Dateiname As String = Format(Now, "yyyyMMdd") & ".txt"
                    Dim Datei As String = QualifyPath(Pfad) & Dateiname

                    Call Automatik_Erkennung("", Datei, False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, False, LSQLServer)
                End If

            Else
                Hauptprotokoll_anzeigen("Download Leeway", Protokoll, " Es gibt keine Ticker-Liste.", AgentenSpeakIcons.info)

            End If
        Catch ex As Exception
            ' Str(1) stores " 1" as the batch size after any error.
            Dim IntNr As Integer = INIFile.Schreiben("Aktien", "LeewayKursDownload_Max", Str(1), 0)
            Call Fehler.Anzeige("ERROR", "LeewayDownload:Download", ex.Message, True, True, False)
        End Try

        Return Ergebnis
    End Function

    ''' <summary>
    ''' Only the "data" entry becomes prices, reached when its value is neither an object nor a
    ''' string. Object values just print "{" to the console; other keys are ignored.
    ''' </summary>
    Public Shared Function RecourseDict(d As Dictionary(Of String, Object), depth As Integer) As List(Of FIMANAktienKurs)
        Dim LFIMANKursListe As New List(Of FIMANAktienKurs)

        Try
            For Each k As String In d.Keys
                Dim temp2 As String = New String(CChar(vbTab), depth)
                If TypeOf d(k) Is Dictionary(Of String, Object) Then
                    Console.WriteLine("{")
                ElseIf TypeOf d(k) Is String Then
                ElseIf TypeOf d(k) Is ArrayList() Then
                ElseIf k = "data" Then
                    For Each k3 As Dictionary(Of String, Object) In CType(d(k), IEnumerable)
                        Dim AktienKurs As New FIMANAktienKurs
                        AktienKurs.SQLServer = FIMANDatenbank.GSQLServer

                        ' Fields the service does not deliver get neutral values: prices 0,
                        ' factors 1.
                        AktienKurs.NR = 0
                        ' WertCheck turns JSON nulls into ""; a missing key still throws and ends
                        ' parsing with the records read so far.
                        AktienKurs.AKTIENFIRMA = WertCheck(k3("Name")).ToString
                        AktienKurs.ISIN = WertCheck(k3("ISIN")).ToString
                        AktienKurs.KursClose = ConvertToDouble(WertCheck(k3("previousClose")).ToString.Replace(".", ","))
                        AktienKurs.KursOpen = 0
                        AktienKurs.KursHigh = 0
                        AktienKurs.KursLow = 0
                        AktienKurs.Eurofaktor = 1
                        AktienKurs.SPLITTINGFAKTOR = 1
                        ' The type is fixed to Close, so only the first branch runs and
                        ' previousCloseDate gives the date.
                        AktienKurs.KursArt = 0
                        AktienKurs.Umsatz = 0

                        Select Case AktienKurs.KursArt
                            Case 0  'Close
                                AktienKurs.KursDatum = ConvertToDate(WertCheck(k3("previousCloseDate")).ToString)
                            Case 1  'Intraday
                                AktienKurs.KursDatum = ConvertToDate(WertCheck(k3("previousCloseDate")).ToString).AddMinutes(ConvertToDouble(k3("Uhrzeit").ToString))
                            Case Else
                                AktienKurs.KursDatum = ConvertToDate(WertCheck(k3("previousCloseDate")).ToString)
                        End Select
                        AktienKurs.DATUM = AktienKurs.KursDatum.ToOADate
                        AktienKurs.Waehrung = WertCheck(k3("currencyCode")).ToString
                        AktienKurs.WKN = ""
                        AktienKurs.Info = WertCheck(k3("Type")).ToString
                        AktienKurs.UID = ""
                        AktienKurs.PROVIDER = "Leeway-Kurs"
                        AktienKurs.adj_high = 0
                        AktienKurs.adj_low = 0
                        AktienKurs.adj_close = 0
                        AktienKurs.adj_open = 0
                        AktienKurs.adj_volume = 0
                        AktienKurs.dividend = 0
                        AktienKurs.exchange = WertCheck(k3("Exchange")).ToString

                        LFIMANKursListe.Add(AktienKurs)
                    Next
                Else

                End If
            Next
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "LeewayDownload:RecourseDict", ex.Message, True, True, False)
        End Try

        Return LFIMANKursListe
    End Function

    ''' <summary>
    ''' Nothing becomes ""; any other value goes through CStr.
    ''' </summary>
    Public Shared Function WertCheck(Wert As Object) As String
        If Not IsNothing(Wert) Then
            Return CStr(Wert)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Writes the prices to today's dated file; an empty configured path falls back to
    ''' Boot_EigeneDateien. Returns True only when every line was written.
    ''' </summary>
    Public Shared Function SpeichernKurse(AktienKursListe As List(Of FIMANAktienKurs)) As Boolean
        Dim Ergebnis As Boolean = False
        Dim Pfad As String = Datum_Wandler(Parameter_Intraday_Leeway_Pfad_laden())
        Dim Dateiname As String
        Dim Datei As String

        Try
            Dateiname = Format(Now, "yyyyMMdd") & ".txt"
            If Pfad = "" Then
                Pfad = QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien)
            End If

            If FileExist(QualifyPath(Pfad) & Dateiname) = True Then
                System.IO.File.Delete(QualifyPath(Pfad) & Dateiname)
            End If

            If FileExist(QualifyPath(Pfad) & Dateiname) = False Then
                Datei = QualifyPath(Pfad) & Dateiname
                System.IO.File.AppendAllText(Datei, "LeewayKurse2022" & Environment.NewLine)
                System.IO.File.AppendAllText(Datei, "ISIN;Name;Datum;Exchange;Waehrung;Info;close;leer" & Environment.NewLine)

                For Each AktienKurs As FIMANAktienKurs In AktienKursListe
                    Dim Zeile As String = ""
                    ' If a field is Nothing, Trim throws, Zeile stays "" and an empty line is
                    ' still written.
                    Try
                        ' The close uses the current culture's ToString, not the Zahlformat used
                        ' in DownloadKurse.
                        Zeile = AktienKurs.ISIN.Trim & ";" & AktienKurs.AKTIENFIRMA.Trim & ";" & AktienKurs.KursDatum.ToShortDateString & ";" & AktienKurs.exchange.Trim & ";" & AktienKurs.Waehrung.Trim & ";" & AktienKurs.Info.Trim & ";" & AktienKurs.KursClose.ToString & ";"
                    Catch ex2 As Exception
                        Call Fehler.Anzeige("ERROR", "LeewayDownload:Speichern2", ex2.Message, True, True, False)
                    End Try

                    ' Line breaks are removed so each price stays on one line of the file.
                    Zeile = Help.HTML_Wandler(Zeile).Replace(vbLf, "").Replace(vbCr, "")
                    System.IO.File.AppendAllText(Datei, Zeile & Environment.NewLine)
                Next

                Ergebnis = True
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "LeewayDownload:Speichern", ex.Message, True, True, False)
        End Try

        Return Ergebnis
    End Function

    ''' <summary>
    ''' Returns a fixed comma-separated list of three symbols.
    ''' </summary>
    Public Shared Function AktienWert_Ermitteln() As String
        Dim Werte As String = "CBK.XETRA,DBK.XETRA,SAP.XETRA"
        Return Werte
    End Function

End Class
End Namespace
