Imports FIMAN.Upload

Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Processes every download entry of the current client in turn. Each entry is fetched,
    ''' converted to text and handed to the automatic import. The settings passed in are forwarded
    ''' unchanged to Automatik_Erkennung.
    ''' </summary>
    Public Sub Download_Kurslisten(ByVal LBoo_SchlußText_anzeigen As Boolean,
                                   ByVal Protokoll As FIMANProtokoll,
                                   ByVal LInt_ImportFenster As ImportFenster,
                                   ByVal LBoo_Protokoll_sichern As Boolean,
                                   ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                   ByVal LvGitter_ImportListe As ListView,
                                   ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                   ByVal LSQLServer As SQLDatenbank)

        Dim LStr_KurslisteDownloadName As String = ""
        Dim LStr_KurslisteDownloadLink As String = ""
        Dim LStr_akt_Zeit As String

        ' The same separator is used for every converted text file, so the import must expect
        ' semicolons.
        Dim LStr_SpaltenTrenner_Alt As String = ";"
        Dim LVar_Anzahl_Gesamt As Integer = 0
        Dim LVar_Feiertage As Helper.StringInt

        LVar_Feiertage = Aktien_Modul.GetSetting_BoersenFeiertage(LSQLServer)
        ' Only day and month are compared, so one holiday entry applies in every year.
        Dim LStr_akt_datum As String = Format(Now, "dd.MM.")

        ' The holiday setting is searched as plain text for today's "dd.MM." (for example
        ' "24.12."). Zero means not found, so downloads run only on days not listed. Entries must
        ' use the same two-digit, dot-terminated form to match.
        If InStr(LVar_Feiertage.Text, LStr_akt_datum) = 0 Then
            Dim LList_Downloadliste As List(Of FIMANAktienDownloadliste) = New List(Of FIMANAktienDownloadliste)
            LList_Downloadliste = FIMANAktienDownloadliste.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            If LList_Downloadliste.Count > 0 Then
                For Each LSTRU_Kursliste As FIMANAktienDownloadliste In LList_Downloadliste
                    ' Entries without a name are skipped, since the name is used in every log line
                    ' and mail subject.
                    If LSTRU_Kursliste.BEZEICHNUNG = Nothing Then Continue For

                    Dim eDatumsSpalte As Integer = LSTRU_Kursliste.DatumsSpalte

                    ' An entry already updated today at or after the start of its window is
                    ' skipped, so it is not processed again inside the window. One added or last
                    ' updated earlier today still runs.
                    Dim LDat_Fenster_Beginn As Date
                    If Not Date.TryParse(LSTRU_Kursliste.ZEIT_VON, LDat_Fenster_Beginn) Then LDat_Fenster_Beginn = Date.MinValue
                    If LSTRU_Kursliste.LETZTES_UPDATE >= Now.Date.Add(LDat_Fenster_Beginn.TimeOfDay) Then
                        Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & " ist noch nicht fällig", AgentenSpeakIcons.LinksOben)
                        Continue For
                    End If
                    Dim LStr_akt_Zeit_hh_mm As String
                    LStr_akt_Zeit_hh_mm = Format(Now, "HH:mm")
                    Try
                        ' Both bounds are exclusive and compared at minute resolution. With a
                        ' window of 08:00 to 09:00, the 08:00 and 09:00 minutes are skipped and
                        ' 08:01 to 08:59 run. A ZEIT_VON or ZEIT_BIS that TimeValue cannot parse
                        ' throws and is caught by the outer handler for this entry only.
                        If (TimeValue(LStr_akt_Zeit_hh_mm) > TimeValue(LSTRU_Kursliste.ZEIT_VON)) And (TimeValue(LStr_akt_Zeit_hh_mm) < TimeValue(LSTRU_Kursliste.ZEIT_BIS)) Then

                            LStr_KurslisteDownloadName = LSTRU_Kursliste.BEZEICHNUNG
                            LStr_KurslisteDownloadLink = LSTRU_Kursliste.DirektLink
                            Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten", Protokoll, " Versuche folgende Datei zu laden:" & LStr_KurslisteDownloadName, AgentenSpeakIcons.LinksOben)
                            Try
                                Using LOBJ_Network_WebClient As New System.Net.WebClient()
                                Dim LStr_Datei_Inhalt As String = ""
                                Dim LByt_Datei_Inhalt As Byte
                                Dim LStr_Zeilen As Integer = 0
                                LVar_Anzahl_Gesamt = 0
                                ' Every file name below uses this eight-digit year-month-day
                                ' stamp, so one run per day overwrites or reuses the same name.
                                LStr_akt_Zeit = Format(Now, "yyyyMMdd")
                                ' This changes only the in-memory entry. The database keeps the
                                ' old date unless ChangeLetztesUpdate runs after a successful save
                                ' below.
                                LSTRU_Kursliste.LETZTES_UPDATE = Now

                                Dim LStr_Pfad_Ersetzt As String
                                ' All target names for this entry are built from this folder. The
                                ' cURL branches recompute it the same way.
                                LStr_Pfad_Ersetzt = Help.Datum_Wandler(LSTRU_Kursliste.PFAD)

                                If LSTRU_Kursliste.QuelleArt = download Then
                                    Select Case LSTRU_Kursliste.DATEI_FORMAT
                                        Case "CSV"
                                            ' For a direct download this name is not used, because
                                            ' the content is saved as .txt. Only the POST branch
                                            ' writes to the .csv name.
                                            Dim LStr_Ziel_Datei_Name As String = Helper.QualifyPath(LStr_Pfad_Ersetzt & LStr_akt_Zeit & ".csv")
                                            If Not LSTRU_Kursliste.HTTPPost Then
                                                LStr_Datei_Inhalt = Aktien_Modul.NetWebClient_Download(LStr_KurslisteDownloadLink, LOBJ_Network_WebClient, LSTRU_Kursliste.MailFehler)
                                                ' The last-update date is persisted only when the
                                                ' save call reports success. A failed save leaves
                                                ' the entry to be retried on the next call in the
                                                ' window.
                                                If Internet_Modul.Datei_speichern(LStr_Pfad_Ersetzt, LStr_akt_Zeit & ".txt", LStr_Datei_Inhalt, LByt_Datei_Inhalt, LStr_Zeilen, "", Now.ToOADate, False) Then
                                                    If LSTRU_Kursliste.ChangeLetztesUpdate(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                                                        HelperModul.Info_Zeile("ERROR", "Das Datum für das letzte Update konnte für die Downloadliste " & LSTRU_Kursliste.BEZEICHNUNG & " nicht geändert werden")
                                                    End If
                                                End If
                                                Automatik_Erkennung("", Helper.QualifyPath(LStr_Pfad_Ersetzt) & Format(Now, "yyyyMMdd") & ".txt",
                                                    False,
                                                    Protokoll,
                                                    LInt_ImportFenster,
                                                    LBoo_Protokoll_sichern,
                                                    LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                    LBoo_UebernahmeInStammdaten,
                                                    LSQLServer)
                                            Else
                                                ' The POST download writes the file itself and
                                                ' answers "ok" on success.
                                                LStr_Datei_Inhalt = Aktien_Modul.HTTPPost_Download(LStr_KurslisteDownloadLink, LStr_Ziel_Datei_Name, LSTRU_Kursliste.MailFehler)
                                                If LStr_Datei_Inhalt = "ok" AndAlso LSTRU_Kursliste.ChangeLetztesUpdate(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                                                    HelperModul.Info_Zeile("ERROR", "Das Datum für das letzte Update konnte für die Downloadliste " & LSTRU_Kursliste.BEZEICHNUNG & " nicht geändert werden")
                                                End If
                                            End If

                                        Case "TXT"
                                            Dim LStr_Ziel_Datei_Name As String = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".txt"
                                            If Not LSTRU_Kursliste.HTTPPost Then
                                                LStr_Datei_Inhalt = Aktien_Modul.NetWebClient_Download(LStr_KurslisteDownloadLink, LOBJ_Network_WebClient, LSTRU_Kursliste.MailFehler)
                                            Else
                                                LStr_Datei_Inhalt = Aktien_Modul.HTTPPost_Download(LStr_KurslisteDownloadLink, LStr_Ziel_Datei_Name, LSTRU_Kursliste.MailFehler)
                                            End If
                                            If Internet_Modul.Datei_speichern(LStr_Pfad_Ersetzt, LStr_akt_Zeit & ".txt", LStr_Datei_Inhalt, LByt_Datei_Inhalt, LStr_Zeilen, "", Now.ToOADate, False) Then
                                                ' The date column is added after the file is on disk
                                                ' and before the import below reads it.
                                                Aktien_Modul.DatumErgaenzen(LStr_Ziel_Datei_Name, LSTRU_Kursliste.DATUMSETZEN)
                                                If LSTRU_Kursliste.ChangeLetztesUpdate(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                                                    HelperModul.Info_Zeile("ERROR", "Das Datum für das letzte Update konnte für die Downloadliste " & LSTRU_Kursliste.BEZEICHNUNG & " nicht geändert werden")
                                                End If
                                            End If
                                            ' The import always reads today's .txt in the target
                                            ' folder, whether or not the save above succeeded.
                                            Automatik_Erkennung("", Helper.QualifyPath(LStr_Pfad_Ersetzt) & Format(Now, "yyyyMMdd") & ".txt",
                                                False,
                                                Protokoll,
                                                LInt_ImportFenster,
                                                LBoo_Protokoll_sichern,
                                                LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                LBoo_UebernahmeInStammdaten,
                                                LSQLServer)
                                        Case "XLS"
                                            Dim LStr_Ziel_Datei_Name As String = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xls"
                                            If Not LSTRU_Kursliste.HTTPPost Then
                                                LStr_Datei_Inhalt = Aktien_Modul.NetWebClient_Download(LStr_KurslisteDownloadLink, LOBJ_Network_WebClient, LSTRU_Kursliste.MailFehler)
                                                If Internet_Modul.Datei_speichern(LStr_Pfad_Ersetzt, LStr_akt_Zeit & ".xls", LStr_Datei_Inhalt, LByt_Datei_Inhalt, LStr_Zeilen, "", Now.ToOADate, False) Then
                                                    If LSTRU_Kursliste.ChangeLetztesUpdate(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                                                        HelperModul.Info_Zeile("ERROR", "Das Datum für das letzte Update konnte für die Downloadliste " & LSTRU_Kursliste.BEZEICHNUNG & " nicht geändert werden")
                                                    End If
                                                    ' The converter writes a semicolon-separated .txt
                                                    ' with the same base name next to the spreadsheet.
                                                    ' The import below reads that file, so conversion
                                                    ' must finish first.
                                                    LVar_Anzahl_Gesamt = FIMANExcelKonverter.Convert(Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xls", Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".txt", LStr_SpaltenTrenner_Alt, eDatumsSpalte)
                                                End If
                                            Else
                                                LStr_Datei_Inhalt = Aktien_Modul.HTTPPost_Download(LStr_KurslisteDownloadLink, LStr_Ziel_Datei_Name, LSTRU_Kursliste.MailFehler)
                                                ' The converter reads LStr_Ziel_Datei_Name, so the
                                                ' POST download must have written the file under
                                                ' that name.
                                                LVar_Anzahl_Gesamt = FIMANExcelKonverter.Convert(LStr_Ziel_Datei_Name, Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".txt", LStr_SpaltenTrenner_Alt, eDatumsSpalte)
                                            End If

                                            ' LVar_Anzahl_Gesamt is declared for the whole method.
                                            ' It is reset for each entry, so it stays zero when
                                            ' no conversion ran for this entry.
                                            Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten:Konvertierung", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & ": Es wurden " & LVar_Anzahl_Gesamt.ToString & " für " & LStr_Ziel_Datei_Name & " Konvertierungen durchgeführt.", AgentenSpeakIcons.LinksOben)
                                            Automatik_Erkennung("", Helper.QualifyPath(LStr_Pfad_Ersetzt) & Format(Now, "yyyyMMdd") & ".txt", False, Protokoll,
                                                LInt_ImportFenster,
                                                LBoo_Protokoll_sichern,
                                                LBoo_Kurse_ueberschreiben,
                                                LvGitter_ImportListe,
                                                LBoo_UebernahmeInStammdaten, LSQLServer)
                                        Case "XLSX"
                                            Dim LStr_Ziel_Datei_Name As String = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xlsx"
                                            If Not LSTRU_Kursliste.HTTPPost Then
                                                LStr_Datei_Inhalt = Aktien_Modul.NetWebClient_Download(LStr_KurslisteDownloadLink, LOBJ_Network_WebClient, LSTRU_Kursliste.MailFehler)
                                                If Internet_Modul.Datei_speichern(LStr_Pfad_Ersetzt, LStr_akt_Zeit & ".xlsx", LStr_Datei_Inhalt, LByt_Datei_Inhalt, LStr_Zeilen, "", Now.ToOADate, False) Then
                                                    If LSTRU_Kursliste.ChangeLetztesUpdate(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                                                        HelperModul.Info_Zeile("ERROR", "Das Datum für das letzte Update konnte für die Downloadliste " & LSTRU_Kursliste.BEZEICHNUNG & " nicht geändert werden")
                                                    End If
                                                    LVar_Anzahl_Gesamt = FIMANExcelKonverter.Convert(Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xlsx", Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".txt", LStr_SpaltenTrenner_Alt, eDatumsSpalte)
                                                End If
                                            Else
                                                LStr_Datei_Inhalt = Aktien_Modul.HTTPPost_Download(LStr_KurslisteDownloadLink, LStr_Ziel_Datei_Name, LSTRU_Kursliste.MailFehler)
                                                ' An empty result from the POST download counts as a
                                                ' missing file, and conversion is skipped.
                                                If LStr_Datei_Inhalt <> "" Then
                                                    LVar_Anzahl_Gesamt = FIMANExcelKonverter.Convert(LStr_Ziel_Datei_Name, Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".txt", LStr_SpaltenTrenner_Alt, eDatumsSpalte)
                                                Else
                                                    Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten/konvertieren", Protokoll, " Die Datei ist leider nicht vorhanden:" & LStr_KurslisteDownloadLink, AgentenSpeakIcons.Error_)
                                                End If
                                            End If

                                            Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten:Konvertierung", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & ": Es wurden " & LVar_Anzahl_Gesamt.ToString & " für " & LStr_Ziel_Datei_Name & " Konvertierungen durchgeführt.", AgentenSpeakIcons.LinksOben)

                                            Automatik_Erkennung("", Helper.QualifyPath(LStr_Pfad_Ersetzt) & Format(Now, "yyyyMMdd") & ".txt", False, Protokoll,
                                                LInt_ImportFenster,
                                                LBoo_Protokoll_sichern,
                                                LBoo_Kurse_ueberschreiben,
                                                LvGitter_ImportListe,
                                                LBoo_UebernahmeInStammdaten, LSQLServer)
                                    End Select
                                ElseIf LSTRU_Kursliste.QuelleArt = ftpServer Then
                                    Dim files_to_upload_List_XLS As New List(Of String)
                                    ' The whole folder listing is taken once per format and
                                    ' filtered by extension. A file with another extension is
                                    ' ignored by all four loops.
                                    files_to_upload_List_XLS = FIMANFtpServer.GetFilesToUploadAll(LStr_Pfad_Ersetzt)

                                    For Each from_file As String In files_to_upload_List_XLS
                                        ' GetExtension keeps the case of the name and the
                                        ' comparison is case-sensitive, so "KURS.XLS" is not
                                        ' picked up.
                                        If System.IO.Path.GetExtension(from_file) = ".xls" Then
                                            Try
                                                ' Replace changes every ".xls" in the name, not only
                                                ' the extension. For example, "kurs.xls" becomes
                                                ' "kurs.txt".
                                                Dim LStr_ZielDateiName As String = from_file.Replace(".xls", ".txt")

                                                If LStr_ZielDateiName <> "" Then
                                                    LVar_Anzahl_Gesamt = FIMANExcelKonverter.Convert(Helper.QualifyPath(LStr_Pfad_Ersetzt) & from_file, Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_ZielDateiName, LStr_SpaltenTrenner_Alt, eDatumsSpalte)
                                                    Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten:Konvertierung", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & ": Es wurden " & LVar_Anzahl_Gesamt.ToString & " für " & LStr_ZielDateiName & " Konvertierungen durchgeführt.", AgentenSpeakIcons.LinksOben)
                                                Else
                                                    Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten/konvertieren", Protokoll, " Die Datei ist leider nicht vorhanden:" & from_file, AgentenSpeakIcons.Error_)
                                                End If
                                            Catch ex As Exception
                                                ' The handler is per file, so one failing conversion
                                                ' is logged and mailed while the rest of the folder
                                                ' is still processed.
                                                Fehler.Anzeige("ERROR", "Download_KurslistenXLS", ex, ex.Message & ":" & LSTRU_Kursliste.BEZEICHNUNG & ":" & from_file)
                                                Dim mailBetreff As String = "Konvertierungsfehler XLS " & LSQLServer.SQLServerName & ": " & LSTRU_Kursliste.BEZEICHNUNG & " (" & from_file & ")"
                                                Dim mailText As String = ex.Message
                                                FIMANMail.Mail_checken("Fehler", FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort, Konstanten.NewsEmpfaenger(), mailBetreff, mailText)
                                            End Try
                                        End If
                                    Next
                                    Dim files_to_upload_List_XLSX As New List(Of String)
                                    files_to_upload_List_XLSX = FIMANFtpServer.GetFilesToUploadAll(LStr_Pfad_Ersetzt)

                                    For Each from_file As String In files_to_upload_List_XLS
                                        If System.IO.Path.GetExtension(from_file) = ".xlsx" Then
                                            Try
                                                Dim LStr_ZielDateiName As String = from_file.Replace(".xlsx", ".txt")

                                                LVar_Anzahl_Gesamt = FIMANExcelKonverter.Convert(Helper.QualifyPath(LStr_Pfad_Ersetzt) & from_file, Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_ZielDateiName, LStr_SpaltenTrenner_Alt, eDatumsSpalte)
                                                Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten:Konvertierung", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & ": Es wurden " & LVar_Anzahl_Gesamt.ToString & " für " & LStr_ZielDateiName & " Konvertierungen durchgeführt.", AgentenSpeakIcons.LinksOben)
                                            Catch ex As Exception
                                                Fehler.Anzeige("ERROR", "Download_KurslistenXLSX", ex, ex.Message & ":" & LSTRU_Kursliste.BEZEICHNUNG & ":" & from_file)
                                                Dim mailBetreff As String = "Konvertierungsfehler XLSX " & LSQLServer.SQLServerName & ": " & LSTRU_Kursliste.BEZEICHNUNG & " (" & from_file & ")"
                                                Dim mailText As String = ex.Message
                                                FIMANMail.Mail_checken("Fehler", FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort, Konstanten.NewsEmpfaenger(), mailBetreff, mailText)
                                            End Try
                                        End If
                                    Next

                                    Dim files_to_upload_List_XML As New List(Of String)
                                    files_to_upload_List_XML = FIMANFtpServer.GetFilesToUploadAll(LStr_Pfad_Ersetzt)

                                    For Each from_file As String In files_to_upload_List_XML
                                        If System.IO.Path.GetExtension(from_file) = ".xml" Then
                                            Try
                                                ' As with the spreadsheets, every ".xml" in the name
                                                ' is replaced. The .txt result lands in the same
                                                ' folder.
                                                Dim LStr_ZielDateiName As String = from_file.Replace(".xml", ".txt")

                                                LVar_Anzahl_Gesamt = FIMANExcelKonverter.Convert(Helper.QualifyPath(LStr_Pfad_Ersetzt) & from_file, Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_ZielDateiName, LStr_SpaltenTrenner_Alt, eDatumsSpalte)
                                                Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten:Konvertierung", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & ": Es wurden " & LVar_Anzahl_Gesamt.ToString & " für " & LStr_ZielDateiName & " Konvertierungen durchgeführt.", AgentenSpeakIcons.LinksOben)
                                            Catch ex As Exception
                                                Fehler.Anzeige("ERROR", "Download_KurslistenXML", ex, ex.Message & ":" & LSTRU_Kursliste.BEZEICHNUNG & ":" & from_file)
                                                Dim mailBetreff As String = "Konvertierungsfehler XML " & LSQLServer.SQLServerName & ": " & LSTRU_Kursliste.BEZEICHNUNG & " (" & from_file & ")"
                                                Dim mailText As String = ex.Message
                                                FIMANMail.Mail_checken("Fehler", FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort, Konstanten.NewsEmpfaenger(), mailBetreff, mailText)
                                            End Try
                                        End If
                                    Next

                                    Dim files_to_upload_List_HTML As New List(Of String)
                                    files_to_upload_List_HTML = FIMANFtpServer.GetFilesToUploadAll(LStr_Pfad_Ersetzt)

                                    For Each from_file As String In files_to_upload_List_HTML
                                        If System.IO.Path.GetExtension(from_file) = ".html" Then
                                            Try
                                                ' Only the exact extension ".html" is handled. A
                                                ' ".htm" file matches none of the loops.
                                                Dim LStr_ZielDateiName As String = from_file.Replace(".html", ".txt")

                                                LVar_Anzahl_Gesamt = FIMANExcelKonverter.Convert(Helper.QualifyPath(LStr_Pfad_Ersetzt) & from_file, Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_ZielDateiName, LStr_SpaltenTrenner_Alt, eDatumsSpalte)
                                                Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten:Konvertierung", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & ": Es wurden " & LVar_Anzahl_Gesamt.ToString & " für " & LStr_ZielDateiName & " Konvertierungen durchgeführt.", AgentenSpeakIcons.LinksOben)
                                            Catch ex As Exception
                                                ' The mail subject carries the SQL server name and
                                                ' the file, so recipients can tell which
                                                ' installation and which file failed.
                                                Fehler.Anzeige("ERROR", "Download_KurslistenHTML", ex, ex.Message & ":" & LSTRU_Kursliste.BEZEICHNUNG & ":" & from_file)
                                                Dim mailBetreff As String = "Konvertierungsfehler HTML " & LSQLServer.SQLServerName & ": " & LSTRU_Kursliste.BEZEICHNUNG & " (" & from_file & ")"
                                                Dim mailText As String = ex.Message
                                                FIMANMail.Mail_checken("Fehler", FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort, Konstanten.NewsEmpfaenger(), mailBetreff, mailText)
                                            End Try
                                        End If
                                    Next
                                ElseIf LSTRU_Kursliste.QuelleArt = Curl Then
                                    ' An empty cURL link only produces a warning. Nothing is
                                    ' downloaded and the last-update date is not touched.
                                    If LSTRU_Kursliste.CurlLink <> "" Then
                                        Dim LStr_Curl_Datei_Name As String = ""
                                        LStr_akt_Zeit = Format(Now, "yyyyMMdd")

                                        LStr_Pfad_Ersetzt = Help.Datum_Wandler(LSTRU_Kursliste.PFAD)

                                        ' A DATEI_FORMAT other than these six leaves the file name
                                        ' empty.
                                        Select Case LSTRU_Kursliste.DATEI_FORMAT
                                            Case "CSV"
                                                LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".csv"
                                            Case "TXT"
                                                LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".txt"
                                            Case "XLS"
                                                LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xls"
                                            Case "XLSX"
                                                LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xlsx"
                                            Case "XML"
                                                LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xml"
                                            Case "HTML"
                                                LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".html"
                                        End Select
                                        ' Today's file is fetched only once. A later call inside
                                        ' the same window finds it and just logs that it exists.
                                        If My.Computer.FileSystem.FileExists(LStr_Curl_Datei_Name) = False Then
                                            Helper.Download_Curl(LStr_Curl_Datei_Name, LSTRU_Kursliste.CurlLink)
                                        Else
                                            Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten:cURL", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & ": Die Datei ist bereits vorhanden:" & LStr_akt_Zeit, AgentenSpeakIcons.LinksOben)
                                        End If
                                    Else
                                        HelperModul.Info_Zeile("WARNING", "Der Hinweis zu cURL ist leer:" & LSTRU_Kursliste.BEZEICHNUNG)
                                    End If

                                ElseIf LSTRU_Kursliste.QuelleArt = CurlFile Then
                                    If LSTRU_Kursliste.CurlFileLink <> "" Then
                                        ' CurlFileLink must name an existing file. Otherwise only
                                        ' a warning is written for this entry.
                                        If My.Computer.FileSystem.FileExists(LSTRU_Kursliste.CurlFileLink) Then
                                            Dim LStr_Curl_Datei_Name As String = ""
                                            LStr_akt_Zeit = Format(Now, "yyyyMMdd")

                                            LStr_Pfad_Ersetzt = Help.Datum_Wandler(LSTRU_Kursliste.PFAD)

                                            Select Case LSTRU_Kursliste.DATEI_FORMAT
                                                Case "CSV"
                                                    LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".csv"
                                                Case "TXT"
                                                    LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".txt"
                                                Case "XLS"
                                                    LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xls"
                                                Case "XLSX"
                                                    LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xlsx"
                                                Case "XML"
                                                    LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".xml"
                                                Case "HTML"
                                                    LStr_Curl_Datei_Name = Helper.QualifyPath(LStr_Pfad_Ersetzt) & LStr_akt_Zeit & ".html"
                                            End Select
                                            If My.Computer.FileSystem.FileExists(LStr_Curl_Datei_Name) = False Then
                                                HelperModul.Info_Zeile("WARNING", "Download_CurlFile geht noch nicht")
                                            Else
                                                Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten:cURL", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & ": Die Datei ist bereits vorhanden:" & LStr_akt_Zeit, AgentenSpeakIcons.LinksOben)
                                            End If
                                        Else
                                            HelperModul.Info_Zeile("WARNING", "Der Datei-Link für den CURL-Filenamen existiert nicht:" & LSTRU_Kursliste.BEZEICHNUNG)
                                        End If
                                    Else
                                        HelperModul.Info_Zeile("WARNING", "Der Datei-Link zu cURL ist leer:" & LSTRU_Kursliste.BEZEICHNUNG)
                                    End If
                                End If
                                End Using
                            Catch ex As Exception
                                ' A failure while fetching or converting one entry is logged under
                                ' its name. The loop then continues with the next entry.
                                Fehler.Anzeige("ERROR", "Download_Kurslisten", ex, ex.Message & ":" & LSTRU_Kursliste.BEZEICHNUNG)
                            End Try
                        Else
                            Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten", Protokoll, " " & LSTRU_Kursliste.BEZEICHNUNG & " ist außerhalb der Zeit", AgentenSpeakIcons.LinksOben)
                        End If
                    Catch ex As Exception
                        ' This outer handler also catches time-window parse errors, which happen
                        ' before any download starts.
                        Fehler.Anzeige("ERROR", "Internet_Kurs_Modul:Download_Kurslisten", ex, ex.Message & ":" & LSTRU_Kursliste.BEZEICHNUNG)
                    End Try
                Next
            End If
            ' The separator line is written whenever the day is not a holiday, even when no entry
            ' was due or the list was empty.
            Aktien_Modul.Hauptprotokoll_anzeigen_Strich(False, "Kurlistenanbieter", Protokoll)
        Else
            ' Any day found in the holiday setting lands here, whatever the message text names. No
            ' entry is processed at all on such a day.
            Aktien_Modul.Hauptprotokoll_anzeigen("Download-Kurslisten", Protokoll, "Internet-Direkt-Update:" &
                                "An den Feiertagen Neujahr, Weihnachten und Silvester, wird kein Export durchgeführt: " & Format(Now, "yyyyMMdd"), AgentenSpeakIcons.LinksOben)
        End If
    End Sub

End Module
