Partial Module Internet_Kurs_Modul


#Region "Downloads"
    'https://www.finanzen.net/fonds
    Public Function KursDownload_Finanzen_net(Protokoll As FIMANProtokoll,
                                              ByVal LInt_ImportFenster As ImportFenster,
                                              ByVal LBoo_Protokoll_sichern As Boolean,
                                              ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                              ByVal LvGitter_ImportListe As ListView,
                                              ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                              ByVal LSQLServer As SQLDatenbank,
                                              LStr_Pfad_Zwischenablage As String,
                                              LBoo_EOD As Boolean) As String

        Dim lStr_Export_Dateiname As String
        Dim lStr_Config_Dateiname As String
        Dim lStr_Datum_Kurzform As String
        Dim lInt_Datei_Import As Integer
        Dim lBoo_result As Boolean

        KursDownload_Finanzen_net = ""

        ' An empty target path falls back to the folder that also holds the config files.
        If LStr_Pfad_Zwischenablage = "" Then
            LStr_Pfad_Zwischenablage = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien)
        End If

        lStr_Datum_Kurzform = Format(Now(), "dd.MM.yyyy")
        ' Every download in this module writes to the same date-based name, yyyyMMdd.txt. Two
        ' providers sharing one target folder would therefore collide: a non-EOD run deletes
        ' the other's file, and an EOD run finds it and skips.
        lStr_Export_Dateiname = Format(Now(), "yyyyMMdd") & ".txt"

        lStr_Config_Dateiname = "configFinanzenNet.txt"


        Hauptprotokoll_anzeigen_Strich(True, "Kurslisten Finanzen.net", Protokoll)
        Hauptprotokoll_anzeigen("Download-Finanzen.net", Protokoll, "Aktualisierung der Kurse von Finanzen.net", AgentenSpeakIcons.SpeakIconMouseUp)


        If DB_allg_Modul.FileExist(Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & lStr_Config_Dateiname) Then

            ' Outside EOD mode the day file is deleted, so the run always rebuilds it. In EOD
            ' mode an existing file is kept, so the next check skips the download and logs
            ' that the file already exists.
            If DB_allg_Modul.FileExist(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname) And Not LBoo_EOD Then
                System.IO.File.Delete(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname)
            End If

            'Wenn die Tagesdatei noch nicht erstellt worden ist
            If Not DB_allg_Modul.FileExist(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname) Then

                Try

                    Dim lStr_Export_Pfad As String = Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname
                    ' Each AppendAllText opens, writes and closes the file, and the first call
                    ' creates it. The header lines come before all data lines that the list
                    ' loader appends afterwards.
                    System.IO.File.AppendAllText(lStr_Export_Pfad, "FinanzenNet2020" & Environment.NewLine)
                    System.IO.File.AppendAllText(lStr_Export_Pfad, "Aktienname;ISIN;KursClose;KursVortag;KursLow;KursHigh;Datum;Uhrzeit;Währung;leer" & Environment.NewLine)
                    System.IO.File.AppendAllText(lStr_Export_Pfad, "*NEUANLAGE*" & Environment.NewLine)

                    Try

                        ' FreeFile only hands out an unused number, and closing it before
                        ' FileOpen leaves no earlier state on that handle. The Lock holds the
                        ' whole config file while it is read, and the FileClose in Finally
                        ' releases it even after an error.
                        lInt_Datei_Import = FreeFile()
                        FileClose(lInt_Datei_Import)
                        FileOpen(lInt_Datei_Import, Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & lStr_Config_Dateiname, OpenMode.Input, OpenAccess.Read)
                        Lock(lInt_Datei_Import)

                        ' Entries are read only when the first line is exactly
                        ' "finanzen.net-1"; otherwise the day file keeps just its header
                        ' lines.
                        Dim lStr_lese_Zeile As String = LineInput(lInt_Datei_Import)
                        Dim lStr_Name As String = ""
                        Dim lStr_Link As String = ""

                        If lStr_lese_Zeile = "finanzen.net-1" Then

                            Dim lStr_Waehrung As String = ""

                            Do Until EOF(lInt_Datei_Import)

                                'Zeile einlesen
                                lStr_lese_Zeile = LineInput(lInt_Datei_Import)
                                'Trennzeichen suchen
                                Dim lInt_Pos As Integer
                                lInt_Pos = InStr(lStr_lese_Zeile, ":")
                                If lInt_Pos > 0 Then

                                    Dim lStr_left_Part As String
                                    Dim lStr_right_Part As String
                                    Dim lSPr_Kursdownload_Waehrung As stru_Kursdownload_Waehrung


                                    lStr_left_Part = Left(lStr_lese_Zeile, lInt_Pos)
                                    lStr_right_Part = Mid(lStr_lese_Zeile, lInt_Pos + 1, Len(lStr_lese_Zeile) - lInt_Pos)

                                    Select Case lStr_left_Part
                                        Case "Name:"
                                            lStr_Name = lStr_right_Part
                                        Case "Link:"
                                            lStr_Link = lStr_right_Part
                                        Case "Waehrung:"
                                            lStr_Waehrung = lStr_right_Part
                                        ' "Ende:" closes one entry, and an entry without a
                                        ' link downloads nothing. Name and link are cleared
                                        ' for the next entry, but the currency is not. It
                                        ' stays in effect for the following entries until
                                        ' another "Waehrung:" line.
                                        Case "Ende:"
                                            If lStr_Link <> "" Then
                                                Finanzen_net_Liste_laden(Protokoll, lStr_Link, lStr_Name, lStr_Export_Pfad, lStr_Waehrung)
                                            End If

                                            lStr_Name = ""
                                            lStr_Link = ""
                                        Case "*"
                                        Case "BEM"
                                        Case Else
                                    End Select
                                End If
                            Loop
                        End If

                        ' The path is returned whenever reading finished, even when the first
                        ' line did not match and no entry was processed. After an exception
                        ' the result stays empty.
                        KursDownload_Finanzen_net = lStr_Export_Pfad

                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "KursDownload_BoerseFrankfurt_de1", ex, ex.Message, True, True, False)
                    Finally
                        ' Runs on success, on error and on an unmatched first line, so the
                        ' config file is never left open.
                        FileClose(lInt_Datei_Import)
                    End Try

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "KursDownload_BoerseFrankfurt_de2", ex, ex.Message, True, True, False)
                Finally
                End Try

                ' The automatic import runs only when the INI switch (default False) is set
                ' and the run is EOD. The path is rebuilt here rather than taken from the
                ' result, so the import also runs on a file whose download failed partway.
                lBoo_result = INIFile.Auslesen(INI.INI_Mandanten_Namen & "Intraday", "FinanzenNet_Import", False, 0)
                If lBoo_result Then
                    If LBoo_EOD Then
                        Automatik_Erkennung("", Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname, False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                    Else
                    End If
                End If

            Else
                Hauptprotokoll_anzeigen("Download-Finanzen.net", Protokoll, "Die Export-Datei für den" & lStr_Export_Dateiname & " ist bereits vorhanden", AgentenSpeakIcons.SpeakIconExclamationPoint)
            End If

        Else
            Hauptprotokoll_anzeigen("Download-BoerseFrankfurt.de", Protokoll, "Die Config-Datei fehlt:" & lStr_Config_Dateiname, AgentenSpeakIcons.SpeakIconExclamationPoint)
        End If

    End Function

    Public Function KursDownload_Onvista_de(Protokoll As FIMANProtokoll,
                                           ByVal LInt_ImportFenster As ImportFenster,
                                           ByVal LBoo_Protokoll_sichern As Boolean,
                                           ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                           ByVal LvGitter_ImportListe As ListView,
                                           ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                           ByVal LSQLServer As SQLDatenbank,
                                           LStr_Pfad_Zwischenablage As String,
                                           LBoo_EOD As Boolean,
                                           BtnAbbrechen As Button,
                                           ProgressBar As Help.Progressbar_OnVista) As String

        Dim lStr_Export_Dateiname As String
        Dim lStr_Config_Dateiname As String
        Dim lStr_Datum_Kurzform As String
        Dim lBoo_result As Boolean

        KursDownload_Onvista_de = ""

        If LStr_Pfad_Zwischenablage = "" Then
            LStr_Pfad_Zwischenablage = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien)
        End If

        lStr_Datum_Kurzform = Format(Now(), "dd.MM.yyyy")
        lStr_Export_Dateiname = Format(Now(), "yyyyMMdd") & ".txt"


        Hauptprotokoll_anzeigen_Strich(True, "Kurslisten Onvista.de", Protokoll)
        Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Aktualisierung der Kurse von Onvista.de", AgentenSpeakIcons.SpeakIconMouseUp)

        Dim lArr_Aktienliste As New ArrayList
        lStr_Config_Dateiname = Konstante.configDateiOnvistaDe
        If DB_allg_Modul.FileExist(Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & lStr_Config_Dateiname) Then

            lArr_Aktienliste = FIMANAktienName.ReadListe_OnvistaDe_aus_Datei(Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & lStr_Config_Dateiname)

            ' An empty list ends here with a message. This also keeps the percentage
            ' calculation below free of division by zero.
            If lArr_Aktienliste.Count > 0 Then

                If DB_allg_Modul.FileExist(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname) And Not LBoo_EOD Then
                    System.IO.File.Delete(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname)
                End If

                'Wenn die Tagesdatei noch nicht erstellt worden ist
                If Not DB_allg_Modul.FileExist(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname) Then

                    Try

                        Dim lFor_Configuration_OnVista As Configuration_OnVista

                        Dim lStr_Export_Pfad As String = Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname
                        ' Same create-by-append pattern as the other providers. This format
                        ' has only two header lines, with no "*NEUANLAGE*" marker.
                        System.IO.File.AppendAllText(lStr_Export_Pfad, "OnvistaDe2017" & Environment.NewLine)
                        System.IO.File.AppendAllText(lStr_Export_Pfad, "Datum;Zeit;Name;WKN;ISIN;Symbol;Kurs;Waehrung" & Environment.NewLine)

                        Try
                            Dim SequenceNr As Integer = 0
                            ' Lines are handled in file order. The Config-* lines only fill
                            ' fields of the structure, and a Link: line downloads with
                            ' whatever values are set at that moment, so configuration lines
                            ' must come before their link. The fields are never cleared, so a
                            ' value not repeated for the next link carries over from the
                            ' previous one.
                            For Each Zeile As String In lArr_Aktienliste
                                SequenceNr += 1
                                Dim prozent As Integer
                                ' If the cancel flag is already set on entry, every line is
                                ' skipped. The progress bar still runs to 100 and the loop
                                ' ends normally, returning the header-only file.
                                If Not GBoo_Berechnungs_Abbruch Then
                                    BtnAbbrechen.Enabled = True
                                    Dim lBoo_Execute_Kurs_downlad As Boolean = False
                                    Dim lStr_Download_Link As String = ""

                                    If HelperModul.LeftS(Zeile, 5) = "Link:" Then
                                        lStr_Download_Link = Zeile.Substring(5)
                                        lBoo_Execute_Kurs_downlad = True
                                    ElseIf HelperModul.LeftS(Zeile, 18) = "Config-Aktienname:" Then
                                        lFor_Configuration_OnVista.Aktienname = Zeile.Substring(18)
                                        lBoo_Execute_Kurs_downlad = False
                                    ElseIf HelperModul.LeftS(Zeile, 11) = "Config-WKN:" Then
                                        lFor_Configuration_OnVista.WKN = Zeile.Substring(11)
                                        lBoo_Execute_Kurs_downlad = False
                                    ElseIf HelperModul.LeftS(Zeile, 12) = "Config-ISIN:" Then
                                        lFor_Configuration_OnVista.ISIN = Zeile.Substring(12)
                                        lBoo_Execute_Kurs_downlad = False
                                    ElseIf HelperModul.LeftS(Zeile, 13) = "Config-ISIN2:" Then
                                        lFor_Configuration_OnVista.ISIN2 = Zeile.Substring(13)
                                        lBoo_Execute_Kurs_downlad = False
                                    ElseIf HelperModul.LeftS(Zeile, 14) = "Config-Ticker:" Then
                                        lFor_Configuration_OnVista.Ticker = Zeile.Substring(14)
                                        lBoo_Execute_Kurs_downlad = False
                                    ElseIf HelperModul.LeftS(Zeile, 15) = "Config-Uhrzeit:" Then
                                        lFor_Configuration_OnVista.Uhrzeit = Zeile.Substring(15)
                                        lBoo_Execute_Kurs_downlad = False
                                    End If
                                    If lBoo_Execute_Kurs_downlad = True Then
                                        Onvista_de_Liste_laden(Protokoll, lStr_Download_Link, lStr_Export_Pfad, lFor_Configuration_OnVista)

                                    End If

                                    ' Cancelling during a download returns at once with the
                                    ' empty result, so the caller gets no path. The partly
                                    ' written day file stays on disk, and the automatic import
                                    ' below is not reached.
                                    If GBoo_Berechnungs_Abbruch Then
                                        Return KursDownload_Onvista_de
                                    End If

                                Else
                                End If

                                prozent = CInt((SequenceNr) / lArr_Aktienliste.Count * 100)
                                Prozent_Anzeige(ProgressBar.Pb_ProgressBar, ProgressBar.Lbl_Pfad_Anzeige, ProgressBar.Lbl_InfoText, "", prozent, 0)
                            Next
                            ' Reached only when no download was cancelled midway. Clearing the
                            ' flag keeps the next run from being skipped from the start.
                            GBoo_Berechnungs_Abbruch = False
                            BtnAbbrechen.Enabled = False
                            KursDownload_Onvista_de = lStr_Export_Pfad

                        Catch ex As Exception

                            Fehler.Anzeige("ERROR", "KursDownload_Ariva_de_Indexes1", ex, ex.Message, True, True, False)

                        End Try

                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "KursDownload_Ariva_de_Indexes2", ex, ex.Message, True, True, False)
                    Finally
                    End Try

                    ' This switch decides the automatic import for this download, read under
                    ' the key "Ariva_de_Indexes_Import" with default False.
                    lBoo_result = INIFile.Auslesen(INI.INI_Mandanten_Namen & "Intraday", "Ariva_de_Indexes_Import", False, 0)
                    If lBoo_result Then
                        If LBoo_EOD Then
                            Automatik_Erkennung("", Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname, False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        End If
                    End If

                Else
                    Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Die Export-Datei für den" & lStr_Export_Dateiname & " ist bereits vorhanden", AgentenSpeakIcons.SpeakIconExclamationPoint)
                End If
            Else
                Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Es gibt keine Werte in der Datenbank", AgentenSpeakIcons.SpeakIconExclamationPoint)
            End If

        Else
            Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Es gibt keine Configurationsdatei " & lStr_Config_Dateiname, AgentenSpeakIcons.SpeakIconExclamationPoint)
        End If

        Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Onvista.de: Ende Download Liste", AgentenSpeakIcons.SpeakIconMouseUp)

    End Function

    Public Function KursDownload_Ariva_de_Indexes(Protokoll As FIMANProtokoll,
                                                  ByVal LInt_ImportFenster As ImportFenster,
                                                  ByVal LBoo_Protokoll_sichern As Boolean,
                                                  ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                                  ByVal LvGitter_ImportListe As ListView,
                                                  ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                                  ByVal LSQLServer As SQLDatenbank,
                                                  LStr_Pfad_Zwischenablage As String,
                                                  LBoo_EOD As Boolean) As String

        Dim lStr_Export_Dateiname As String
        Dim lStr_Config_Dateiname As String
        Dim lStr_Datum_Kurzform As String
        Dim lInt_Datei_Import As Integer
        Dim lBoo_result As Boolean

        KursDownload_Ariva_de_Indexes = ""

        If LStr_Pfad_Zwischenablage = "" Then
            LStr_Pfad_Zwischenablage = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien)
        End If

        lStr_Datum_Kurzform = Format(Now(), "dd.MM.yyyy")
        lStr_Export_Dateiname = Format(Now(), "yyyyMMdd") & ".txt"

        lStr_Config_Dateiname = "configArivaDe_Indexe.txt"

        Hauptprotokoll_anzeigen_Strich(True, "Kurlisten Ariva.de", Protokoll)
        Hauptprotokoll_anzeigen("Download-Ariva.de", Protokoll, "Aktualisierung der Kurse von Ariva.de", AgentenSpeakIcons.SpeakIconMouseUp)


        If DB_allg_Modul.FileExist(Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & lStr_Config_Dateiname) Then

            If DB_allg_Modul.FileExist(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname) And Not LBoo_EOD Then
                System.IO.File.Delete(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname)
            End If

            'Wenn die Tagesdatei noch nicht erstellt worden ist
            If Not DB_allg_Modul.FileExist(Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname) Then

                Try

                    Dim lStr_Export_Pfad As String = Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname
                    System.IO.File.AppendAllText(lStr_Export_Pfad, "ArivaDe2017_Indexe" & Environment.NewLine)
                    System.IO.File.AppendAllText(lStr_Export_Pfad, "Datum;Zeit;Name;WKN;ISIN;Symbol;Kurs;Waehrung" & Environment.NewLine)
                    System.IO.File.AppendAllText(lStr_Export_Pfad, "*NEUANLAGE*" & Environment.NewLine)

                    Try

                        lInt_Datei_Import = FreeFile()
                        FileClose(lInt_Datei_Import)
                        FileOpen(lInt_Datei_Import, Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & lStr_Config_Dateiname, OpenMode.Input, OpenAccess.Read)
                        Lock(lInt_Datei_Import)

                        Dim lStr_lese_Zeile As String = LineInput(lInt_Datei_Import)
                        Dim lStr_Name As String = ""
                        Dim lStr_Link As String = ""

                        ' The header check is an ordinal string comparison, not an equality
                        ' test. Any first line that sorts at or after "ARIVA.DE-Indexes-1",
                        ' such as "ARIVA.DE-Indexes-2", is accepted. Anything sorting before
                        ' it skips all entries and leaves a file holding only the header
                        ' lines.
                        If lStr_lese_Zeile >= "ARIVA.DE-Indexes-1" Then

                            Dim lStr_Waehrung As String = ""
                            Dim lStr_WKN As String = ""
                            Dim lStr_ISIN As String = ""

                            Do Until EOF(lInt_Datei_Import)

                                'Zeile einlesen
                                lStr_lese_Zeile = LineInput(lInt_Datei_Import)
                                'Trennzeichen suchen
                                Dim lInt_Pos As Integer
                                lInt_Pos = InStr(lStr_lese_Zeile, ":")
                                If lInt_Pos > 0 Then

                                    Dim lStr_left_Part As String
                                    Dim lStr_right_Part As String
                                    Dim lSPr_Kursdownload_Waehrung As stru_Kursdownload_Waehrung

                                    lStr_left_Part = Left(lStr_lese_Zeile, lInt_Pos)
                                    lStr_right_Part = Mid(lStr_lese_Zeile, lInt_Pos + 1, Len(lStr_lese_Zeile) - lInt_Pos)

                                    Select Case lStr_left_Part
                                        Case "Name:"
                                            lStr_Name = lStr_right_Part
                                        Case "Link:"
                                            lStr_Link = lStr_right_Part
                                        Case "Waehrung:"
                                            lStr_Waehrung = lStr_right_Part
                                        Case "WKN:"
                                            lStr_WKN = lStr_right_Part
                                        Case "ISIN:"
                                            lStr_ISIN = lStr_right_Part
                                        Case "Ende:"
                                            ' Here all five fields are cleared after each entry,
                                            ' so an entry without WKN or ISIN gets empty values
                                            ' rather than those of the entry before.
                                            If lStr_Link <> "" Then
                                                Ariva_de_Indexes_Liste_laden(Protokoll, lStr_Link, lStr_Name, lStr_Export_Pfad, lStr_Waehrung, lStr_WKN, lStr_ISIN)
                                            End If

                                            lStr_Name = ""
                                            lStr_Link = ""
                                            lStr_Waehrung = ""
                                            lStr_WKN = ""
                                            lStr_ISIN = ""
                                        Case "*"
                                        Case "BEM"
                                        Case Else
                                    End Select
                                End If
                            Loop
                        End If
                        KursDownload_Ariva_de_Indexes = lStr_Export_Pfad

                    Catch ex As Exception

                        Fehler.Anzeige("ERROR", "KursDownload_Ariva_de_Indexes1", ex, ex.Message, True, True, False)

                    Finally
                        FileClose(lInt_Datei_Import)
                    End Try

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "KursDownload_Ariva_de_Indexes2", ex, ex.Message, True, True, False)
                Finally
                End Try

                lBoo_result = INIFile.Auslesen(INI.INI_Mandanten_Namen & "Intraday", "Ariva_de_Indexes_Import", False, 0)
                If lBoo_result Then
                    If LBoo_EOD Then
                        Automatik_Erkennung("", Helper.QualifyPath(LStr_Pfad_Zwischenablage) & lStr_Export_Dateiname, False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                    End If
                End If

            Else
                Hauptprotokoll_anzeigen("Download-Ariva.de", Protokoll, "Die Export-Datei für den" & lStr_Export_Dateiname & " ist bereits vorhanden", AgentenSpeakIcons.SpeakIconExclamationPoint)
            End If

        Else
            Hauptprotokoll_anzeigen("Download-Ariva.de", Protokoll, "Die Config-Datei fehlt:" & lStr_Config_Dateiname, AgentenSpeakIcons.SpeakIconExclamationPoint)
        End If


        Hauptprotokoll_anzeigen("Download-Ariva.de", Protokoll, "Ariva.de: Ende Download Liste", AgentenSpeakIcons.SpeakIconMouseUp)

    End Function

    Public Sub Download_Kurslisten_von_Boerse_Frankfurt_de(ByVal LInt_ImportFenster As ImportFenster, Browser As WebBrowser, LBoo_Kurse_ueberschreiben As Boolean, Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)

        ' Leaves at once when this provider's online download option is off.
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(34) Then

            'SEITE Beginn
            If HelperModul.GBoo_Berechnungs_Abbruch Then Exit Sub

            ' Runs only for status values ordered below GeschlosseneVersion.
            If GEnu_Demo < Enum_StatusDemo.GeschlosseneVersion Then

                Try

                    Dim lStr_ZeitFeld As String = ""
                    Dim lStr_Downloadzeit As String

                    Dim lfor_Oeffnungszeit As FIMANBoersenoeffnungszeit = BoersenschlussDownloadZeit_ermitteln(GInt_Boerse_heute_BoersenschlussZeit_BoerseFrankfurtDe)
                    If Not IsNothing(lfor_Oeffnungszeit) Then
                        lStr_ZeitFeld = lfor_Oeffnungszeit.Downloadzeit
                    End If

                    If Not String.IsNullOrEmpty(lStr_ZeitFeld) Then
                        ' Only the time of day is compared. With a download time of "17:45", a
                        ' call at 17:40 just logs that it is too early, and nothing is
                        ' downloaded until a later call.
                        If Not TimeValue(Now.ToShortTimeString) >= TimeValue(lStr_ZeitFeld) Then
                            Hauptprotokoll_anzeigen("Download Boerse-Frankfurt.de", Protokoll, "Boerse-Frankfurt.de:  Es ist zu früh für die Kursaktualisierung: " & lStr_ZeitFeld, AgentenSpeakIcons.SpeakIconMouseUp)
                        Else
                            ' The INI key ends with the weekday number, counted from Sunday =
                            ' 1 to Saturday = 7, so Monday reads
                            ' "BoerseFrankfurtDe_Update_Wochentag2". Str puts a leading space
                            ' before positive numbers, which Trim removes. A missing key
                            ' defaults to True, so days not configured are downloaded.
                            Dim lBoo_result As Boolean = INIFile.Auslesen(INI.INI_Mandanten_Namen & "Intraday", "BoerseFrankfurtDe_Update_Wochentag" & Trim(Str(Weekday(Now, FirstDayOfWeek.Sunday))), True, 0)
                            If lBoo_result Then
                                Dim lStr_base_dir As String
                                lStr_base_dir = Datum_Wandler(Parameter_Intraday_BoerseFrankfurtDe_Pfad_laden)

                                Dim lBoo_Execute_Kurs_downlad As Boolean = True
                                KursDownload_BoerseFrankfurt_de(Protokoll, LInt_ImportFenster, True, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer, lStr_base_dir, lBoo_Execute_Kurs_downlad)

                            Else
                                Hauptprotokoll_anzeigen("Download Boerse-Frankfurt.de", Protokoll, "Boerse-Frankfurt.de:  Heute ist keine Kursaktualisierung: " & lStr_ZeitFeld, AgentenSpeakIcons.SpeakIconMouseUp)
                            End If
                        End If
                    Else
                        Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (Finanznachrichten.de)", AgentenSpeakIcons.SpeakIconExclamationPoint)
                    End If

                    ' Written after every branch above, but skipped when an exception jumps to
                    ' the Catch.
                    Hauptprotokoll_anzeigen_Strich(False, "Kurslisten Boerse-Frankfurt.de", Protokoll)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "TextAnbieter_Kurslisten_Download_von_BoerseFrankfurt_de", ex, ex.Message, True, True, False)
                End Try
            End If

        End If

    End Sub

    Public Sub Download_Kurslisten_von_Finanznachrichten_de(ByVal LInt_ImportFenster As ImportFenster, LBoo_Kurse_ueberschreiben As Boolean, Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)


        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(33) Then


            'SEITE Beginn
            If HelperModul.GBoo_Berechnungs_Abbruch Then Exit Sub

            If GEnu_Demo < Enum_StatusDemo.GeschlosseneVersion Then

                Try

                    Dim lStr_ZeitFeld As String = ""
                    Dim lStr_Downloadzeit As String

                    Dim lfor_Oeffnungszeit As FIMANBoersenoeffnungszeit = BoersenschlussDownloadZeit_ermitteln(GInt_Boerse_heute_BoersenschlussZeit_FinanznachrichtenDe)
                    If Not IsNothing(lfor_Oeffnungszeit) Then
                        lStr_ZeitFeld = lfor_Oeffnungszeit.Downloadzeit
                    End If

                    If Not String.IsNullOrEmpty(lStr_ZeitFeld) Then
                        If TimeValue(Now.ToShortTimeString) >= TimeValue(lStr_ZeitFeld) Then

                            ' Same weekday rule as for Boerse-Frankfurt.de, under the key
                            ' prefix "FinanznachrichtenDe_Update_Wochentag". Unconfigured days
                            ' default to downloading.
                            Dim lBoo_result As Boolean = INIFile.Auslesen(INI.INI_Mandanten_Namen & "Intraday", "FinanznachrichtenDe_Update_Wochentag" & Trim(Str(Weekday(Now, FirstDayOfWeek.Sunday))), True, 0)
                            If lBoo_result Then

                                Dim lBoo_Execute_Kurs_downlad As Boolean = True
                                KursDownload_Finanznachrichten_de(Protokoll, LInt_ImportFenster, lBoo_Execute_Kurs_downlad, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                            Else
                                Hauptprotokoll_anzeigen("Download-Finanznachrichten.de", Protokoll, "Finanznachrichten.de:  Heute ist keine Kursaktualisierung: " & lStr_ZeitFeld, AgentenSpeakIcons.SpeakIconMouseUp)

                            End If
                        Else
                            Hauptprotokoll_anzeigen("Download-Finanznachrichten.de", Protokoll, "Finanznachrichten.de:  Es ist zu früh für die Kursaktualisierung: " & lStr_ZeitFeld, AgentenSpeakIcons.SpeakIconMouseUp)
                        End If
                    Else
                        Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (Finanznachrichten.de)", AgentenSpeakIcons.SpeakIconExclamationPoint)
                    End If

                    Hauptprotokoll_anzeigen_Strich(False, "Kurslisten Finanznachrichten.de", Protokoll)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "TextAnbieter_Kurslisten_Download_von_Finanznachrichten_de", ex, ex.Message, True, True, False)
                End Try
            End If
        End If


    End Sub
#End Region


End Module
