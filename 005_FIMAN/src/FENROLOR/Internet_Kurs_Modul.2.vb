Imports FIMAN
Imports System.Reflection

Namespace Global.FIMAN
Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' File of the provider list in the Mandant's data path, and the start of its download name,
    ''' which the subscription ID and ".txt" follow.
    ''' </summary>
    Public GStr_Internet_Anbieter_Liste As String = "Anbieterliste.txt"
    Public GStr_Internet_Anbieter_Liste_StatistikDatei As String = "Anbieterliste_"

    ''' <summary>Internet settings that Einstellungen_Internet shows and takes over.</summary>
    Public GBoo_Internet_ausführliches_Protokoll As Boolean
    Public GStr_Internet_Standard_Bank_Link As String = ""
    Public GStr_InternetTV_Link As String = ""
    Public GStr_Internet_Standard_Nachrichtendienst_Link As String = ""
    Public GStr_Internet_Termine_nächste_Datei As String = ""
    Public GStr_Internet_Kurse_FIMAN_Kennung As String = ""

    ''' <summary>Deletes a file that Datei_speichern wrote into the folder; a missing file is no error.</summary>
    Public Sub Datei_löschen(ByVal LStr_Pfad As String, ByVal LStr_Dateiname As String)
        Dim LStr_Datei As String = Helper.QualifyPath(LStr_Pfad) & LStr_Dateiname
        If IO.File.Exists(LStr_Datei) Then IO.File.Delete(LStr_Datei)
    End Sub

