Partial Module FIMAN_Professional

    ''' <summary>
    ''' The update without its own window, for the background timer and the quick update: runs
    ''' Internet_Updates_aufrufen with progress controls of its own and the given database (the
    ''' open one when none is given).
    ''' </summary>
    Public Sub InternetUpdate_aufrufen(ByVal LInt_Art As AufrufArt, ByVal Browser As WebBrowser, ByVal Protokoll As FIMANProtokoll,
                                       ByVal LvGitter_ImportListe As ListView, ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                       ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal BtnAbbrechen As Button,
                                       Optional ByVal LSQLServer As SQLDatenbank = Nothing)
        Dim LPB As Progressbar_OnVista
        LPB.Pb_ProgressBar = New ProgressBar
        LPB.Lbl_InfoText = New Label
        LPB.Lbl_Pfad_Anzeige = New Label
        If LSQLServer Is Nothing Then LSQLServer = FIMANDatenbank.GSQLServer
        Internet_Updates_aufrufen(LInt_Art, Browser, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer, False, BtnAbbrechen, LPB)
    End Sub

    ''' <summary>
    ''' Runs the downloads of the internet update one after the other: first the FENROLOR.de file
    ''' (which also unlocks the providers), then the news, then settings, price lists and the
    ''' other data. Each download checks its own provider setting; those that don't are checked
    ''' here. With LBoo_nur_NewsAktualisieren only the news are fetched. An abort request
    ''' (GBoo_Berechnungs_Abbruch) ends the run before the next download.
    ''' LBoo_nurAusgelesene_importieren, LBoo_NewsAktualisieren_STA_Start and LBoo_FtpStart are
    ''' taken from the callers and change nothing here.
    ''' </summary>
    Public Sub Dateien_herunterladen(ByVal Protokoll As FIMANProtokoll, ByVal LBoo_nurAusgelesene_importieren As Boolean,
                                     ByVal LBoo_NewsAktualisieren_STA_Start As Boolean, ByVal LInt_ImportFenster As ImportFenster,
                                     ByVal Browser As WebBrowser, ByVal LBoo_Kurse_ueberschreiben As Boolean,
                                     ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean,
                                     ByVal LSQLServer As SQLDatenbank, ByVal LBoo_nur_NewsAktualisieren As Boolean,
                                     ByVal BtnAbbrechen As Button, ByVal LBoo_FtpStart As Boolean, ByVal Progressbar As Progressbar_OnVista)
        Dim LBoo_Protokoll_sichern As Boolean = True
        GBoo_Berechnungs_Abbruch = False

        If Not LBoo_nur_NewsAktualisieren Then
            Download_von_FENROLOR_DE(False, Protokoll, False, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        End If

        ' News
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(TextAnbieter.A16_Internet_Direkt_Update_Nachrichten_durchführen) Then Download_Internet_Direkt_Update_Nachrichten(LInt_ImportFenster, Browser, Protokoll, LSQLServer)
        Download_FENROLOR_Nachrichten_V2(True, LSQLServer, Protokoll, LvGitter_ImportListe)
        Download_Newsanbieter_Adhoc(False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Download_RSS(LSQLServer, Protokoll, LvGitter_ImportListe)
        If LBoo_nur_NewsAktualisieren Or GBoo_Berechnungs_Abbruch Then Exit Sub

        ' Settings, master data and other data
        Download_Kategorien(Protokoll, LInt_ImportFenster, LSQLServer, LvGitter_ImportListe)
        Download_WebSettings(LSQLServer, Protokoll, LvGitter_ImportListe)
        Download_AktienStammdaten_V1(Protokoll, True, LSQLServer, LvGitter_ImportListe)
        Download_FIMAN_AktienMaerkte_V1(LSQLServer, True, Protokoll, LvGitter_ImportListe)
        Download_FENROLOR_AktienVotum_V1(LSQLServer, True, Protokoll, LvGitter_ImportListe)
        Download_AktienDividenden_V1(LSQLServer, True, Protokoll, LvGitter_ImportListe)
        Download_Wiki_V1(LSQLServer, True, Protokoll, LvGitter_ImportListe)
        Download_Termine(LInt_ImportFenster, Protokoll, LvGitter_ImportListe, LSQLServer)
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(TextAnbieter.A27_Bankleitzahlen_Download) And Not GBoo_Berechnungs_Abbruch Then
            Download_Bankleitzahlen_FinTS(False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
            Download_Bankleitzahlen_Custom(False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        End If
        If GBoo_Berechnungs_Abbruch Then Exit Sub

        ' Prices and currencies
        Download_WaehrungsanbieterECB(LSQLServer, Protokoll, FIMANMandant.GMandant)
        Download_FENROLOR_AktienKurs_V1(LSQLServer, True, Protokoll, LvGitter_ImportListe)
        Download_Marketstack(LSQLServer, True, Protokoll, LvGitter_ImportListe)
        Download_Leeway(LSQLServer, True, Protokoll, LvGitter_ImportListe, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LBoo_Protokoll_sichern)
        If GT_GBoo_InternetOnline_OptionDownload_Anbieter(TextAnbieter.A18_Kurslisten_Download) And Not GBoo_Berechnungs_Abbruch Then
            Download_Kurslisten(False, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        End If
        Download_Kurslisten_von_Aktien_Boerse_de(LInt_ImportFenster, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Download_Kurslisten_von_Finanzpartner_de(LInt_ImportFenster, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Download_Kurslisten_von_Finanznachrichten_de(LInt_ImportFenster, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Download_Kurslisten_von_Boerse_Frankfurt_de(LInt_ImportFenster, Browser, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Download_Kurslisten_von_Msci_com(LInt_ImportFenster, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Download_Kurslisten_von_Ariva_de_Indexe(LInt_ImportFenster, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
        Download_Kurslisten_von_Onvista_de(LInt_ImportFenster, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer, BtnAbbrechen, Progressbar)
        Download_Kurslisten_von_Finanzen_net(LInt_ImportFenster, LBoo_Kurse_ueberschreiben, Protokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
    End Sub

End Module
