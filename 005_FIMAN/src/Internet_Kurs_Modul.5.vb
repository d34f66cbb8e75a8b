Imports FIMAN_Import
Imports FIMAN_Listview
Imports FIMAN_Schrift
Imports System.Data.SqlClient
Imports FIMANFassade
Imports HTML_Dateien_Aufbereiten_Modul
Imports System.Reflection
Imports System.Net.Mime
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Runtime.CompilerServices
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Windows.Forms.Design
Imports Microsoft.Web.WebView2.WinForms
Imports FIMAN_KurslistenImport
Imports Microsoft.VisualBasic.FileIO
Imports FIMAN_Schrift.FIMANDrucken
Imports FIMANResourcen.EinfuehrungsDokumente
Imports FIMANResourcen
Imports FIMAN_Kursliste
Imports FIMAN_Kursliste.FehlendeStammdaten
Imports FIMAN_Kursliste.Kursartliste
Imports FIMANHelper.ClipboardHelper
Imports FIMANHelper
Imports FIMAN_Bilanz

Imports System.Security.Cryptography
Imports System.Web.Script.Serialization
Imports FIMANSteuernWeb


Partial Module Internet_Kurs_Modul

#Region "KursDownload Marktstack.com"
    ''' <summary>
    ''' Downloads Marketstack prices once the day's download time has passed. Unlike the other
    ''' routines in this module it has no Try/Catch, so an exception from the time lookup, the
    ''' download or Speichern reaches the caller.
    ''' </summary>
    Public Sub Download_Marketstack(ByVal LSQLServer As SQLDatenbank _
                           , ByVal LBoo_AktienDatum_gefunden As Boolean _
                           , ByVal Protokoll As FIMANProtokoll _
                        , ByVal LvGitter_ImportListe As ListView)

        ' Demo modes 2 and above skip all downloads.
        If GEnu_Demo >= 2 Then
            Exit Sub
        End If

        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(43) = True Then
            If GBoo_Berechnungs_Abbruch = True Then
                Exit Sub
            End If
            Dim s As String = ""
            ' Each provider has its own closing-time parameter. If no entry or an empty download
            ' time comes back, the run is skipped and logged as "no exchange times".
            Dim aktZeit As FIMANBoersenoeffnungszeit = BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_Marketstack)
            If IsNothing(aktZeit) = False Then
                s = aktZeit.Downloadzeit
            End If
            If String.IsNullOrEmpty(s) = False Then
                ' Only the time of day is compared, to the minute, because ToShortTimeString drops
                ' the seconds, and TimeValue parses both strings with the current culture. With a
                ' download time of "22:00", a run at 21:59 logs "too early" and any run from 22:00
                ' until midnight downloads. After midnight the check fails again until that time
                ' is reached.
                If TimeValue(Now.ToShortTimeString) >= TimeValue(s) Then
                    Dim LSt_MaxImportDatum As FIMANAktienImportDatum
                    LSt_MaxImportDatum = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "Marketstack")
                    Dim intImportDatum As Integer = 1 ' Alles laden
                    ' The stored marker is used only when its Anbieter equals the name asked for.
                    ' Any other record leaves 1, which loads everything.
                    If LSt_MaxImportDatum.Anbieter = "Marketstack" Then
                        intImportDatum = ConvertToInteger(LSt_MaxImportDatum.Datum)
                    End If
                    ' Values of zero or below are raised to 1, so Download always receives a start
                    ' position of at least 1.
                    If intImportDatum <= 0 Then
                        intImportDatum = 1
                    End If

                    Dim LListe_Eingelesen As New List(Of FIMANAktienKurs)
                    LListe_Eingelesen = MarketstackDownload.Download(intImportDatum, LSQLServer, Protokoll, LvGitter_ImportListe)
                    ' Speichern is called only for a non-empty list; an empty result logs a
                    ' message and stores nothing.
                    If LListe_Eingelesen.Count > 0 Then
                        If MarketstackDownload.Speichern(LListe_Eingelesen) = True Then
                            Hauptprotokoll_anzeigen("Download-Marketstack", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_Eingelesen.Count.ToString & " AktienKurse gefunden.", AgentenSpeakIcons.AgentIcon)
                            Hauptprotokoll_anzeigen("Download-Marketstack", Protokoll, Format(Now(), "HH:mm:ss") & " Die Marketstack-Kurse wurden aktualisiert.", AgentenSpeakIcons.AgentIcon)
                        Else
                            Hauptprotokoll_anzeigen("Download-Marketstack", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_Eingelesen.Count.ToString & " Die AktienKurse für Marketstack konnten nicht gespeichert werden.", AgentenSpeakIcons.Glaskugel)
                        End If
                    Else
                        ' Count is always 0 in this branch.
                        Hauptprotokoll_anzeigen("Download-Marketstack", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_Eingelesen.Count.ToString & " Es konnten keine AktienKurse für Marketstack gefunden werden.", AgentenSpeakIcons.Glaskugel)
                    End If

                Else
                    Hauptprotokoll_anzeigen("Download-Marketstack.com", Protokoll, "Marketstack.com:  Es ist zu früh für die Kursaktualisierung: " & s, AgentenSpeakIcons.AgentIcon)
                End If
            Else
                Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden ()", AgentenSpeakIcons.Glaskugel)
            End If
            ' The separator is written whenever the provider is enabled, also after the "too
            ' early" and "no exchange times" messages.
            Hauptprotokoll_anzeigen_Strich(False, "Kurslisten Marketstack", Protokoll)
        End If

    End Sub
#End Region

#Region "RSS-Download"
    Public Sub Download_RSS(ByVal LSQLServer As SQLDatenbank _
                                 , ByVal Protokoll As FIMANProtokoll _
                                      , ByVal LvGitter_ImportListe As ListView)

        Try
            If GEnu_Demo >= 2 Then
                Exit Sub
            End If

            ' Provider options are reloaded here before flag 42 is read. The other routines read
            ' their flags without reloading.
            Aktien_Modul.OnlineKurs_AnbieterOptionen_laden(False, ImportFenster.AutoUpdate)
            If GT_GBoo_InternetOnline_OptionDownload_Anbieter(42) = True Then
                ' The abort flag is checked once, before the loop. Once the feeds are being read,
                ' all of them are processed even if an abort is requested meanwhile.
                If GBoo_Berechnungs_Abbruch = True Then Exit Sub
                Dim ListeRSS As List(Of FIMANRSS)
                ' Reads the feed list and downloads through FIMANDatenbank.GSQLServer and
                ' FIMANMandant.GMandant, not through the LSQLServer argument.
                ListeRSS = FIMANRSS.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If ListeRSS.Count > 0 Then

                    ' Feeds are read in list order. An exception in one feed jumps to the Catch,
                    ' so the remaining feeds are skipped in this run.
                    For Each d In ListeRSS
                        Hauptprotokoll_anzeigen("Download-RSS", Protokoll, Format(Now(), "HH:mm:ss") & "  RSS wird geladen: " & d.Anbieter, AgentenSpeakIcons.AgentIcon)
                        Dim valueEingelesen As Integer
                        valueEingelesen = FIMANRSSFeed.DownloadRSS(d.Link, d.Anbieter, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                        Hauptprotokoll_anzeigen("Download-RSS", Protokoll, Format(Now(), "HH:mm:ss") & "  von " & d.Anbieter & " wurden " & valueEingelesen.ToString & " Feeds gelesen.", AgentenSpeakIcons.AgentIcon)
                    Next
                End If
                Hauptprotokoll_anzeigen_Strich(False, "RSS-Anbieter", Protokoll)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_Kurs_Modul/Download_RSS", ex, ex.Message, True, True, False)
        End Try

    End Sub

#End Region

#Region "KursDownload Fiman.de Wiki"

    ''' <summary>
    ''' Two passes, each with its own import marker: "WikiV1" for new entries, then "WikiV1aendern"
    ''' for changed ones. The two positions advance independently.
    ''' </summary>
    Public Sub Download_Wiki_V1(ByVal LSQLServer As SQLDatenbank _
                           , ByVal LBoo_AktienDatum_gefunden As Boolean _
                           , ByVal Protokoll As FIMANProtokoll _
                        , ByVal LvGitter_ImportListe As ListView)

        Try
            If GEnu_Demo >= 2 Then
                Exit Sub
            End If

            If GT_GBoo_InternetOnline_OptionDownload_Anbieter(41) = True Then
                ' The abort flag is checked only at the start; both passes run once past this
                ' point.
                If GBoo_Berechnungs_Abbruch = True Then Exit Sub

                Dim LSt_MaxImportDatum As FIMANAktienImportDatum
                LSt_MaxImportDatum = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "WikiV1")

                Dim intImportDatum As Integer = 1
                If LSt_MaxImportDatum.Anbieter = "WikiV1" Then
                    intImportDatum = ConvertToInteger(LSt_MaxImportDatum.Datum)
                End If
                If intImportDatum <= 0 Then
                    intImportDatum = 1
                End If

                Dim LListe_eingelesen As New List(Of FIMANWiki)
                LListe_eingelesen = WikiDownload.Download(intImportDatum, LSQLServer, Protokoll, LvGitter_ImportListe)
                Hauptprotokoll_anzeigen("Download-Wiki", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_eingelesen.Count.ToString & " neue Wiki gefunden.", AgentenSpeakIcons.AgentIcon)
                ' The returned lists are only counted and logged here; no save call follows,
                ' unlike the Marketstack routine, which calls Speichern.
                If LListe_eingelesen.Count > 0 Then
                    Hauptprotokoll_anzeigen("Download-Wiki", Protokoll, Format(Now(), "HH:mm:ss") & " Die Wiki V1 wurden aktualisiert.", AgentenSpeakIcons.AgentIcon)
                End If

                Dim LSt_MaxImportDatum_Aendern As FIMANAktienImportDatum
                LSt_MaxImportDatum_Aendern = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "WikiV1aendern")

                ' Reset to 1 before reading the second marker, so a missing "WikiV1aendern" record
                ' starts from 1 instead of reusing the position of the new-entries pass.
                intImportDatum = 1
                If LSt_MaxImportDatum_Aendern.Anbieter = "WikiV1aendern" Then
                    intImportDatum = ConvertToInteger(LSt_MaxImportDatum_Aendern.Datum)
                End If
                If intImportDatum <= 0 Then
                    intImportDatum = 1
                End If

                Dim LListe_eingelesen_Aendern As New List(Of FIMANWiki)
                LListe_eingelesen_Aendern = WikiDownloadAendern.Download(intImportDatum, LSQLServer, Protokoll, LvGitter_ImportListe)
                Hauptprotokoll_anzeigen("Download-Wiki", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_eingelesen_Aendern.Count.ToString & " geänderte Wiki gefunden.", AgentenSpeakIcons.AgentIcon)
                If LListe_eingelesen_Aendern.Count > 0 Then
                    Hauptprotokoll_anzeigen("Download-Wiki", Protokoll, Format(Now(), "HH:mm:ss") & " Die Wiki-Änderung wurde aktualisiert.", AgentenSpeakIcons.AgentIcon)
                End If

                Hauptprotokoll_anzeigen_Strich(False, "Fiman.de Wiki", Protokoll)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_Kurs_Modul/Download_Wiki_V1", ex, ex.Message, True, True, False)
        End Try

    End Sub

#End Region

#Region "KursDownload Fiman.de Aktiendividenden"

    ''' <summary>
    ''' Same two-pass pattern as the wiki: "AktienDividendeV1" for new dividends, then
    ''' "AktienDividendeV1aendern" for changes.
    ''' </summary>
    Public Sub Download_AktienDividenden_V1(ByVal LSQLServer As SQLDatenbank _
                           , ByVal LBoo_AktienDatum_gefunden As Boolean _
                           , ByVal Protokoll As FIMANProtokoll _
                        , ByVal LvGitter_ImportListe As ListView)

        Try
            If GEnu_Demo >= 2 Then
                Exit Sub
            End If

            If GT_GBoo_InternetOnline_OptionDownload_Anbieter(40) = True Then
                If GBoo_Berechnungs_Abbruch = True Then Exit Sub

                Dim LSt_MaxImportDatum As FIMANAktienImportDatum
                LSt_MaxImportDatum = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "AktienDividendeV1")

                Dim intImportDatum As Integer = 1
                If LSt_MaxImportDatum.Anbieter = "AktienDividendeV1" Then
                    intImportDatum = ConvertToInteger(LSt_MaxImportDatum.Datum)
                End If
                If intImportDatum <= 0 Then
                    intImportDatum = 1
                End If

                Dim LListe_eingelesen As New List(Of FIMANAktienDividende)
                LListe_eingelesen = DividendeDownload.Download(intImportDatum, LSQLServer, Protokoll, LvGitter_ImportListe)
                Hauptprotokoll_anzeigen("Download-FIMAN-Aktienstammdaten", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_eingelesen.Count.ToString & " neue Dividende gefunden.", AgentenSpeakIcons.AgentIcon)

                If LListe_eingelesen.Count > 0 Then
                    Hauptprotokoll_anzeigen("Download-FIMAN-Aktienstammdaten", Protokoll, Format(Now(), "HH:mm:ss") & " Die Dividende V1 wurden aktualisiert.", AgentenSpeakIcons.AgentIcon)
                End If

                'Aufträge abarbeiten
                Dim LSt_MaxImportDatum_Aendern As FIMANAktienImportDatum
                LSt_MaxImportDatum_Aendern = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "AktienDividendeV1aendern")

                ' Reset before the change pass so the position of the new-dividends pass does not
                ' carry over.
                intImportDatum = 1
                If LSt_MaxImportDatum_Aendern.Anbieter = "AktienDividendeV1aendern" Then
                    intImportDatum = ConvertToInteger(LSt_MaxImportDatum_Aendern.Datum)
                End If

                If intImportDatum <= 0 Then
                    intImportDatum = 1
                End If


                Dim LListe_eingelesen_Aendern As New List(Of FIMANAktienDividende)
                LListe_eingelesen_Aendern = DividendeDownloadAendern.Download(intImportDatum, LSQLServer, Protokoll, LvGitter_ImportListe)
                Hauptprotokoll_anzeigen("Download-FIMAN-Aktienstammdaten", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_eingelesen_Aendern.Count.ToString & " geänderte Dividende gefunden.", AgentenSpeakIcons.AgentIcon)

                If LListe_eingelesen_Aendern.Count > 0 Then
                    Hauptprotokoll_anzeigen("Download-FIMAN-Aktienstammdaten", Protokoll, Format(Now(), "HH:mm:ss") & " Die Dividende-Änderung wurde aktualisiert.", AgentenSpeakIcons.AgentIcon)
                End If

                Hauptprotokoll_anzeigen_Strich(False, "Fiman.de Dividenden", Protokoll)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_Kurs_Modul/Download_AktienDividenden_V1", ex, ex.Message, True, True, False)
        End Try

    End Sub

#End Region

#Region "KursDownload Fiman.de Märkte"

    Public Sub Download_FIMAN_AktienMaerkte_V1(ByVal LSQLServer As SQLDatenbank _
                           , ByVal LBoo_AktienDatum_gefunden As Boolean _
                           , ByVal Protokoll As FIMANProtokoll _
                        , ByVal LvGitter_ImportListe As ListView)

        Try
            If GEnu_Demo >= 2 Then
                Exit Sub
            End If
            If GT_GBoo_InternetOnline_OptionDownload_Anbieter(38) = True Then
                If GBoo_Berechnungs_Abbruch = True Then Exit Sub

                Dim LListe_eingelesen As New List(Of FIMANAktienMarkt)
                ' Markets take no import marker; every run requests the full list.
                LListe_eingelesen = MaerkteDownload.Download(LSQLServer, Protokoll, LvGitter_ImportListe)
                Hauptprotokoll_anzeigen("Download-FIMAN-Aktienmaerkte", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_eingelesen.Count.ToString & " AktienMaerkte gefunden.", AgentenSpeakIcons.AgentIcon)
                If LListe_eingelesen.Count > 0 Then
                    Hauptprotokoll_anzeigen("Download-FIMAN-Aktienmaerkte", Protokoll, Format(Now(), "HH:mm:ss") & " Die Aktiemärkte V1 wurden aktualisiert.", AgentenSpeakIcons.AgentIcon)
                End If

                Hauptprotokoll_anzeigen_Strich(False, "Fiman.de Aktienmärkte", Protokoll)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_Kurs_Modul/Download_FIMAN_AktienMaerkte_V1", ex, ex.Message, True, True, False)
        End Try

    End Sub

#End Region

#Region "KursDownload Fiman.de Termine"
    ''' <summary>
    ''' All appointment work is done by Termine_pflegen; this routine only applies the demo,
    ''' provider and abort checks and writes the separator.
    ''' </summary>
    Public Sub Download_Termine(ByVal LInt_ImportFenster As ImportFenster _
                        , ByVal Protokoll As FIMANProtokoll _
                        , ByVal LvGitter_ImportListe As ListView _
                        , ByVal LSQLServer As SQLDatenbank)

        Try
            If GEnu_Demo >= 2 Then
                Exit Sub
            End If

            If GT_GBoo_InternetOnline_OptionDownload_Anbieter(13) = True Then
                If GBoo_Berechnungs_Abbruch = True Then Exit Sub

                Termine_pflegen(LInt_ImportFenster, Protokoll, LvGitter_ImportListe, LSQLServer)

                Hauptprotokoll_anzeigen_Strich(False, "Fiman.de Termine", Protokoll)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_Kurs_Modul/Download_Termine", ex, ex.Message, True, True, False)
        End Try

    End Sub

#End Region

#Region "KursDownload Fiman.de Stammdaten"

    ''' <summary>
    ''' Same two-pass pattern: "AktienStammV1" for new securities, then "AktienStammV1aendern" for
    ''' changes.
    ''' </summary>
    Public Sub Download_AktienStammdaten_V1(ByVal Protokoll As FIMANProtokoll _
                      , ByVal LBoo_AktienDatum_gefunden As Boolean _
                      , ByVal LSQLServer As SQLDatenbank _
                        , ByVal LvGitter_ImportListe As ListView)

        Try
            If GEnu_Demo >= 2 Then
                Exit Sub
            End If

            If GT_GBoo_InternetOnline_OptionDownload_Anbieter(23) = True Then
                If GBoo_Berechnungs_Abbruch = True Then Exit Sub

                'Neue Stammdaten abholen
                Dim LSt_MaxImportDatum As FIMANAktienImportDatum
                LSt_MaxImportDatum = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "AktienStammV1")

                Dim intImportDatum As Integer = 1
                If LSt_MaxImportDatum.Anbieter = "AktienStammV1" Then
                    intImportDatum = ConvertToInteger(LSt_MaxImportDatum.Datum)
                End If
                If intImportDatum <= 0 Then
                    intImportDatum = 1
                End If

                Dim LListe_eingelesen As New List(Of FIMANAktienName)
                LListe_eingelesen = AktienStammDownload.Download(intImportDatum, LSQLServer, Protokoll, LvGitter_ImportListe)
                Hauptprotokoll_anzeigen("Download-FIMAN-Aktienstammdaten", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_eingelesen.Count.ToString & " neue Anlagewerte gefunden.", AgentenSpeakIcons.AgentIcon)
                If LListe_eingelesen.Count > 0 Then
                    Hauptprotokoll_anzeigen("Download-FIMAN-Aktienstammdaten", Protokoll, Format(Now(), "HH:mm:ss") & " Die Aktienstammdaten V1 wurden aktualisiert.", AgentenSpeakIcons.AgentIcon)
                End If

                'Aufträge abarbeiten
                Dim LSt_MaxImportDatum_Aendern As FIMANAktienImportDatum
                LSt_MaxImportDatum_Aendern = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, "AktienStammV1aendern")

                ' Reset before the change pass so the position of the new-securities pass does not
                ' carry over.
                intImportDatum = 1
                If LSt_MaxImportDatum_Aendern.Anbieter = "AktienStammV1aendern" Then
                    intImportDatum = ConvertToInteger(LSt_MaxImportDatum_Aendern.Datum)
                End If
                If intImportDatum <= 0 Then
                    intImportDatum = 1
                End If

                Dim LListe_eingelesen_Aendern As New List(Of FIMANAktienName)
                LListe_eingelesen_Aendern = AktienStammDownloadAendern.Download(intImportDatum, LSQLServer, Protokoll, LvGitter_ImportListe)
                Hauptprotokoll_anzeigen("Download-FIMAN-Aktienstammdaten", Protokoll, Format(Now(), "HH:mm:ss") & " " & LListe_eingelesen_Aendern.Count.ToString & " geänderte Anlagewerte gefunden.", AgentenSpeakIcons.AgentIcon)
                If LListe_eingelesen_Aendern.Count > 0 Then
                    Hauptprotokoll_anzeigen("Download-FIMAN-Aktienstammdaten", Protokoll, Format(Now(), "HH:mm:ss") & " Die Aktienstammdaten-Änderung wurde aktualisiert.", AgentenSpeakIcons.AgentIcon)
                End If

                Hauptprotokoll_anzeigen_Strich(False, "Fiman.de Stammdaten", Protokoll)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_Kurs_Modul/Download_AktienStammdaten_V1", ex, ex.Message, True, True, False)
        End Try

    End Sub
#End Region

#Region "KursDownload Finanzpartner.de"
    ''' <summary>
    ''' Downloads Finanzpartner.de price lists once the download time has passed and the INI setting
    ''' for today's weekday allows it.
    ''' </summary>
    Public Sub Download_Kurslisten_von_Finanzpartner_de(ByVal LInt_ImportFenster As ImportFenster _
                                 , ByVal LBoo_Kurse_ueberschreiben As Boolean _
                                 , ByVal Protokoll As FIMANProtokoll _
                        , ByVal LvGitter_ImportListe As ListView _
                        , ByVal LBoo_UebernahmeInStammdaten As Boolean _
                          , ByVal LSQLServer As SQLDatenbank)

        ' The provider, abort and demo checks sit outside the Try. An exception inside is logged
        ' under "TextAnbieter_Kurslisten_Download_von_Finanzpartner_de" and skips the separator
        ' line.
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(32) = True Then
            If GBoo_Berechnungs_Abbruch = True Then Exit Sub
            If GEnu_Demo >= 2 Then Exit Sub
            Try
                Dim s As String = ""
                Dim aktZeit As FIMANBoersenoeffnungszeit = BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_FinanzpartnerDe)
                If IsNothing(aktZeit) = False Then
                    s = aktZeit.Downloadzeit
                End If
                If String.IsNullOrEmpty(s) = False Then
                    If (TimeValue(Now.ToShortTimeString) >= TimeValue(s)) Then
                        ' Weekday counted from Sunday gives 1 for Sunday to 7 for Saturday. Str
                        ' puts a leading space before positive numbers, hence the Trim. On a
                        ' Wednesday the key is "FinanzpartnerDe_Update_Wochentag4", read from the
                        ' client's "Intraday" section.
                        If INIFile.Auslesen(INI.INI_Mandanten_Namen & "Intraday", "FinanzpartnerDe_Update_Wochentag" & Helper.Trim(Str(Microsoft.VisualBasic.DateAndTime.Weekday(Now, FirstDayOfWeek.Sunday))), True, 0) = True Then
                            KursDownload_Finanzpartner_de(Protokoll, LInt_ImportFenster, True, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        Else
                            Hauptprotokoll_anzeigen("Download-Kurslisten-Finanzpartner.de", Protokoll, "Finanzpartner.de:  Heute ist keine Kursaktualisierung: " & s, AgentenSpeakIcons.AgentIcon)
                        End If
                    Else
                        Hauptprotokoll_anzeigen("Download-Kurslisten-Finanzpartner.de", Protokoll, "Finanzpartner.de:  Es ist zu früh für die Kursaktualisierung: " & s, AgentenSpeakIcons.AgentIcon)
                    End If
                Else
                    Hauptprotokoll_anzeigen("Auto-Update", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (Finanzpartner.de)", AgentenSpeakIcons.Glaskugel)
                End If
                ' Written after every outcome of the time and weekday checks, but not after an
                ' exception.
                Hauptprotokoll_anzeigen_Strich(False, "Kurslisten Finanzpartner.de", Protokoll)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "TextAnbieter_Kurslisten_Download_von_Finanzpartner_de", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub
#End Region

#Region "KursDownload MSCI.com"
    ''' <summary>
    ''' Same flow as Finanzpartner.de, with provider flag 35, the MSCI closing-time parameter and
    ''' the "MsciCom_Update_Wochentag" INI keys.
    ''' </summary>
    Public Sub Download_Kurslisten_von_Msci_com(ByVal LInt_ImportFenster As ImportFenster _
                                  , ByVal LBoo_Kurse_ueberschreiben As Boolean _
                                  , ByVal Protokoll As FIMANProtokoll _
                        , ByVal LvGitter_ImportListe As ListView _
                        , ByVal LBoo_UebernahmeInStammdaten As Boolean _
                          , ByVal LSQLServer As SQLDatenbank)
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(35) = True Then

            If GBoo_Berechnungs_Abbruch = True Then Exit Sub
            If GEnu_Demo >= 2 Then Exit Sub


            Try
                Dim s As String = ""

                Dim aktZeit As FIMANBoersenoeffnungszeit = BoersenschlussDownloadZeit_ermitteln(FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_MsciCom)
                If IsNothing(aktZeit) = False Then
                    s = aktZeit.Downloadzeit
                End If
                If String.IsNullOrEmpty(s) = False Then
                    If (TimeValue(Now.ToShortTimeString) >= TimeValue(s)) Then
                        ' Same weekday rule as for Finanzpartner.de; on a Wednesday the key is
                        ' "MsciCom_Update_Wochentag4".
                        If INIFile.Auslesen(INI.INI_Mandanten_Namen & "Intraday", "MsciCom_Update_Wochentag" & Helper.Trim(Str(Microsoft.VisualBasic.DateAndTime.Weekday(Now, FirstDayOfWeek.Sunday))), True, 0) = True Then

                            KursDownload_Msci_Com(Protokoll, LInt_ImportFenster, True, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        Else
                            Hauptprotokoll_anzeigen("Download-Kurslisten-MSCI.com", Protokoll, "MSCI.com:  Heute ist keine Kursaktualisierung: " & s, AgentenSpeakIcons.AgentIcon)
                        End If
                    Else
                        Hauptprotokoll_anzeigen("Download-Kurslisten-MSCI.com", Protokoll, "MSCI.com:  Es ist zu früh für die Kursaktualisierung: " & s, AgentenSpeakIcons.AgentIcon)
                    End If
                Else
                    Hauptprotokoll_anzeigen("Download-Kurslisten-MSCI.com", Protokoll, "Es konnten keine Börsenzeiten ermittelt werden (MSCI.com)", AgentenSpeakIcons.Glaskugel)
                End If
                Hauptprotokoll_anzeigen_Strich(False, "Kurslisten Msci.com", Protokoll)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "TextAnbieter_Kurslisten_Download_von_MSCI_com", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub
#End Region

End Module