#Region "Download aller Versionen von FENROLOR.de"

    ''' <summary>
    ''' Routine, welche die Kurse von FENROLOR.de bereitstellt.<br></br>
    ''' Kurse werden in die Tabelle geschrieben. Jedes einzelnene Kursdatum muss eine einzelne Datei sein und wird einzeln heruntergeladen.
    ''' </summary>
    ''' <param name="LBoo_SchlußText_anzeigen">Schlußtext wird angezeigt</param>
    ''' <param name="Protokoll">Protokoll</param>
    ''' <param name="LBoo_Bildschirm_Anzeige">Bilddschirm wird ausgegeben</param>
    ''' <param name="LInt_ImportFenster">Importfenster in Antietennliste</param>
    ''' <param name="LBoo_Protokoll_sichern">Protokoll soll gesichert werden</param>
    ''' <param name="LBoo_Kurse_ueberschreiben">Aktienkurse sollen überschrieben werden</param>
    ''' <param name="LvGitter_ImportListe">Gitter der Importliste</param>
    ''' <param name="LBoo_UebernahmeInStammdaten">Import in Stammdaten</param>
    ''' <param name="LSQLServer">SQLServer</param>
    Public Sub Download_von_FENROLOR_DE(ByVal LBoo_SchlußText_anzeigen As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LBoo_Bildschirm_Anzeige As Boolean, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Protokoll_sichern As Boolean, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)

        'Deklarierung
        Dim LStr_Börsendatum_bis As String = ""
        Dim LStr_Börsendatum_bis_Neu As String = ""
        Dim LStr_Werte As String
        Dim LStr_Zeile As String = ""
        Dim LStr_Sektion As String = ""
        Dim LStr_Belegung As String
        Dim LStr_Bezeichung As String = ""
        Dim LStr_Börsendatum_von As String = ""

        Dim LDou_letztes_Import_Datum As Double
        Dim LDou_von_datum As Double
        Dim LDou_bis_datum As Double
        Dim LDou_datum_pos As Double
        Dim LInt_Sektion_Datei_Download As Integer

        Dim LStr_Internet_Dateiname As String
        Dim LByt_Daten_ungezippt As Byte
        Dim LStr_Versionsnummer As String = ""
        Dim LInt_FileNummer_Anbieterliste As Integer

        Dim LStr_Anbieter As String = "FENROLOR.de"

        LStr_Belegung = ""
        LStr_Bezeichung = ""
        LStr_Internet_Dateiname = ""

        '--------------------------- Prüfung ob Zugang möglich ---------------------------------
        Dim LStr_Abo_Kennung As String = Helper.Trim(GStr_Internet_Kurse_FIMAN_Kennung)
        ' Without a subscription ID the routine stops before any network access.
        If LStr_Abo_Kennung = "" Then
            Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "!----------------------------------------------------------------------!", AgentenSpeakIcons.verwirrt)
            Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "Es wurden für die FENROLOR-Kurse kein Abo angegeben. Bitte passen Sie die 'Internet-Einstellungen' an.", AgentenSpeakIcons.verwirrt)
            Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "!----------------------------------------------------------------------!", AgentenSpeakIcons.verwirrt)
            Exit Sub
        End If

        '--------------------------- Prüfung, ob die Währung die richtig ist -------------------
        If Help.Waehrung_Nr + 1 <> FIMANWaehrung.GInt_Währung_Vorgabe_import_aktienkurse Then
            If MsgBox("Sind Sie sicher, doch die Währung " & FIMANWaehrung.GStr_Währung_Name(Help.Waehrung_Nr) & " zu nehmen ?", vbYesNo, "Währungsprüfung") <> vbYes Then Exit Sub
        End If

        '----------------------  Downloaddatei mit Börseninfos einlesen ----------------------
        Dim LStr_Internet_Adresse As String = FIMANMandant.GHomepage.Domain & "/" & FIMANMandant.GHomepage.KursePfad & "/" & GStr_Internet_Anbieter_Liste_StatistikDatei & GStr_Internet_Kurse_FIMAN_Kennung & ".txt"
        Dim LStr_Data As String = Internet_Readfile(LStr_Internet_Adresse, Protokoll, False)

        If Helper.DataInService(LStr_Data) Then
            'Anbieterliste sichern
            Datei_speichern(FIMANMandant.GMandant.Datenpfad, GStr_Internet_Anbieter_Liste, LStr_Data, LByt_Daten_ungezippt, 0, "", Now.ToOADate, False)

            Try
                LInt_FileNummer_Anbieterliste = FreeFile()
                Try
                    FileClose(LInt_FileNummer_Anbieterliste)
                    FileOpen(LInt_FileNummer_Anbieterliste, Helper.QualifyPath(FIMANMandant.GMandant.Datenpfad) & GStr_Internet_Anbieter_Liste, OpenMode.Input, OpenAccess.Read)

                    Do While Not EOF(LInt_FileNummer_Anbieterliste)
                        ' Cancelling while the list is being read leaves the routine without the
                        ' closing messages and without the OKOFF call at the end.
                        If GBoo_Berechnungs_Abbruch Then
                            FileClose(LInt_FileNummer_Anbieterliste)
                            Exit Sub
                        End If
                        LStr_Zeile = LineInput(LInt_FileNummer_Anbieterliste) 'ganze Zeile auslesen

                        ' A TR: line separates provider blocks. All fields of the previous block
                        ' are cleared, so no value carries over into the next block.
                        If LStr_Zeile = "TR:----------------" Then
                            LStr_Anbieter = ""
                            LStr_Börsendatum_von = ""
                            LStr_Börsendatum_bis = ""
                            LStr_Belegung = ""
                            LStr_Bezeichung = ""
                        End If

                        ' Every section is a three-character prefix. The value starts at character
                        ' 4, so Len - 3 is never negative in the branches below.
                        LStr_Sektion = Left(LStr_Zeile, 3)

                        If LStr_Sektion = "FO:" Then  '---------- Optionsfreischaltung
                            ' Entry 11 is the option switch for this provider. FF: below clears
                            ' the same entry.
                            GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(11) = True 'Optionensfreischaltung  FENROLOR.de 
                            Optionen_freischalten(LBoo_Bildschirm_Anzeige, LInt_ImportFenster)
                        ElseIf LStr_Sektion = "FF:" Then  '---------- Optionsfreischaltung aufheben
                            GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(11) = False 'Optionensfreischaltung  FENROLOR.de 
                            Optionen_freischalten(LBoo_Bildschirm_Anzeige, LInt_ImportFenster)
                        ElseIf LStr_Sektion = "AB:" Then  '---------- Anbietername 
                            LStr_Anbieter = Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                        ElseIf LStr_Sektion = "DA:" Then  '---------- Datum von 
                            LStr_Börsendatum_von = Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                        ElseIf LStr_Sektion = "EN:" Then  '---------- Datum bis 
                            LStr_Börsendatum_bis = Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                        ElseIf LStr_Sektion = "VZ:" Then '----------- Verzeichnisname 
                            LStr_Belegung = Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                            ' Mode 0: the day files lie in folder LStr_Belegung on this program's
                            ' homepage.
                            LInt_Sektion_Datei_Download = 0
                        ElseIf LStr_Sektion = "IN:" Then '---- Informationen
                            LStr_Werte = Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                            Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, LStr_Werte, AgentenSpeakIcons.Information)
                        ElseIf LStr_Sektion = "HL:" Then  '---------- Pfad der Datei
                            LStr_Bezeichung = Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                            LStr_Belegung = ""
                            ' Mode 1: LStr_Bezeichung is the full base address of the day files.
                            ' LStr_Belegung is cleared, so the progress message below shows no
                            ' folder.
                            LInt_Sektion_Datei_Download = 1
                        ElseIf LStr_Sektion = "PO:" Then  '---------- Werbung anzeigen 
                            Dim LStr_Datei_Name As String = Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                            Werbung_anzeigen(LStr_Datei_Name)
                        ElseIf LStr_Sektion = "PF:" Then  '---------- Werbung abschalten 
                            Try
                                Werbefenster.Close()
                            Catch ex As Exception
                                Fehler.Anzeige("ERROR", "Kurse_Import_von_FENROLOR_DE/Werbung_aus", ex, ex.Message, True)
                            End Try
                        ElseIf LStr_Sektion = "AD:" Then  '---------- Aboende 
                            LStr_Börsendatum_bis_Neu = Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                            ' DateValue gives midnight of the end date, and Now includes the time
                            ' of day. The end date itself therefore already counts as expired once
                            ' that day has started.
                            If DateValue(LStr_Börsendatum_bis_Neu).ToOADate < Now.ToOADate Then
                                ' The demo status is set only while the two messages run. It is
                                ' back to STATUS0VOLLVERSION before the check further down in this
                                ' loop.
                                GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO
                                Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "Das Abo ist abgelaufen. Bitte Abo verlängern.", AgentenSpeakIcons.Fehler)
                                Agenten_Speak("Abo", "Das Abo ist abgelaufen. Bitte Abo verlängern.")
                                GEnu_Demo = ENUM_DEMO_STATUS.STATUS0VOLLVERSION
                            End If
                        ElseIf LStr_Sektion = "VB:" Then  '---- ist eine B-Version, es kann das Update durchgeführt werden
                            If FIMAN_Version.GEnu_PROGRAMM_VERSION = FIMAN_Version.ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Or FIMAN_Version.GEnu_PROGRAMM_VERSION = FIMAN_Version.ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_LIGHT_2005 Or FIMAN_Version.GEnu_PROGRAMM_VERSION = FIMAN_Version.ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2007 Then
                                If Mid(LStr_Zeile, 5, 1) = "." Then
                                    LStr_Versionsnummer = "  " & Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                                ElseIf Mid(LStr_Zeile, 6, 1) = "." Then
                                    LStr_Versionsnummer = " " & Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                                End If
                                ' This is a text comparison, character by character, not a numeric
                                ' one. The padding above puts two spaces before a value whose
                                ' first part has one digit and one space before a value whose
                                ' first part has two digits. If neither position 5 nor position 6
                                ' holds a dot, the value from an earlier VB:/VP: line, or the
                                ' initial empty string, is compared.
                                If LStr_Versionsnummer > "24.04.22.2061" Then
                                    GEnu_Demo = ENUM_DEMO_STATUS.STATUS0VOLLVERSION
                                    Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "Es wird eine zwingende Programm-Aktualisierung verlangt.", AgentenSpeakIcons.Fehler)
                                    Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "Bitte führen Sie ein Online-Update durch.", AgentenSpeakIcons.Fehler)
                                    Agenten_Speak("Update", "Es wird eine zwingende Programm-Aktualisierung verlangt. Bitte führen Sie das Online-Update durch.")
                                End If
                            End If
                        ElseIf LStr_Sektion = "VP:" Then  '---- ist eine P-Version, es kann das Update durchgeführt werden
                            If FIMAN_Version.GEnu_PROGRAMM_VERSION = FIMAN_Version.ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2004 Or FIMAN_Version.GEnu_PROGRAMM_VERSION = FIMAN_Version.ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2007 Then
                                If Mid(LStr_Zeile, 5, 1) = "." Then
                                    LStr_Versionsnummer = "  " & Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                                ElseIf Mid(LStr_Zeile, 6, 1) = "." Then
                                    LStr_Versionsnummer = " " & Mid(LStr_Zeile, 4, Len(LStr_Zeile) - 3)
                                End If
                                If LStr_Versionsnummer > "24.04.22.2061" Then
                                    GEnu_Demo = ENUM_DEMO_STATUS.STATUS0VOLLVERSION
                                    Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "Es wird eine zwingende Programm-Aktualisierung verlangt.", AgentenSpeakIcons.Fehler)
                                    Internet_Updates_MDI.LvProtokoll.EnsureVisible(Aktien_Import.LvProtokoll.Items.Count - 1)
                                    Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "Bitte führen Sie ein Online-Update durch.", AgentenSpeakIcons.Fehler)
                                    Internet_Updates_MDI.LvProtokoll.EnsureVisible(Aktien_Import.LvProtokoll.Items.Count - 1)
                                    Agenten_Speak("Update", "Es wird eine zwingende Programm-Aktualisierung verlangt. Bitte führen Sie das Online-Update durch.")
                                End If
                            End If
                        End If

                        ' Only versions below demo status 2 download; demo status 2 and above skip
                        ' every block but still read the whole list.
                        If GEnu_Demo < ENUM_DEMO_STATUS.STATUS2DEMO Then 'DEMO  = 2 oder abgelaufen
                            ' This check runs after every line of the list, so a block starts
                            ' downloading on the first line that completes the provider name, the
                            ' start date and a folder or base path. An EN: line that comes later
                            ' in the block is not used for that download. Resetting LStr_Anbieter
                            ' below makes each block download only once.
                            If LStr_Anbieter <> "" And Val(LStr_Börsendatum_von) > 0 And (LStr_Belegung <> "" Or LStr_Bezeichung <> "") Then

                                ' Datum des letzten Imports bestimmen:
                                Dim LSTR_Letztes_import_objeckt As FIMANAktienImportDatum
                                LSTR_Letztes_import_objeckt = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, Helper.Trim(LStr_Anbieter))

                                ' DA: holds the date as yyyyMMdd. It is rebuilt as dd.MM.yyyy for
                                ' DateValue; for example, "20240115" becomes "15.01.2024". DateValue
                                ' reads that string using the current culture.
                                LDou_von_datum = DateValue(Mid(LStr_Börsendatum_von, 7, 2) & "." & Mid(LStr_Börsendatum_von, 5, 2) & "." & Mid(LStr_Börsendatum_von, 1, 4)).ToOADate

                                If LSTR_Letztes_import_objeckt.Anbieter <> "" Then
                                    LDou_letztes_Import_Datum = LSTR_Letztes_import_objeckt.Datum

                                    'Ersteinmal das Datum aus dem Request-String übernehmen!
                                    If Val(LStr_Börsendatum_von) > 0 Then
                                        ' Downloading resumes the day after the last stored
                                        ' import, but never before the start date of the block.
                                        ' Example: last import 45300 and start date 45290 give a
                                        ' start of 45301.
                                        If LDou_letztes_Import_Datum < LDou_von_datum Then
                                            LDou_datum_pos = LDou_von_datum
                                        Else
                                            LDou_datum_pos = LDou_letztes_Import_Datum + 1
                                        End If

                                        ' With no EN: date, the range ends at Now, including the
                                        ' time of day. The loop below then still covers today.
                                        ' Example: start 45301 and end 45305.6 step through 45301
                                        ' to 45305. If the start lies after the end, nothing is
                                        ' downloaded.
                                        LDou_bis_datum = Now.ToOADate
                                        If LStr_Börsendatum_bis <> "" Then LDou_bis_datum = DateValue(Mid(LStr_Börsendatum_bis, 7, 2) & "." & Mid(LStr_Börsendatum_bis, 5, 2) & "." & Mid(LStr_Börsendatum_bis, 1, 4)).ToOADate

                                        'Download der Flaten-Datei
                                        For LDou_Datum As Double = LDou_datum_pos To LDou_bis_datum
                                            If LInt_Sektion_Datei_Download = 0 Then
                                                ' Example: folder X and day 15.01.2024 give
                                                ' Domain/KursePfad/X/2024/20240115.txt.
                                                LStr_Internet_Dateiname = FIMANMandant.GHomepage.Domain & "/" & FIMANMandant.GHomepage.KursePfad & "/" & LStr_Belegung & "/" & Format(DateTime.FromOADate(LDou_Datum), "yyyy") & "/" & Format(DateTime.FromOADate(LDou_Datum), "yyyyMMdd") & ".txt"
                                            ElseIf LInt_Sektion_Datei_Download = 1 Then
                                                LStr_Internet_Dateiname = LStr_Bezeichung & "/" & Format(DateTime.FromOADate(LDou_Datum), "yyyy") & "/" & Format(DateTime.FromOADate(LDou_Datum), "yyyyMMdd") & ".txt"
                                            End If

                                            ' Datei auslesen
                                            Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, " Versuche folgende Datei zu öffnen:" & LStr_Belegung & " " & Format(DateTime.FromOADate(LDou_Datum), "dd.MM.yyyy"), AgentenSpeakIcons.Information)
                                            Dim LStr_Daten As String = Internet_Readfile(LStr_Internet_Dateiname, Protokoll, False)

                                            ' Every calendar day is requested, including days
                                            ' without trading. A day whose file yields no data is
                                            ' skipped without an error.
                                            If Helper.DataInService(LStr_Daten) Then
                                                ' The day file is saved under the first four
                                                ' characters of the provider name plus yyyyMMdd.txt.
                                                ' It must exist on disk before Automatik_Erkennung
                                                ' reads it, and it is deleted only after the import.
                                                Datei_speichern(FIMANMandant.GMandant.Datenpfad, Left(LStr_Anbieter, 4) & Format(DateTime.FromOADate(LDou_Datum), "yyyyMMdd") & ".txt", LStr_Daten, LByt_Daten_ungezippt, 0, "", LDou_Datum, False)
                                                Automatik_Erkennung("", FIMANMandant.GMandant.Datenpfad & Left(LStr_Anbieter, 4) & Format(DateTime.FromOADate(LDou_Datum), "yyyyMMdd") & ".txt", False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                                Datei_löschen(FIMANMandant.GMandant.Datenpfad, Left(LStr_Anbieter, 4) & Format(DateTime.FromOADate(LDou_Datum), "yyyyMMdd") & ".txt")
                                            End If
                                            'Abbruch
                                            If GBoo_Berechnungs_Abbruch Then
                                                FileClose(LInt_FileNummer_Anbieterliste)
                                                Exit Sub
                                            End If
                                        Next LDou_Datum
                                    End If
                                Else
                                    ' No import date is stored yet for this provider, so nothing
                                    ' is downloaded and only the import log entry is written.
                                    ' The logged value is the day before this block's start
                                    ' date, so the next run downloads from the start date.
                                    Dim LStr_Datei_Name_Text As String = (LDou_von_datum - 1).ToString
                                    Protokoll_sichern_letzter_Import(LvGitter_ImportListe, LStr_Anbieter, LStr_Datei_Name_Text, True, LSQLServer, 2)
                                End If

                                'Interne Variablen zurücksetzen
                                LStr_Anbieter = ""
                            End If
                        End If
                    Loop

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Kurse_Import_von_FENROLOR_DE", ex.Message & ":" & GStr_Internet_Anbieter_Liste, True)
                End Try
                FileClose(LInt_FileNummer_Anbieterliste)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Kurse_Import_von_FENROLOR_DE/2", ex, ex.Message, True)
            End Try

        Else
            Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "!----------------------------------------------------------------------!", AgentenSpeakIcons.Fehler)
            Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "Es wurde kein korrektes FENROLOR-Kurse gefunden. Bitte passen Sie die 'Internet-Einstellungen' an.", AgentenSpeakIcons.Fehler)
            Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, "!----------------------------------------------------------------------!", AgentenSpeakIcons.Fehler)
        End If

        ' These closing steps run on every path except the early exits for a missing subscription,
        ' a declined currency and a cancel request.
        If LBoo_SchlußText_anzeigen Then Agenten_Speak("Import", "Der Import der Kurse ist abgeschlossen ...", True, False)
        GBoo_Update_aus_Internet = False
        Hauptprotokoll_anzeigen("Download-FENROLOR.de", Protokoll, Format(Now, "HH:mm:ss") & " Der Datenimport von FENROLOR.DE ist beendet.", AgentenSpeakIcons.Information)
        Prozent_Anzeige(LInt_ImportFenster, "", 0, Protokoll)
        ' The list file number is closed here again. This also covers the path where the list
        ' could not be opened.
        FileClose(LInt_FileNummer_Anbieterliste)
        Hauptprotokoll_anzeigen_Strich(False, "Fenrolor.de Kurse", Protokoll)
        OKOFF()

    End Sub

#End Region

#Region "Download von Votums V1"

    Public Sub Download_FENROLOR_AktienVotum_V1(ByVal LSQLServer As SQLDatenbank, ByVal LBoo_AktienDatum_gefunden As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView)

        If GEnu_Demo >= ENUM_DEMO_STATUS.STATUS2DEMO Then Exit Sub 'DEMO  = 2 oder abgelaufen
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(24) = False Then Exit Sub 'Anbieter nicht aktiviert
        If GBoo_Berechnungs_Abbruch Then Exit Sub 'Abbruch wurde gefordert

        Dim LSTR_Letztes_import_objeckt As FIMANAktienImportDatum
        Dim LInt_LetztesImportdatum As Integer
        Dim LLis_FENROLORAktienEntities As List(Of FIMANAktienVotum)
        LSTR_Letztes_import_objeckt = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "VotumV1")

        LInt_LetztesImportdatum = 1
        ' The last import date is used only when the stored record belongs to VotumV1. Otherwise,
        ' or when it is 0 or less, the download starts from 1.
        If LSTR_Letztes_import_objeckt.Anbieter = "VotumV1" Then LInt_LetztesImportdatum = ConvertToInteger(LSTR_Letztes_import_objeckt.Datum)
        If LInt_LetztesImportdatum <= 0 Then LInt_LetztesImportdatum = 1

        LLis_FENROLORAktienEntities = New List(Of FIMANAktienVotum)
        LLis_FENROLORAktienEntities = VotumDownload.Download(LInt_LetztesImportdatum, LSQLServer, Protokoll, LvGitter_ImportListe)

        ' The number found is logged even when it is 0. The update message follows only when at
        ' least one Votum arrived.
        Hauptprotokoll_anzeigen("Download-Votum", Protokoll, Format(Now, "HH:mm:ss") & " " & LLis_FENROLORAktienEntities.Count.ToString & " Votums gefunden.", AgentenSpeakIcons.Information)

        If LLis_FENROLORAktienEntities.Count > 0 Then
            Hauptprotokoll_anzeigen("Download-Votum", Protokoll, Format(Now, "HH:mm:ss") & " Die Votums V1 wurden aktualisiert.", AgentenSpeakIcons.Information)
        End If

        Hauptprotokoll_anzeigen_Strich(False, "Fenrolor.de Votum", Protokoll)

    End Sub

#End Region

#Region "Download von Aktienkursen V1"

    Public Sub Download_FENROLOR_AktienKurs_V1(ByVal LSQLServer As SQLDatenbank, ByVal LBoo_AktienDatum_gefunden As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView)

        Dim LLis_FENROLORAktienKursEntities As List(Of FIMANAktienKurs)
        If GEnu_Demo >= ENUM_DEMO_STATUS.STATUS2DEMO Then Exit Sub 'DEMO  = 2 oder abgelaufen
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(25) = False Then Exit Sub 'Anbieter nicht aktiviert
        If GBoo_Berechnungs_Abbruch Then Exit Sub 'Abbruch wurde gefordert

        Try
            Dim LSTR_Letztes_import_objeckt As FIMANAktienImportDatum
            Dim LInt_LetztesImportdatum As Integer

            LSTR_Letztes_import_objeckt = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "AktienKursV1")
            LInt_LetztesImportdatum = 1
            ' The same fallback applies as for the Votum download: the value is 1 unless an
            ' AktienKursV1 record holds a positive date.
            If LSTR_Letztes_import_objeckt.Anbieter = "AktienKursV1" Then LInt_LetztesImportdatum = ConvertToInteger(LSTR_Letztes_import_objeckt.Datum)
            If LInt_LetztesImportdatum <= 0 Then LInt_LetztesImportdatum = 1

            LLis_FENROLORAktienKursEntities = New List(Of FIMANAktienKurs)
            ' The list created above is replaced by the list that KursDownload.Download returns.
            LLis_FENROLORAktienKursEntities = KursDownload.Download(LInt_LetztesImportdatum, LSQLServer, Protokoll, LvGitter_ImportListe)

            Hauptprotokoll_anzeigen("Download-FENROLOR-Aktienkurse", Protokoll, Format(Now, "HH:mm:ss") & " " & LLis_FENROLORAktienKursEntities.Count.ToString & " AktienKurse gefunden.", AgentenSpeakIcons.Information)
            If LLis_FENROLORAktienKursEntities.Count > 0 Then
                Hauptprotokoll_anzeigen("Download-FENROLOR-Aktienkurse", Protokoll, Format(Now, "HH:mm:ss") & " Die Aktienkurse V1 wurden aktualisiert.", AgentenSpeakIcons.Information)
            End If

            Hauptprotokoll_anzeigen_Strich(False, "Fenrolor.de Aktienkurse V1", Protokoll)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_Kurs_Modul/Download_FENROLOR_AktienKurs_V1", ex, ex.Message, True)
        End Try

    End Sub

#End Region

#Region "Download von Währungen bei Währungsanbieter-ECB"

    Public Sub Download_WaehrungsanbieterECB(ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, ByVal LMandant As FIMANMandant)

        If GEnu_Demo >= ENUM_DEMO_STATUS.STATUS2DEMO Then Exit Sub 'DEMO  = 2 oder abgelaufen
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(45) = False Then Exit Sub 'Anbieter nicht aktiviert
        If GBoo_Berechnungs_Abbruch Then Exit Sub 'Abbruch wurde gefordert

        Dim LStr_DownloadZeit As String = ""

        ' Exchange rates are fetched only once today's download time after the market close has
        ' been reached.
        Dim LBoe_AktuelleBoersenOeffnungszeit As FIMANBoersenoeffnungszeit = BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_WaehrungsanbieterECB)
        If Not IsNothing(LBoe_AktuelleBoersenOeffnungszeit) Then LStr_DownloadZeit = LBoe_AktuelleBoersenOeffnungszeit.Downloadzeit
        ' LStr_DownloadZeit starts as an empty string. This branch is therefore taken only when
        ' a download time was found.
        If LStr_DownloadZeit <> "" Then
            ' Only the time of day is compared. A call before the download time writes the "too
            ' early" message and fetches nothing.
            If TimeValue(Now.ToShortTimeString) >= TimeValue(LStr_DownloadZeit) Then

                Dim LSTR_Letztes_import_objeckt As FIMANAktienImportDatum
                Dim LInt_LetztesImportdatum As Integer

                LSTR_Letztes_import_objeckt = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "WaehrungsanbieterECB")
                LInt_LetztesImportdatum = 1
                If LSTR_Letztes_import_objeckt.Anbieter = "WaehrungsanbieterECB" Then LInt_LetztesImportdatum = ConvertToInteger(LSTR_Letztes_import_objeckt.Datum)
                If LInt_LetztesImportdatum <= 0 Then LInt_LetztesImportdatum = 1

                Dim LInt_Gefundene_Kurse As Integer = 0
                LInt_Gefundene_Kurse = FIMANWaehrungskurse.Aufruf_WährungsKurse(LSQLServer, LMandant)
                ' The return value is the number of rates read, -1 when no rates could be found,
                ' or 0 when no new rates were read. Other negative values are not logged.
                If LInt_Gefundene_Kurse > 0 Then
                    Hauptprotokoll_anzeigen("Download-WaehrungsanbieterECB", Protokoll, Format(Now, "HH:mm:ss") & " " & LInt_Gefundene_Kurse.ToString & " WährungsKurse gefunden.", AgentenSpeakIcons.Information)
                ElseIf LInt_Gefundene_Kurse = -1 Then
                    Hauptprotokoll_anzeigen("Download-WaehrungsanbieterECB", Protokoll, Format(Now, "HH:mm:ss") & " " & LInt_Gefundene_Kurse.ToString & " Es konnten keine WährungsKurse von Währungsanbieter ECB gefunden werden.", AgentenSpeakIcons.Fehler)
                ElseIf LInt_Gefundene_Kurse = 0 Then
                    Hauptprotokoll_anzeigen("Download-WaehrungsanbieterECB", Protokoll, Format(Now, "HH:mm:ss") & " " & LInt_Gefundene_Kurse.ToString & " Es wurden keine WährungsKurse von Währungsanbieter ECB mehr eingelesen.", AgentenSpeakIcons.Information)
                End If
            Else
                Hauptprotokoll_anzeigen("Download-WaehrungsanbieterECB", Protokoll, "WaehrungsanbieterECB:  Es ist zu früh für die Kursaktualisierung: " & LStr_DownloadZeit, AgentenSpeakIcons.Information)
            End If
        Else
            Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (Währungsanbieter ECB)", AgentenSpeakIcons.Fehler)
        End If

        Hauptprotokoll_anzeigen_Strich(False, "Kurslisten WaehrungsanbieterECB", Protokoll)

    End Sub

#End Region

#Region "Download von LEEWAY"

    Public Sub Download_Leeway(ByVal LSQLServer As SQLDatenbank, ByVal LBoo_AktienDatum_gefunden As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LBoo_Protokoll_sichern As Boolean)

        If GEnu_Demo >= ENUM_DEMO_STATUS.STATUS2DEMO Then Exit Sub 'DEMO  = 2 oder abgelaufen
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(44) = False Then Exit Sub 'Anbieter nicht aktiviert
        If GBoo_Berechnungs_Abbruch Then Exit Sub 'Abbruch wurde gefordert

        Dim LStr_DownloadZeit As String = ""

        Dim LBoe_AktuelleBoersenOeffnungszeit As FIMANBoersenoeffnungszeit = BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_Leeway)
        If Not IsNothing(LBoe_AktuelleBoersenOeffnungszeit) Then LStr_DownloadZeit = LBoe_AktuelleBoersenOeffnungszeit.Downloadzeit
        If LStr_DownloadZeit <> "" Then
            ' The same time gate as for the exchange rates applies, using the Leeway closing-time
            ' parameter.
            If TimeValue(Now.ToShortTimeString) >= TimeValue(LStr_DownloadZeit) Then

                Dim LSTR_Letztes_import_objeckt As FIMANAktienImportDatum
                Dim LInt_LetztesImportdatum As Integer

                LSTR_Letztes_import_objeckt = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "Leeway")
                LInt_LetztesImportdatum = 1
                ' The last import date is used only when the stored record belongs to Leeway.
                ' Otherwise, or when it is 0 or less, the download starts from 1.
                If LSTR_Letztes_import_objeckt.Anbieter = "Leeway" Then LInt_LetztesImportdatum = ConvertToInteger(LSTR_Letztes_import_objeckt.Datum)
                If LInt_LetztesImportdatum <= 0 Then LInt_LetztesImportdatum = 1

                Dim LInt_Gefundene_Kurse As Integer = 0
                LInt_Gefundene_Kurse = LeewayDownload.DownloadKurse(LInt_LetztesImportdatum, LSQLServer, Protokoll, LvGitter_ImportListe, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LBoo_Protokoll_sichern)
                ' A result of 0 or less is logged as an error, because no Leeway prices were
                ' found.
                If LInt_Gefundene_Kurse > 0 Then
                    Hauptprotokoll_anzeigen("Download-Leeway", Protokoll, Format(Now, "HH:mm:ss") & " " & LInt_Gefundene_Kurse.ToString & " AktienKurse gefunden.", AgentenSpeakIcons.Information)
                Else
                    Hauptprotokoll_anzeigen("Download-Leeway", Protokoll, Format(Now, "HH:mm:ss") & " " & LInt_Gefundene_Kurse.ToString & " Es konnten keine AktienKurse für Leeway gefunden werden.", AgentenSpeakIcons.Fehler)
                End If
            Else
                Hauptprotokoll_anzeigen("Download-Leeway", Protokoll, "Leeway:  Es ist zu früh für die Kursaktualisierung: " & LStr_DownloadZeit, AgentenSpeakIcons.Information)
            End If
        Else
            Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (Leeway)", AgentenSpeakIcons.Fehler)
        End If

        Hauptprotokoll_anzeigen_Strich(False, "Kurslisten Leeway", Protokoll)

    End Sub

#End Region

End Module
End Namespace
