Imports FIMAN
Imports System.Web.Script.Serialization
Imports FIMAN.FIMANDatenbank
Imports FENROLOR.Internet_Modul

Namespace Global.FIMAN
Module Internet_Kurs_Modul

    ''' <summary>
    ''' Import der Segmentpflege von FENROLOR
    ''' </summary>
    ''' <param name="LStr_File_Name">Dateiname als Text</param>
    ''' <param name="LStr_Kennung">Kennung als Text</param>
    Public Sub Import_Methode_FENROLOR_SEGMENTPFLEGE(ByVal LStr_File_Name As String, ByVal LStr_Kennung As String, ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)

        Dim LStr_Zeile As String = String.Empty
        Dim LInt_File As Integer
        OKON()

        Try

            Dim LStr_KennNr_Abgleich As String = ""
            Dim LStr_KennNr_Wert As String = ""
            Dim LStr_Abgleich_Datenfeld As String = ""
            Dim LStr_Eingabe_Datenfeld As String = ""
            Dim LInt_sql_feldanzahl As Integer
            Dim LInt_Prozent As Integer

            Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, True)

            MDou_Beginn_Zeit = Now.ToOADate


            ' Creating new master records is only allowed for import protocols. Every other
            ' protocol type switches it off.
            If Protokoll.Protokoll_Art = FIMANProtokoll.Art.Import Then
                Aktien_Modul.GBoo_Import_NeuAnlage = LBoo_UebernahmeInStammdaten
            Else
                Aktien_Modul.GBoo_Import_NeuAnlage = False
            End If

            Try
                ' Datei-Nr. freigeben, falls sie noch offen stehen sollte
                LInt_File = FreeFile()
                FileClose(LInt_File)

                ' Datei zur Eingabe öffnen und sperren
                FileOpen(LInt_File, LStr_File_Name, OpenMode.Input, OpenAccess.Read, OpenShare.Default, -1)
                Lock(LInt_File)


            Catch objException As Exception
                Fehler.Anzeige("ERROR", "Import_Methode2", objException, objException.Message, True, True, False)

            End Try


            ' LOF counts bytes, but only line characters without line breaks are added to the byte
            ' count. The percentage therefore ends below 100. For example, 10 lines of 48
            ' characters plus CRLF make 500 bytes, and reading all of them shows 480 / 500 = 96 %.
            Dim LInt_Dateilaenge As Long = LOF(LInt_File)
            Dim LInt_Bytes_gelesen As Long = 0
            Dim LDou_Anzahl As Double = 0, LDou_Records_verarbeitet As Double = 0
            Dim LStr_Haltestelle As String = ""
            Dim LStr_Firma As String

            LStr_Zeile = LineInput(LInt_File)
            ' The file must start with this exact header line. The next line must start with
            ' "Segment:", and the text after it is written into the segment column of every listed
            ' share. For example, "Segment:Prime" gives "Prime".
            If LStr_Zeile = "FENROLOR_SEGMENTPFLEGE" Then
                LStr_Zeile = LineInput(LInt_File)
                If LeftS(LStr_Zeile, 8) = "Segment:" Then
                    LStr_Haltestelle = Mid(LStr_Zeile, 9, Len(LStr_Zeile) - 8)

                Else
                    Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, "fehlerhaftes Format erkannt, kein FENROLOR-Segmentpflege", AgentenSpeakIcons.Error_16x16)
                    FileClose(LInt_File)
                    Exit Sub
                End If

                Do While Not EOF(LInt_File)
                    Dim LObj_Kurs As New FIMANAktienKurs

                    ' The cancel flag is checked before each line. Cancelling closes the file and
                    ' returns before the summary and before the progress bar is hidden.
                    If GBoo_Berechnungs_Abbruch Then
                        FileClose(LInt_File)
                        Exit Sub
                    End If

                    LStr_Zeile = LineInput(LInt_File)
                    LDou_Anzahl += 1
                    Dim LInt_Recordlaenge As Long = Len(LStr_Zeile)
                    LInt_Bytes_gelesen += LInt_Recordlaenge

                    If LInt_Dateilaenge <> 0 Then LInt_Prozent = CInt((LInt_Bytes_gelesen / LInt_Dateilaenge * 100))

                    ' Lines are padded and cut to 200 characters, so text past 200 is dropped. The
                    ' last field also reaches the integer conversion with trailing spaces.
                    LStr_Zeile = Left(LStr_Zeile & Space(200), 200)
                    ' Apostrophes are removed from the whole line, so they never reach the WKN,
                    ' the company name or the segment value.
                    LStr_Zeile = LStr_Zeile.Replace("'", "")

                    ' This runs once per data line, so the total delay grows with the number of
                    ' lines.
                    Wait(1)
                    Dim LBoo_OK As Boolean = True
                    Dim LInt_laenge_soll As Integer = 4
                    If LBoo_OK Then
                        Dim LStr_Kennung_Trennung = ";"

                        Dim LInt_Segment_Nr As Integer
                        If InStr(1, LStr_Zeile, LStr_Kennung_Trennung) > 0 Then

                            ' Data lines need at least three fields: WKN, company name and segment
                            ' number. Segment numbers 1, 2 and 3 select the columns SEGMENT,
                            ' SEGMENT2 and SEGMENT3.
                            Dim LStr_Liste() As String = LStr_Zeile.Split(Char.Parse(LStr_Kennung_Trennung))
                            If LStr_Liste.Length < 3 Then Continue Do
                            LObj_Kurs.WKN = LStr_Liste(0)
                            LObj_Kurs.AKTIENFIRMA = LStr_Liste(1)
                            LInt_Segment_Nr = ConvertToInteger(LStr_Liste(2))

                            LStr_KennNr_Abgleich = "KENNNR"
                            LStr_KennNr_Wert = LObj_Kurs.WKN

                            Select Case LInt_Segment_Nr
                                Case 1
                                    LStr_Abgleich_Datenfeld = "SEGMENT"
                                Case 2
                                    LStr_Abgleich_Datenfeld = "SEGMENT2"
                                Case 3
                                    LStr_Abgleich_Datenfeld = "SEGMENT3"
                                Case Else
                                    Continue Do
                            End Select
                            LStr_Eingabe_Datenfeld = LStr_Haltestelle

                            Aktien_Modul.Prozent_Anzeige(LInt_ImportFenster, Format(LObj_Kurs.KursDatum, "dd.MM.yyyy") & " Der Wert " & LObj_Kurs.AKTIENFIRMA & " wird gepflegt", LInt_Prozent, Protokoll)
                            Aktien_Modul.Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, Format(LObj_Kurs.KursDatum, "dd.MM.yyyy") & " Der Wert " & LObj_Kurs.AKTIENFIRMA & " wird gepflegt", AgentenSpeakIcons.ok_16x16)

                            ' If the "Segment:" line carries no value, every data line is skipped.
                            If LStr_KennNr_Wert <> "" And LStr_Eingabe_Datenfeld <> "" Then
                                Dim LInt_Feld_anzahl As Integer = 0
                                ' The loop runs from 0 up to and including
                                ' Aktien_Datenfelder_Anzahl. The count reaches 2 only when both
                                ' the segment column and KENNNR are listed for table AKTIEN.
                                For LInt_datenfeld = 0 To Aktien_Datenfelder_Anzahl
                                    If LStr_Abgleich_Datenfeld = Aktien_Datenfelder_Name(LInt_datenfeld).Spalte And Aktien_Datenfelder_Name(LInt_datenfeld).Tabelle = "AKTIEN" Then LInt_Feld_anzahl += 1
                                    If LStr_KennNr_Abgleich = Aktien_Datenfelder_Name(LInt_datenfeld).Spalte And Aktien_Datenfelder_Name(LInt_datenfeld).Tabelle = "AKTIEN" Then LInt_Feld_anzahl += 1
                                Next LInt_datenfeld
                                If LInt_Feld_anzahl = 2 Then

                                    Dim LStr_Aktien_Sql As String = ""
                                    Dim LObjAktienName As New FIMANAktienName
                                    ' The share is looked up by KENNNR using the WKN. If no share
                                    ' is found, the line is skipped without a log entry.
                                    LObjAktienName = Aktien_Modul.Aktienname_readQUELLDB(LStr_KennNr_Abgleich, LStr_KennNr_Wert, LSQLServer)
                                    If Not LObjAktienName Is Nothing Then

                                        LStr_Aktien_Sql = "Update AKTIEN set " & LStr_Abgleich_Datenfeld & "= ? WHERE NR =" & Helper.Trim(LObjAktienName.NR.ToString)
                                        ' The column length is passed along, so the update can
                                        ' respect the size of the target column.
                                        Dim LInt_Feldlaenge As Integer = FIMANAktienName.SpaltenLaenge_ermitteln(LStr_Abgleich_Datenfeld)

                                        If AktienStamm_aendern_nachFelder(LObjAktienName, LStr_Abgleich_Datenfeld, LStr_Eingabe_Datenfeld, LInt_Feldlaenge, LSQLServer) = False Then
                                            Aktien_Modul.Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, Format(LObj_Kurs.KursDatum, "dd.MM.yyyy") & " " & LObj_Kurs.AKTIENFIRMA & " Fehler: Stammdaten konnten nicht geplegt werden.", AgentenSpeakIcons.Error_16x16)
                                        Else
                                            Aktien_Modul.Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, "Das Datenfeld " & LStr_KennNr_Abgleich & " mit dem Feld " & LStr_Abgleich_Datenfeld & " wurde geändert.", AgentenSpeakIcons.ok_16x16)
                                            LDou_Records_verarbeitet += 1
                                        End If
                                    End If

                                Else
                                    Aktien_Modul.Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, "Das Datenfeld " & LStr_Abgleich_Datenfeld & " ist nicht vorhanden.", AgentenSpeakIcons.Hidden_16x16)
                                    Aktien_Modul.Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, "Das Datenfeld " & LStr_KennNr_Abgleich & " ist nicht vorhanden.", AgentenSpeakIcons.Hidden_16x16)
                                    Aktien_Modul.Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, "Bitte führen Sie ein Programmupdate durch.", AgentenSpeakIcons.Hidden_16x16)
                                End If
                            End If
                        End If
                    End If
                Loop


                Unlock(LInt_File)
                FileClose(LInt_File)
                Aktien_Modul.Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, "Von " & LDou_Anzahl.ToString & " Datensätzen, wurden " & LDou_Records_verarbeitet.ToString & " eingelesen", AgentenSpeakIcons.ok_16x16)
                Dim LDou_Ende_Zeit As Double = Now.ToOADate
                ' The difference of two OA dates is a fraction of a day. Formatting it with
                ' "H:mm:ss" shows the time of day, so 0.5 becomes 12:00:00, and durations of 24
                ' hours or more wrap around.
                Dim LDou_Dauer As Double = (LDou_Ende_Zeit - MDou_Beginn_Zeit)
                Aktien_Modul.Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, "Importdauer: " & Format(DateTime.FromOADate(LDou_Dauer), "H:mm:ss"), AgentenSpeakIcons.ok_16x16)


                GBoo_Berechnung_läuft = False
                Aktien_Modul.ProgressbarAnzeige(Protokoll, LInt_ImportFenster, False)
            Else
                Hauptprotokoll_anzeigen("Import-FENROLOR-Segment", Protokoll, "Formatfehler:Dies ist kein Marktsegment-Pflege-Format", AgentenSpeakIcons.Hidden_16x16)
                FileClose(LInt_File)
            End If

        Catch objException As Exception
            Fehler.Anzeige("ERROR", "Import_Methode_FENROLOR_SEGMENTPFLEGE.1", objException, objException.Message, True, True, False)
            If LInt_File > 0 Then FileClose(LInt_File)

        End Try


    End Sub

    ''' <summary>
    ''' Downloads a list into a dated file and turns each row with exactly 7 comma-separated columns
    ''' into one semicolon-separated line. Returns an empty string if nothing could be read.
    ''' </summary>
    Public Function NTV_de_Liste_laden(ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LStr_Link As String, ByVal LStr_NtvDe_Seitenname As String, ByVal LStr_ImportWaehrung As String) As String
        Dim Ergebnis As String = ""
        Dim LStr_ntv_de As String
        Dim Datum As String
        Dim Waehrung As String = LStr_ImportWaehrung
        Hauptprotokoll_anzeigen("NtvDe_Liste_laden", Protokoll, "Suche " & LStr_NtvDe_Seitenname, AgentenSpeakIcons.ok_16x16)

        Try
            Datum = Format(DateTime.Now, "yyyyMMdd")
            Dim LStr_FileName As String = QualifyPath(Konstante.Boot_EigeneDateien) & "NtvDe" & Datum & ".txt"
            Dim Filename2 As String = QualifyPath(Konstante.Boot_EigeneDateien) & Datum & ".txt"

            If FileExist(LStr_FileName) Then Kill(LStr_FileName)

            LStr_ntv_de = Helper.HttpGetNtvDe(LStr_Link)

            ' Only a positive result is treated as a usable file in Filename2.
            Dim Errorcode As Integer = FIMANDownloadKurslistenNtvDe.GetData(LStr_Link, Filename2)
            If Errorcode > 0 Then
                Dim Anzahl As Integer = 0
                Dim listHtmlReport As List(Of String) = New List(Of String)()
                listHtmlReport = Help.Getfile(Filename2)

                For Each zeile In listHtmlReport
                    Dim SplitZeile() As String = zeile.Split(","c)

                    ' Rows with another column count, such as blank lines, are logged and skipped.
                    ' A comma inside a value also changes the count.
                    If SplitZeile.Length = 7 Then
                        Dim Wert As String = SplitZeile(0)
                        Dim NV As String = SplitZeile(1)
                        ' Dots are removed from the third column, so "1.234" becomes "1234".
                        Dim NVPreis As String = SplitZeile(2).Replace(".", "")
                        Dim EIN As String = SplitZeile(3)
                        Dim M_Cap_Millions As String = SplitZeile(4)
                        Dim GP_Cap_Millions As String = SplitZeile(5)
                        Dim SP_Cap_Millions As String = SplitZeile(6)
                        Dim Zeile_Neu As String = Wert & ";" & NV & ";" & NVPreis & ";" & EIN & ";" & M_Cap_Millions & ";" & GP_Cap_Millions & ";" & SP_Cap_Millions
                        Anzahl += 1
                        Zeile_Neu &= vbNewLine
                        Ergebnis &= Zeile_Neu
                    Else
                        Aktien_Modul.Hauptprotokoll_anzeigen("n-tv.de_Liste_laden", Protokoll, "Von der Seite " & LStr_NtvDe_Seitenname & " stimmte die Spaltenzahl nicht.", AgentenSpeakIcons.Error_16x16)
                        Info_Zeile("ERROR", "Von der Seite " & LStr_NtvDe_Seitenname & " stimmte die Spaltenzahl nicht", "", False)
                    End If
                Next
                Aktien_Modul.Hauptprotokoll_anzeigen("n-tv.de_Liste_laden", Protokoll, "Von der Seite " & LStr_NtvDe_Seitenname & " wurden " & Anzahl.ToString & " Werte ausgelesen", AgentenSpeakIcons.ok_16x16)

                If FileExist(Filename2) Then Kill(Filename2)
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("n-tv.de_Liste_laden", Protokoll, "Die Datei " & LStr_FileName & " kann nicht zwischengespeichert werden.", AgentenSpeakIcons.Error_16x16)
            End If
        Catch ex As System.Exception
            ' The timeout is recognised by its message text, so only this exact German text gets
            ' the link-specific message.
            If ex.Message = "Timeout für Vorgang überschritten" Then
                Fehler.Anzeige("ERROR", "n-tv.de_Liste_laden", ex, "Die Zeit wurde überschritten:" & LStr_Link, True, True, False)
            Else
                Fehler.Anzeige("ERROR", "n-tv.de_Liste_laden", ex, ex.Message, True, True, False)
            End If

        End Try
        Return Ergebnis

    End Function

    ''' <summary>
    ''' Like NTV_de_Liste_laden, but it expects 11 columns and appends the currency and the data
    ''' date. The output has 13 fields per line.
    ''' </summary>
    Public Function Msci_com_Liste_laden(ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LStr_Link As String, ByVal LStr_Msci_com_Seitenname As String, ByVal LStr_ImportWaehrung As String) As String
        Dim Ergebnis As String = ""
        Dim LStr_ntv_de As String
        Dim Datum As String

        Dim Waehrung As String = LStr_ImportWaehrung
        Hauptprotokoll_anzeigen("Msci_com_Liste_laden", Protokoll, "Suche " & LStr_Msci_com_Seitenname, AgentenSpeakIcons.ok_16x16)

        Try
            ' The data date lies the configured number of days before today. It fills the {DATE}
            ' placeholder in the link and is also used in the file name.
            Datum = Format(DateTime.Now.AddDays(-FIMANParameter.GInt_TageZurueck_MsciCom), "yyyyMMdd")

            LStr_Link = LStr_Link.Replace("{DATE}", Datum)
            LStr_Link = LStr_Link.Replace("{CURRENCY}", Waehrung)

            LStr_ntv_de = Helper.GetHTML(LStr_Link)
            ' A backslash-comma after a digit is an escaped comma inside a number. For example,
            ' "1\,234" becomes "1234", so the later split on commas keeps the column count. All
            ' double quotes are removed as well.
            LStr_ntv_de = LStr_ntv_de.Replace("0\,", "0").Replace("1\,", "1").Replace("2\,", "2").Replace("3\,", "3").Replace("4\,", "4").Replace("5\,", "5")
            LStr_ntv_de = LStr_ntv_de.Replace("6\,", "6").Replace("7\,", "7").Replace("8\,", "8").Replace("9\,", "9").Replace("""", "")

            Dim Filename2 As String = QualifyPath(Konstante.Boot_EigeneDateien) & "MSCI" & Datum & ".txt"

            If FileExist(Filename2) Then Kill(Filename2)

            If SaveText(Filename2, LStr_ntv_de) = True Then
                Dim Anzahl As Integer = 0
                Dim listHtmlReport As List(Of String) = New List(Of String)()
                listHtmlReport = Help.Getfile(Filename2)

                For Each zeile In listHtmlReport
                    Dim SplitZeile() As String = zeile.Split(","c)

                    If SplitZeile.Length = 11 Then
                        Dim Wert As String = SplitZeile(0)
                        Dim NV As String = SplitZeile(1)
                        Dim NVPreis As String = SplitZeile(2).Replace(".", "")
                        Dim EIN As String = SplitZeile(3)
                        Dim MR As String = SplitZeile(4)
                        Dim M_Cap_Millions As String = SplitZeile(5)
                        Dim GP_Cap_Millions As String = SplitZeile(6)
                        Dim SP_Cap_Millions As String = SplitZeile(7)
                        Dim US_Cap_Millions As String = SplitZeile(8)
                        Dim EU_Cap_Millions As String = SplitZeile(9)
                        Dim JP_Cap_Millions As String = SplitZeile(10)
                        ' Datum is yyyyMMdd. Characters 6-7, 4-5 and 0-3 rebuild it as dd.MM.yyyy.
                        Dim Zeile_Neu As String = Wert & ";" & NV & ";" & NVPreis & ";" & EIN & ";" & MR & ";" & M_Cap_Millions & ";" & GP_Cap_Millions & ";" & SP_Cap_Millions & ";" & US_Cap_Millions & ";" & EU_Cap_Millions & ";" & JP_Cap_Millions & ";" & Waehrung & ";" & Datum.Substring(6, 2) & "." & Datum.Substring(4, 2) & "." & Datum.Substring(0, 4)
                        Anzahl += 1
                        Zeile_Neu &= vbNewLine
                        Ergebnis &= Zeile_Neu
                    Else
                        Aktien_Modul.Hauptprotokoll_anzeigen("Msci_com_Liste_laden", Protokoll, "Von der Seite " & LStr_Msci_com_Seitenname & " stimmte die Spaltenzahl nicht.", AgentenSpeakIcons.Error_16x16)
                        Info_Zeile("ERROR", "Von der Seite " & LStr_Msci_com_Seitenname & " stimmte die Spaltenzahl nicht", "", False)
                    End If
                Next
                Aktien_Modul.Hauptprotokoll_anzeigen("Msci_com_Liste_laden", Protokoll, "Von der Seite " & LStr_Msci_com_Seitenname & " wurden " & Anzahl.ToString & " Werte ausgelesen", AgentenSpeakIcons.ok_16x16)

                If FileExist(Filename2) Then Kill(Filename2)
            Else
                Aktien_Modul.Hauptprotokoll_anzeigen("Msci_com_Liste_laden", Protokoll, "Die Datei " & Filename2 & " kann nicht zwischengespeichert werden.", AgentenSpeakIcons.Error_16x16)
            End If

        Catch ex As System.Exception
            If ex.Message = "Timeout für Vorgang überschritten" Then
                Fehler.Anzeige("ERROR", "Msci_com_Liste_laden", ex, "Die Zeit wurde überschritten:" & LStr_Link, True, True, False)
            Else
                Fehler.Anzeige("ERROR", "Msci_com_Liste_laden", ex, ex.Message, True, True, False)
            End If
        End Try
        Return Ergebnis

    End Function
End Module


Public Class KategorienDownload
    ''' <summary>
    ''' Fetches the category list as JSON and saves each named entry. An entry is changed if its
    ''' NrWeb already exists, otherwise it is added.
    ''' </summary>
    Public Shared Function Download(ByVal LSQLServer As SQLDatenbank, Protokoll As FIMANProtokoll, LvGitter_ImportListe As ListView) As List(Of FIMAN.FIMANAktienKategorien)
        Dim LobjKategorien As New List(Of FIMAN.FIMANAktienKategorien)
        Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        Try
            ' The requested count defaults to 50. After a non-empty result it is stored raised by
            ' 10 (50 is requested, 60 is stored), so each successful run asks for more.
            Dim DOWN_MAX As Integer = INIFile.Auslesen("Aktien", "KategorienDownload_Max", 50, 0)
            If FIMANMandant.GHomepage.KategorienService = "" Then FIMANMandant.GHomepage.KategorienService = Konstante.KategorienService()
            Dim LStrFilename As String = FIMANMandant.GHomepage.KategorienService & "?format=json&num=" & DOWN_MAX.ToString
            DOWN_MAX += 10

            Dim Json As String = Internet_Modul.Internet_Readfile(LStrFilename)
            If Helper.DataInService(Json) Then
                Dim serializer As New JavaScriptSerializer
                Dim result As Dictionary(Of String, Object) = serializer.Deserialize(Of Dictionary(Of String, Object))(Json)
                If Not result Is Nothing Then
                    LobjKategorien = RecourseDict(result, 0)
                    If LobjKategorien.Count > 0 Then
                        Dim LInt_Wert_gefunden As Integer = 0
                        For Each LKategorien As FIMAN.FIMANAktienKategorien In LobjKategorien
                            LKategorien.SQLServer = GSQLServer
                            ' Entries whose NAME could not be read have an empty name and are
                            ' skipped here.
                            If LKategorien.Name <> "" Then
                                If FIMANAktienKategorien.ReadNrWeb(LKategorien.NrWeb, GSQLServer, FIMANMandant.GMandant) Then
                                    If LKategorien.Change(LSQLServer, FIMANMandant.GMandant) Then
                                        Aktien_Modul.Hauptprotokoll_anzeigen("Download Kategorien", Protokoll, " ändere (" & LKategorien.NrWeb.ToString & ") " & LKategorien.Name, AgentenSpeakIcons.ok_16x16)
                                    End If

                                Else
                                    If LKategorien.Add(LSQLServer, FIMANMandant.GMandant) Then

                                        Aktien_Modul.Hauptprotokoll_anzeigen("Download Kategorien", Protokoll, " sichere (" & LKategorien.NrWeb.ToString & ") " & LKategorien.Name, AgentenSpeakIcons.ok_16x16)
                                    End If
                                End If
                            End If
                        Next
                        LInt_Wert_gefunden += 1
                        Dim lint_1_Ergebnis As Integer = INIFile.Schreiben("Aktien", "KategorienDownload_Max", DOWN_MAX, 0)
                    End If
                Else
                    ' If the data cannot be read or an error occurs, the stored count is reset to
                    ' 1.
                    Dim LInt_Wert_gefunden As Integer = INIFile.Schreiben("Aktien", "KategorienDownload_Max", Str(1), 0)
                    Aktien_Modul.Hauptprotokoll_anzeigen("Download Kategorien", Protokoll, " Der Kategorien-Service steht online nicht zur Verfügung.", AgentenSpeakIcons.Error_16x16)

                End If
            Else
                Info_Zeile("WARNING", "Es gibt keine Kategorien-Daten:" & LStrFilename, "", False)
                Aktien_Modul.Hauptprotokoll_anzeigen("Download Kategorien", Protokoll, " Es gibt keine Kategorien-Daten.", AgentenSpeakIcons.ok_16x16)
            End If

        Catch ex As Exception
            Dim LInt_Wert_gefunden As Integer = INIFile.Schreiben("Aktien", "KategorienDownload_Max", Str(1), 0)
            Fehler.Anzeige("ERROR", "download-Kategorien", ex, ex.Message, True, True, False)
        End Try
        Return LobjKategorien
    End Function

    ''' <summary>
    ''' Expects a top-level object whose values are arrays of objects. The values of those objects
    ''' are objects with NR and NAME. Any other shape throws in a cast, and the Catch returns the
    ''' entries collected so far.
    ''' </summary>
    Public Shared Function RecourseDict(d As Dictionary(Of String, Object), depth As Integer) As List(Of FIMAN.FIMANAktienKategorien)
        Dim LObjKategorienListe As New List(Of FIMAN.FIMANAktienKategorien)
        Try

            For Each value In d.Values
                Dim x = DirectCast(value, System.Collections.ArrayList)
                Dim prefix As String = New String(ControlChars.Tab, depth)

                For Each m As Object In x
                    Dim newDict = DirectCast(m, Dictionary(Of String, Object))

                    For Each item In newDict.Values
                        Dim LObjItem = DirectCast(item, Dictionary(Of String, Object))
                        Dim LObjKategorien As New FIMAN.FIMANAktienKategorien
                        LObjKategorien.SQLServer = GSQLServer
                        Try
                            ' If NR is missing or cannot be converted, NrWeb becomes 0 and is
                            ' logged, but the entry is still added.
                            LObjKategorien.NrWeb = ConvertToInteger(LObjItem.Item("NR").ToString)
                        Catch ex As Exception
                            LObjKategorien.NrWeb = 0
                            FIMANLogging.Add("SettingsDownload-werte", "Wert (NR) mit Kategorien-NR:" & LObjKategorien.NrWeb.ToString & " Fehler:" & ex.Message, "24.04.22.2061", GSQLServer, FIMANMandant.GMandant)
                        End Try

                        Try
                            ' If NAME is missing, the name stays empty, so Download will skip the
                            ' entry.
                            LObjKategorien.Name = Help.HTML_Wandler(LObjItem.Item("NAME").ToString)
                        Catch ex As Exception
                            LObjKategorien.Name = ""
                            FIMANLogging.Add("SettingsDownload-werte", "Wert (NR) mit Kategorien-NR:" & LObjKategorien.NrWeb.ToString & " Fehler:" & ex.Message, "24.04.22.2061", GSQLServer, FIMANMandant.GMandant)
                        End Try
                        LObjKategorienListe.Add(LObjKategorien)

                    Next
                Next
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RecourseDict-Kategorien", ex, ex.Message, True, True, False)
        End Try
        Return LObjKategorienListe

    End Function

End Class

Public Class Kurs

End Class

End Namespace
