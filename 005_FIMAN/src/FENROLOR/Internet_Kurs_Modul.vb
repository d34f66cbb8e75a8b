Imports FIMAN
Namespace Global.FIMAN
Partial Module Internet_Kurs_Modul
    Public Sub Download_Kurslisten_von_Aktien_Boerse_de(ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(19) Then
            If GBoo_Berechnungs_Abbruch Then
                Exit Sub
            End If
            ' Only editions whose enum value is below FENROLOR_Pro_Version continue. Otherwise
            ' nothing is logged, not even the separator.
            If CInt(Werbe_Modu.GEnu_Demo) < CInt(Demo_Pro_Anwender_Versionen.FENROLOR_Pro_Version) Then
                Dim LBoo_Update_erlaubt As Boolean
                Dim LStr_Boerse_heute_Close_Zeit As String

                Try
                    Dim Intaday_Datum_Boerse_fertig As FIMANBoersenoeffnungszeit
                    'Close=Schluss 
                    Intaday_Datum_Boerse_fertig = Einstellungen_Modul.BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_AktienBoerseDe)

                    LStr_Boerse_heute_Close_Zeit = ""
                    If Not IsNothing(Intaday_Datum_Boerse_fertig) Then
                        LStr_Boerse_heute_Close_Zeit = Intaday_Datum_Boerse_fertig.Downloadzeit
                    End If

                    If Not String.IsNullOrEmpty(LStr_Boerse_heute_Close_Zeit) Then
                        ' Only the time of day is compared. Before the configured closing download
                        ' time the routine just logs that it is too early and downloads nothing.
                        If TimeValue(Now.ToShortTimeString) >= TimeValue(LStr_Boerse_heute_Close_Zeit) Then
                            ' Weekday with Sunday as first day gives 1 to 7, so Monday reads key
                            ' "AktienBoerseDe_Update_Wochentag2". Str puts a leading space before
                            ' positive numbers, which Trim removes. A missing key defaults to
                            ' True, so every weekday stays enabled until switched off.
                            LBoo_Update_erlaubt = INIFile.Auslesen(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag" & Helper.Trim(Str(Weekday(Now, FirstDayOfWeek.Sunday))), True, 0)
                            If LBoo_Update_erlaubt Then
                                Dim LObj_Array As Helper.StringInt = GetSetting_BoersenFeiertage(LSQLServer)

                                ' Holidays are matched as text against "dd.MM.", e.g. "24.12." on
                                ' 24 December. No year is compared, so each entry applies every
                                ' year. InStr gives 0 only when today is not listed.
                                Dim LStr_Heute As String = Format(Now, "dd.MM.")
                                Dim Loi_abfragen As Integer = InStr(LObj_Array.Text, LStr_Heute)
                                If Loi_abfragen = 0 Then

                                    Dim LStr_Importordner As String
                                    LStr_Importordner = Help.Datum_Wandler(Parameter_Intraday_AktienBoerseDe_Pfad_laden())
                                    Dim LBoo_DatumGesetzt As Boolean = True
                                    KursDownload_Aktien_Boerse_de(Protokoll, LInt_ImportFenster, True, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer, LStr_Importordner, LBoo_DatumGesetzt)

                                Else
                                    Hauptprotokoll_anzeigen("DownloadKurslisten-Aktien-Boerse.de", Protokoll, "Internet-Direkt-Update:" & "An den Feiertagen Neujahr, Weihnachten und Silvester, wird kein Export durchgeführt: " & Format(Now, "yyyyMMdd"), AgentenSpeakIcons.Information)
                                End If

                            Else
                                Hauptprotokoll_anzeigen("DownloadKurslisten-Aktien-Boerse.de", Protokoll, "Aktien.Boerse.de: " & " Heute ist keine Kursaktualisierung: " & LStr_Boerse_heute_Close_Zeit, AgentenSpeakIcons.Information)
                            End If
                        Else
                            Hauptprotokoll_anzeigen("DownloadKurslisten-Aktien-Boerse.de", Protokoll, "Aktien.Boerse.de: " & " Es ist zu früh für die Kursaktualisierung: " & LStr_Boerse_heute_Close_Zeit, AgentenSpeakIcons.Information)

                        End If
                    Else
                        Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (Aktien.Boerse.de)", AgentenSpeakIcons.stop)
                    End If
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Dateien_herunterladen_AktienBoerseDe", ex, ex.Message, True, True, False)

                End Try
                ' This sits after the Try, so the separator appears even when an exception was
                ' reported.
                Hauptprotokoll_anzeigen_Strich(False, "Kurslisten von Aktien.Boerse.de", Protokoll)
            End If
        End If
    End Sub
    Public Sub Anbieter_FENROLOR_Nachrichten()

    End Sub
    ''' <summary>
    ''' V1 news has no provider option check. It runs whenever the abort flag is off and the edition
    ''' check passes.
    ''' </summary>
    Public Sub Download_Internet_Direkt_Update_Nachrichten(LInt_ImportFenster As ImportFenster, Browser As WebBrowser, ByVal Protokoll As FIMANProtokoll, ByVal LSQLServer As SQLDatenbank)

        If GBoo_Berechnungs_Abbruch Then
            Exit Sub
        End If
        If CInt(Werbe_Modu.GEnu_Demo) < CInt(Demo_Pro_Anwender_Versionen.FENROLOR_Pro_Version) Then
            Try
                Intraday_News_Download(Protokoll, LInt_ImportFenster, Browser, LSQLServer)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Dateien_herunterladen_NewsAbfragen", ex, ex.Message, True, True, False)
            End Try
            ' This sits after the Try, so the separator appears even after a reported exception.
            Hauptprotokoll_anzeigen_Strich(False, "portal.example Nachrichten V1", Protokoll)
        End If
    End Sub

    Public Sub Download_FENROLOR_Nachrichten_V2(ByVal LBoo_AktienDatum_gefunden As Boolean, ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView)
        If CInt(Werbe_Modu.GEnu_Demo) < CInt(Demo_Pro_Anwender_Versionen.FENROLOR_Pro_Version) Then
            If GT_GBoo_InternetOnline_OptionDownload_Anbieter(22) = True And GBoo_Berechnungs_Abbruch = False Then
                Dim LObj_Import_Datum As FIMANAktienImportDatum = Aktien_Modul.Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "NachrichtenV2")
                ' For NachrichtenV2 the Datum field holds the last imported ID, not a date.
                ' Download starts at 1 when the stored record belongs to another provider or
                ' converts to zero or less, e.g. "0" or "-5".
                Dim LInt_ID_von As Integer = 1
                If LObj_Import_Datum.Anbieter = "NachrichtenV2" Then
                    LInt_ID_von = ConvertToInteger(LObj_Import_Datum.Datum)
                End If
                If LInt_ID_von <= 0 Then
                    LInt_ID_von = 1
                End If
                Dim LLis_FENROLORNews As New List(Of NewsDownload)
                LLis_FENROLORNews = NewsDownload.Download(LInt_ID_von, LSQLServer, Protokoll, LvGitter_ImportListe)
                ' Nothing is logged when no news arrived, but the separator still is.
                If LLis_FENROLORNews.Count > 0 Then
                    Hauptprotokoll_anzeigen("DownloadKurslisten-FENROLOR-Nachrichten", Protokoll, Format(Now, "HH:mm:ss") & " " & LLis_FENROLORNews.Count.ToString & " Nachrichten V2 wurden aktualisiert.", AgentenSpeakIcons.Information)
                End If



                Hauptprotokoll_anzeigen_Strich(False, "portal.example Nachrichten V2", Protokoll)
            End If
        End If

    End Sub

    Public Sub Download_WebSettings(ByVal LSQLServer As SQLDatenbank, ByVal Protokoll As FIMANProtokoll, ByVal LvGitter_ImportListe As ListView)
        If CInt(Werbe_Modu.GEnu_Demo) < CInt(Demo_Pro_Anwender_Versionen.FENROLOR_Pro_Version) Then
            If GT_GBoo_InternetOnline_OptionDownload_Anbieter(26) = True And GBoo_Berechnungs_Abbruch = False Then
                Dim LLis_FENROLORSettings As New List(Of FENROLORSettings)
                LLis_FENROLORSettings = SettingsDownload.Download(LSQLServer, Protokoll, LvGitter_ImportListe)
                ' The count is logged even when it is zero. The update message follows only when
                ' settings were found.
                Hauptprotokoll_anzeigen("DownloadKurslisten-Web-Settings", Protokoll, Format(Now, "HH:mm:ss") & " " & LLis_FENROLORSettings.Count.ToString & " Einstellungen gefunden.", AgentenSpeakIcons.Information)
                If LLis_FENROLORSettings.Count > 0 Then
                    Hauptprotokoll_anzeigen("DownloadKurslisten-Web-Settings", Protokoll, Format(Now, "HH:mm:ss") & " " & "Die Einstellungen aktualisiert.", AgentenSpeakIcons.Information)
                End If

                Hauptprotokoll_anzeigen_Strich(False, "WebSettings", Protokoll)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the price and news downloads, this checks neither the abort flag, the edition nor a
    ''' provider option.
    ''' </summary>
    Public Sub Download_Bankleitzahlen_FinTS(ByVal LBoo_SchlußText_anzeigen As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Protokoll_sichern As Boolean, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)
        'Dateien akualisieren
        Dim Rueckgabe_Internet_Answer As Byte

        Dim LStr_DateiName As String = FIMANMandant.GHomepage.Domain + "/" + FIMANMandant.GHomepage.UpdatePfad + "/fints_institute.csv"

        Dim LStr_Datei_Inhalt As String = Internet_Readfile(LStr_DateiName, Protokoll, False)

        ' A response starting with "<!DOCTYPE" or "<HTML>" is an HTML page, not CSV, and a blank
        ' response has no data. Neither is saved or imported, so the previous file stays in place.
        If Left(LStr_Datei_Inhalt, 9) <> "<!DOCTYPE" And Left(LStr_Datei_Inhalt, 6) <> "<HTML>" And Helper.Trim(LStr_Datei_Inhalt) <> "" Then
            Datei_speichern(FIMANMandant.GMandant.Boot_EigeneDateien, "fints_institute.csv", LStr_Datei_Inhalt, Rueckgabe_Internet_Answer, 0, "", Now.ToOADate, False)

            Hauptprotokoll_anzeigen("Download-Bankleitzahlen", Protokoll, "Folgende Datei wurde aktualisiert " & "'fints_institute.csv'", AgentenSpeakIcons.Information)

            'bankleitzahlen importieren


            Dim LBoo_Verrechnung As Boolean = True
            ' The import reads the file just saved by joining folder and name directly, so
            ' Boot_EigeneDateien must end with a path separator for both to name the same file.
            ' LBoo_Verrechnung is True only for the FinTS list.
            BankleitzahlenImportieren(FIMANMandant.GMandant.Boot_EigeneDateien & "fints_institute.csv", LInt_ImportFenster, Protokoll, LSQLServer, LBoo_Verrechnung)

        Else
            Download_Fehler_anzeigen(LStr_Datei_Inhalt)

            Agenten_Speak("Ladefehler", "Die folgende Datei kann nicht geladen werden: '" & LStr_DateiName, True, False, AgentenSpeakIcons.Fehler)
        End If

        Hauptprotokoll_anzeigen_Strich(False, "portal.example Bankleitzahlen", Protokoll)

    End Sub

    Public Sub Download_Bankleitzahlen_Custom(ByVal LBoo_SchlußText_anzeigen As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Protokoll_sichern As Boolean, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)
        'Dateien akualisieren
        Dim Rueckgabe_Internet_Answer As Byte

        Dim LStr_DateiName As String = FIMANMandant.GHomepage.Domain + "/" + FIMANMandant.GHomepage.UpdatePfad + "/custom_institute.csv"

        Dim LStr_Datei_Inhalt As String = Internet_Readfile(LStr_DateiName, Protokoll, False)

        If Left(LStr_Datei_Inhalt, 9) <> "<!DOCTYPE" And Left(LStr_Datei_Inhalt, 6) <> "<HTML>" And Helper.Trim(LStr_Datei_Inhalt) <> "" Then
            Datei_speichern(FIMANMandant.GMandant.Boot_EigeneDateien, "custom_institute.csv", LStr_Datei_Inhalt, Rueckgabe_Internet_Answer, 0, "", Now.ToOADate, False)

            Hauptprotokoll_anzeigen("Download-Bankleitzahlen", Protokoll, "Folgende Datei wurde aktualisiert " & "'custom_institute.csv'", AgentenSpeakIcons.Information)

            'bankleitzahlen importieren

            Dim LBoo_Verrechnung As Boolean = False
            ' Same flow as the FinTS list, but LBoo_Verrechnung is False for the custom list.
            BankleitzahlenImportieren(FIMANMandant.GMandant.Boot_EigeneDateien & "custom_institute.csv", LInt_ImportFenster, Protokoll, LSQLServer, LBoo_Verrechnung)

        Else
            Download_Fehler_anzeigen(LStr_Datei_Inhalt)

            Agenten_Speak("Ladefehler", "Die folgende Datei kann nicht geladen werden: '" & LStr_DateiName, True, False, AgentenSpeakIcons.Fehler)
        End If

        Hauptprotokoll_anzeigen_Strich(False, "portal.example Bankleitzahlen", Protokoll)
    End Sub

    Public Sub Download_Newsanbieter_Adhoc(ByVal LBoo_SchlußText_anzeigen As Boolean, ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Protokoll_sichern As Boolean, ByVal LBoo_Kurse_ueberschreiben As Boolean, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal LSQLServer As SQLDatenbank)
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(30) Then
            If GBoo_Berechnungs_Abbruch Then
                Exit Sub
            End If
            If CInt(Werbe_Modu.GEnu_Demo) < CInt(Demo_Pro_Anwender_Versionen.FENROLOR_Pro_Version) Then

                Try

                    Dim Link_Mandant = "http://adhoc-infos.de"
                    Dim Link_Nachrichgen As String = "/adhoc"

                    Dim Link1 As String = FENROLORSettings.SettingAuslesen("Link_adhoc1", Link_Mandant, FIMANDatenbank.GSQLServer, True)
                    Dim Link2 As String = FENROLORSettings.SettingAuslesen("Link_adhoc2", Link_Nachrichgen, FIMANDatenbank.GSQLServer, True)

                    Dim Downloadlink As String = Link1 + Link2

                    Hauptprotokoll_anzeigen_Strich(True, "Newsanbieter-Adhoc", Protokoll)

                    Hauptprotokoll_anzeigen("Download-Newsanbieter-Adhoc", Protokoll, "Newsabfrage von " & Downloadlink, AgentenSpeakIcons.Information)

                    Dim Inhalt As String = Internet_Readfile(Downloadlink)
                    If Helper.DataInService(Inhalt) Then

                        Dim LStr_table_begin As String = "<div id=""table-news"" role=""main"">"
                        Dim LStr_tr_Suche As String = "<tr class=""even"">"
                        Dim LStr_tr_Suche2 As String = "<tr class=""odd"">"

                        Dim LInt_Pos As Integer = InStr(1, Inhalt, LStr_table_begin)
                        If LInt_Pos > 0 Then

                            Dim LInt_Tr_gefunden As Integer
                            ' The row search starts at the table start and only with an "even"
                            ' row. A table without any even row yields no news.
                            LInt_Tr_gefunden = InStr(LInt_Pos, Inhalt, LStr_tr_Suche)

                            While LInt_Tr_gefunden > 0

                                'tag > </td>
                                Dim LOBj_News As New FIMANNews

                                Dim LStr_Datum As String = ""
                                ' InStr positions are 1-based and Substring is 0-based, hence the
                                ' minus one. The length Length - position leaves out the last
                                ' character of the page. Example: a row found at 10 in a
                                ' 100-character page gives index 9 and length 90.
                                Dim LTag_TD_Datum As TYPE_DEF_TAG = TD_auslesen(Inhalt.Substring(LInt_Tr_gefunden - 1, Inhalt.Length - LInt_Tr_gefunden), "<td", ">", "</td>")
                                Dim LDta_Datum As Date = ConvertToDate(LTag_TD_Datum.RueckgabeWert)
                                LOBj_News.Datum = LDta_Datum.ToOADate

                                ' Each TD_auslesen works on the NeuerInhalt of the step before, so
                                ' the cells must come in the page order date, rating, headline,
                                ' ISIN. Reordering these calls reads the wrong cell.
                                Dim LTag_TD_Bewertung As TYPE_DEF_TAG = TD_auslesen(LTag_TD_Datum.NeuerInhalt, "<td>", "", "</td>")
                                Dim LTag_Bewertung As TYPE_DEF_TAG = TD_auslesen(LTag_TD_Bewertung.NeuerInhalt, "<li class=""current-rating ", ">", "</li>")

                                Dim LTag_TD_Ueberschrift As TYPE_DEF_TAG = TD_auslesen(LTag_TD_Bewertung.NeuerInhalt, "<td", ">", "</td>")

                                Dim LTag_link As TYPE_DEF_TAG = TD_auslesen(LTag_TD_Ueberschrift.NeuerInhalt, "<a href=", """", """>")
                                ' Link1 prefixes each extracted href, so changing setting
                                ' Link_adhoc1 also changes every stored news link.
                                LOBj_News.Link = Link1 + LTag_link.RueckgabeWert
                                'Titel / Überschrift
                                'Text  

                                Dim LTag_Wert As TYPE_DEF_TAG = TD_auslesen(LTag_TD_Ueberschrift.NeuerInhalt, "</b>", "", "</b>")
                                LOBj_News.Titel = Help.HTML_Wandler(Helper.Trim(LTag_Wert.RueckgabeWert))
                                LTag_Wert = TD_auslesen(LTag_Wert.NeuerInhalt, "</a>", "", "</td>")
                                LOBj_News.Nachricht = Help.HTML_Wandler(LTag_Wert.RueckgabeWert)

                                Dim LTag_TD_ISIN As TYPE_DEF_TAG = TD_auslesen(LTag_TD_Ueberschrift.NeuerInhalt, "<td>", "", "</td>")
                                Dim LTag_ISIN As TYPE_DEF_TAG = TD_auslesen(LTag_TD_ISIN.NeuerInhalt, "<a href=""/adhoc/company/show/", ">", "</a><br/>")

                                ' The next row is whichever "even" or "odd" row starts first after
                                ' the current one. InStr returns 0 for not found, so a 0 must
                                ' never win the comparison. Example: even at 5400 and odd at 5210
                                ' gives 5210, while even at 5400 with no odd row gives 5400.
                                Dim LInt_Tr_gefunden2 As Integer = InStr(LInt_Tr_gefunden + 1, Inhalt, LStr_tr_Suche)
                                Dim LInt_Tr_gefunden3 As Integer = InStr(LInt_Tr_gefunden + 1, Inhalt, LStr_tr_Suche2)

                                If LInt_Tr_gefunden2 > 0 And (LInt_Tr_gefunden2 < LInt_Tr_gefunden3 Or LInt_Tr_gefunden3 = 0) Then
                                    LInt_Tr_gefunden = LInt_Tr_gefunden2
                                Else
                                    LInt_Tr_gefunden = LInt_Tr_gefunden3
                                End If
                                ' The loop ends only when neither row class occurs again.
                                If LInt_Tr_gefunden2 = 0 And LInt_Tr_gefunden3 = 0 Then
                                    LInt_Tr_gefunden = 0
                                End If

                                LOBj_News.Anbieter = "adhoc-infos.de"
                                LOBj_News.Reserve1 = 0
                                ' WKN and ISIN are stored empty, and new news are marked unread.
                                LOBj_News.WKN = ""
                                LOBj_News.ISIN = ""
                                LOBj_News.Gelesen = False
                                ' The next row position is already computed, so a failed Add only
                                ' skips the log line. An exception while parsing ends the whole
                                ' page through the Catch, without the closing separator line.
                                If LOBj_News.Add(LSQLServer, FIMANMandant.GMandant) Then
                                    ' Line breaks are removed so each title stays on one log line.
                                    Hauptprotokoll_anzeigen("Download-Newsanbieter-Adhoc", Protokoll, LOBj_News.Titel.Replace(vbCr, "").Replace(vbLf, ""), AgentenSpeakIcons.Information)
                                End If
                            End While
                        End If
                    Else
                        Hauptprotokoll_anzeigen("Download-Newsanbieter-Adhoc", Protokoll, "Die Seite " & Downloadlink & " kann nicht heruntergeladen werden", AgentenSpeakIcons.stop)
                        Hauptprotokoll_anzeigen("Download-Newsanbieter-Adhoc", Protokoll, "Link:" & Downloadlink, AgentenSpeakIcons.stop)
                    End If

                    Hauptprotokoll_anzeigen_Strich(False, "Newsanbieter-Adhoc", Protokoll)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Newsanbieter_Adhoc_Download", ex, ex.Message, True, True, False)
                End Try
            End If
        End If

    End Sub

#Region "FENROLOR Portal"
    Public Sub Download_Kategorien(ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LSQLServer As SQLDatenbank, ByVal LvGitter_ImportListe As Windows.Forms.ListView)
        Dim LBoo_erfolgreich As Boolean = False
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(0) = True And GBoo_Berechnungs_Abbruch = False Then
            Protokoll.LBoo_Fenster_nach_vorne_bringen = True
            Hauptprotokoll_anzeigen("Download-Kategorien", Protokoll, Format(Now, "HH:mm:ss") & " " & "Alte Kategorien löschen.", AgentenSpeakIcons.Information)
            Try
                ' Old categories are deleted before the download, so if the download finds none
                ' the table stays empty. A failed delete is reported and the download still runs.
                LBoo_erfolgreich = FIMANAktienKategorien.Delete(LSQLServer, FIMANMandant.GMandant)
            Catch ex As Exception

                Fehler.Anzeige("ERROR", "News_Kategorien_loeschen", ex, ex.Message, True, True, False)
            End Try

            Dim LLis_FENROLORAktienKategorien As New List(Of FIMANAktienKategorien)
            LLis_FENROLORAktienKategorien = KategorienDownload.Download(LSQLServer, Protokoll, LvGitter_ImportListe)

            Hauptprotokoll_anzeigen("Download-Kategorien", Protokoll, Format(Now, "HH:mm:ss") & " " & LLis_FENROLORAktienKategorien.Count.ToString & " Kategorien gefunden.", AgentenSpeakIcons.Information)

            If LLis_FENROLORAktienKategorien.Count > 0 Then
                Hauptprotokoll_anzeigen("Download-Kategorien", Protokoll, Format(Now, "HH:mm:ss") & " " & "Die Kategorien aktualisiert.", AgentenSpeakIcons.Information)
            End If

            Hauptprotokoll_anzeigen_Strich(False, "portal.example Kategorien", Protokoll)

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Imports a downloaded bank-code list and logs the count. The FinTS list (LBoo_Verrechnung
    ''' True) replaces the table, the custom list is added to it.
    ''' </summary>
    Public Sub BankleitzahlenImportieren(ByVal LStr_Datei As String, ByVal LInt_ImportFenster As ImportFenster, ByVal Protokoll As FIMANProtokoll, ByVal LSQLServer As SQLDatenbank, ByVal LBoo_Verrechnung As Boolean)
        Dim LDou_Anzahl As Double = New FIMANBankleitzahlen().ImportierenAlle(LStr_Datei, CInt(LSQLServer.SQLDatenbankFormat), LSQLServer, LStr_Datei, FIMANMandant.GMandant, LBoo_Verrechnung)
        Hauptprotokoll_anzeigen("Import-Bankleitzahlen", Protokoll, LDou_Anzahl.ToString & " Bankleitzahlen wurden importiert.", AgentenSpeakIcons.Information)
    End Sub

    ''' <summary>Shows in the info line what the server sent instead of the file (an error page or nothing).</summary>
    Public Sub Download_Fehler_anzeigen(ByVal LStr_Inhalt As String)
        Info_Zeile("ERROR", "Die Datei wurde nicht geliefert: " & Left(LStr_Inhalt, 200), "", False)
    End Sub

End Module
End Namespace
