Imports FIMAN
Imports FENROLORFassade.SQL
Imports FENROLOR_PrintListViewVB
Imports WelbeMex

Namespace Global.FIMAN
Partial Public Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every control of the settings window from stored values. All steps share one Try, so
    ''' the first step that throws skips all later ones. Controls after that point keep their
    ''' designer values, and the form still opens.
    ''' </summary>
    Private Sub Einstellungen_Internet_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Info_Zeile("INFO", "Internet-Einstellungen wurden aufgerufen", "", False)


            Tab_Unsichtbar_machen()
            TcEinstellungen.Visible = True
            TcEinstellungen.TabIndex = 0
            Parameter_FIMAN_Anbieter_laden()
            Parameter_Proxy_laden()
            Internet_Pfade_laden()
            ' Fetched once and passed to the ECB parameter reads below, which take the database
            ' and the current Mandant explicitly. The other loaders in this method are called
            ' without them.
            Dim sql As SQLDatenbank = FIMANDatenbank.GSQLServer
            Dim mand As FIMANMandant = FIMANMandant.GMandant
            ' Column widths are restored under the key "TabelleEinstellungen". This must be the
            ' same key the widths are saved under, or the list keeps its designer widths.
            Helper.SpaltenBreite_laden_Tabelle("TabelleEinstellungen", LvImportListe)
            ' News and Termine numbers are read through FIMANDatenbank.GSQLServer directly, not
            ' through the local sql variable.
            News_Nummer_anzeigen(FIMANDatenbank.GSQLServer)
            Termine_Nummer_anzeigen(FIMANDatenbank.GSQLServer)


            ChkAusfuehrlichesProtokoll.Checked = GBoo_Internet_ausführliches_Protokoll
            Text14.Text = GStr_Internet_Standard_Bank_Link
            TextBox1.Text = GStr_InternetTV_Link
            Text16.Text = GStr_Internet_Standard_Nachrichtendienst_Link

            ' MaxLength only limits what the user types. Text assigned from code is not cut to
            ' this length. The curl command field allows 8000 characters, and the other link and
            ' path fields allow 255.
            txtCurlLink.MaxLength = 8000
            txtCurlFileLink.MaxLength = 255
            txtDirektLink.MaxLength = 255
            txtQuelle.MaxLength = 255
            txtVerzeichnis.MaxLength = 255

            Text19.Text = GStr_Internet_Kurse_FIMAN_Kennung
            ' Read from the current Mandant object, not from the INI file or a parameter loader
            ' like the fields around it.
            txtGrundfreigabeKennung.Text = FIMANMandant.GMandant.Internet_Global_FIMAN_Kennung

            ' Each download path has its own loader, one per source. The text box name and the
            ' loader name must be kept in pairs when a source is added or removed.
            txtPfadAktienBoerseDe.Text = Parameter_Intraday_AktienBoerseDe_Pfad_laden()
            txtPfadArivaDeIndexes.Text = Parameter_Intraday_ArivaDe_Indexes_Pfad_laden()
            txtPfadBoerseFrankfurtDe.Text = Parameter_Intraday_BoerseFrankfurtDe_Pfad_laden()
            txtPfadCortalConsorsDe.Text = Parameter_Intraday_CortalConsorsDe_Pfad_laden()
            txtPfadDownloadYahooDe.Text = Parameter_Intraday_DownloadYahooDe_Pfad_laden()
            txtPfadFinanznachrichtenDe.Text = Parameter_Intraday_FinanznachrichtenDe_Pfad_laden()
            txtPfadFinanzpartnerDe.Text = Parameter_Intraday_FinanzpartnerDe_Pfad_laden()
            txtPfadKurseDe.Text = Parameter_Intraday_KurseDe_Pfad_laden()
            txtPfadMsciCom.Text = Parameter_Intraday_MsciCom_Pfad_laden()
            TxtPfadNtvDe.Text = Parameter_Intraday_NtvDe_Pfad_laden()
            TxtPfadWaehrungsanbieterECB.Text = Parameter_Intraday_WaehrungsanbieterEDB_Pfad_laden()
            txtPfadOnvistaDe.Text = Parameter_Intraday_OnvistaDe_Pfad_laden()
            TxtPfadFinanzenNet.Text = Parameter_Intraday_FinanzenNet_Pfad_laden()
            TxtPfadMarketstack.Text = Parameter_Intraday_Marketstack_Pfad_laden()
            TxtPfadMarketstackTickerdatei.Text = Parameter_Intraday_MarketstackTickerdatei_Pfad_laden()
            ' The Marketstack access key is shown as plain text in this box.
            TxtMarketstackAccessKey.Text = Parameter_Intraday_Marketstack_AccessKey_laden()
            TxtMarketstackExchange.Text = Parameter_Intraday_Marketstack_Exchange_laden()

            TxtPfadLeeway.Text = Parameter_Intraday_Leeway_Pfad_laden()
            ' The Leeway access key is shown as plain text in this box.
            TxtLeewayAccessKey.Text = Parameter_Intraday_Leeway_AccessKey_laden()
            TxtLeewayMaximalAnzahl.Text = Parameter_Intraday_Leeway_MaximaleAnzahl_laden()
            CboSegment.Text = Parameter_Intraday_Leeway_Segment_laden()
            CboLand.Text = Parameter_Intraday_Leeway_Land_laden()

            CboLandImport.Text = Parameter_Intraday_Leeway_LandImport_laden()
            CboExchangeImport.Text = Parameter_Intraday_Leeway_ExchangeImport_laden()

            ' The ECB link and the two currency fields come through FIMANParameter with the
            ' database and Mandant passed in. The ECB path above comes from a parameterless
            ' loader.
            TxtWaehrungsanbieterECBLink.Text = FIMANParameter.Parameter_Intraday_WaehrungsanbieterECB_Link_laden(sql, mand)
            TxtWaehrungsanbieterECBWaehrungHinten.Text = FIMANParameter.Parameter_Intraday_WaehrungsanbieterECB_WaehrungHinten_laden(sql, mand)
            TxtWaehrungsanbieterECBWaehrungVorne.Text = FIMANParameter.Parameter_Intraday_WaehrungsanbieterECB_WaehrungVorne_laden(sql, mand)
            ChkMailFehlerECB.Checked = FIMANParameter.Parameter_Intraday_WaehrungsanbieterECB_MailFehler_laden(sql, mand)

            BoersePlaetze_aufbauen()

            ' The key is the prefix joined with the day number, so
            ' "AktienBoerseDe_Update_Wochentag" & 2 reads the key
            ' "AktienBoerseDe_Update_Wochentag2". Numbered days 2 to 6 pass True and days 1 and 7
            ' pass False. The same layout is used for every source whose keys end in a digit. Keys
            ' and the section name must match what is written back exactly, or the passed default
            ' is shown instead.
            Check_Wochentag2AktienBoerseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3AktienBoerseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4AktienBoerseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5AktienBoerseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6AktienBoerseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7AktienBoerseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1AktienBoerseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag" & 1, False, 0)

            ' The import switch is a separate key from the weekday keys and passes False. A source
            ' can therefore show five days ticked while its import stays off.
            chkImportAktienBoerseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Import", False, 0)

            Check_Wochentag2CortalConsorsDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3CortalConsorsDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4CortalConsorsDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5CortalConsorsDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6CortalConsorsDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7CortalConsorsDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1CortalConsorsDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag" & 1, False, 0)

            chkImportCortalConsors.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Import", False, 0)

            Check_Wochentag2DownloadYahooDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3DownloadYahooDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4DownloadYahooDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5DownloadYahooDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6DownloadYahooDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7DownloadYahooDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1DownloadYahooDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag" & 1, False, 0)

            chkImportDownloadYahooDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Import", False, 0)

            Check_Wochentag2FinanzpartnerDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3FinanzpartnerDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4FinanzpartnerDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5FinanzpartnerDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6FinanzpartnerDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7FinanzpartnerDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1FinanzpartnerDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag" & 1, False, 0)

            chkImportFinanzpartnerDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Import", False, 0)

            ' MsciCom passes True for Di to Sa and False for Mo and So. This is one day later than
            ' the Mo to Fr pattern of the other named-day sources, so do not copy the defaults
            ' across.
            Check_WochentagMsciComMo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagMo", False, 0)
            Check_WochentagMsciComDi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagDi", True, 0)
            Check_WochentagMsciComMi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagMi", True, 0)
            Check_WochentagMsciComDo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagDo", True, 0)
            Check_WochentagMsciComFr.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagFr", True, 0)
            Check_WochentagMsciComSa.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagSa", True, 0)
            Check_WochentagMsciComSo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagSo", False, 0)

            chkImportMsciCom.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "MsciCom_Import", False, 0)

            Check_Wochentag2KurseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3KurseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4KurseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5KurseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6KurseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7KurseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1KurseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag" & 1, False, 0)

            chkImportKurseDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "KurseDe_Import", False, 0)


            Check_Wochentag2FinanznachrichtenDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3FinanznachrichtenDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4FinanznachrichtenDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5FinanznachrichtenDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6FinanznachrichtenDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7FinanznachrichtenDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1FinanznachrichtenDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag" & 1, False, 0)

            chkImportFinanznachrichtenDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Import", False, 0)

            Check_Wochentag2ArivaDeIndexes.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3ArivaDeIndexes.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4ArivaDeIndexes.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5ArivaDeIndexes.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6ArivaDeIndexes.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7ArivaDeIndexes.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1ArivaDeIndexes.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag" & 1, False, 0)

            chkImportArivaIndexes.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Import", False, 0)

            Check_Wochentag2OnvistaDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3OnvistaDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4OnvistaDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5OnvistaDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6OnvistaDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7OnvistaDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1OnvistaDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag" & 1, False, 0)

            chkImportOnvistaDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Import", False, 0)

            Check_Wochentag2FinanzenNet.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag" & 2, True, 0)
            Check_Wochentag3FinanzenNet.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag" & 3, True, 0)
            Check_Wochentag4FinanzenNet.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag" & 4, True, 0)
            Check_Wochentag5FinanzenNet.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag" & 5, True, 0)
            Check_Wochentag6FinanzenNet.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag" & 6, True, 0)
            Check_Wochentag7FinanzenNet.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag" & 7, False, 0)
            Check_Wochentag1FinanzenNet.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag" & 1, False, 0)

            ChkImportFinanzenNet.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Import", False, 0)

            ' Marketstack, Leeway, NtvDe and WaehrungsanbieterECB use day abbreviations in the key
            ' instead of a digit, e.g. "Marketstack_Update_WochentagMo". Mo to Fr pass True, and
            ' Sa and So pass False.
            Check_WochentagMarketstackMo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagMo", True, 0)
            Check_WochentagMarketstackDi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagDi", True, 0)
            Check_WochentagMarketstackMi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagMi", True, 0)
            Check_WochentagMarketstackDo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagDo", True, 0)
            Check_WochentagMarketstackFr.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagFr", True, 0)
            Check_WochentagMarketstackSa.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagSa", False, 0)
            Check_WochentagMarketstackSo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagSo", False, 0)

            chkImportMarketstack.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Marketstack_Import", False, 0)

            Check_WochentagLeewayMo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagMo", True, 0)
            Check_WochentagLeewayDi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagDi", True, 0)
            Check_WochentagLeewayMi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagMi", True, 0)
            Check_WochentagLeewayDo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagDo", True, 0)
            Check_WochentagLeewayFr.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagFr", True, 0)
            Check_WochentagLeewaySa.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagSa", False, 0)
            Check_WochentagLeewaySo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagSo", False, 0)

            chkImportLeeway.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "Leeway_Import", False, 0)

            Check_WochentagNtvDeMo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagMo", True, 0)
            Check_WochentagNtvDeDi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagDi", True, 0)
            Check_WochentagNtvDeMi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagMi", True, 0)
            Check_WochentagNtvDeDo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagDo", True, 0)
            Check_WochentagNtvDeFr.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagFr", True, 0)
            Check_WochentagNtvDeSa.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagSa", False, 0)
            Check_WochentagNtvDeSo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagSo", False, 0)

            chkImportNtvDe.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "NtvDe_Import", False, 0)

            Check_WochentagWaehrungsanbieterECBMo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagMo", True, 0)
            Check_WochentagWaehrungsanbieterECBDi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagDi", True, 0)
            Check_WochentagWaehrungsanbieterECBMi.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagMi", True, 0)
            Check_WochentagWaehrungsanbieterECBDo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagDo", True, 0)
            Check_WochentagWaehrungsanbieterECBFr.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagFr", True, 0)
            Check_WochentagWaehrungsanbieterECBSa.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagSa", False, 0)
            Check_WochentagWaehrungsanbieterECBSo.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagSo", False, 0)

            ChkImportWaehrungsanbieterECB.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Import", False, 0)

            ChkMailFehlerECB.Checked = INIFile.Auslesen(INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_MailFehler", False, 0)

            ' The stored Segment, Land and Exchange values were already written into these boxes'
            ' Text further up. These calls fill the choice lists only afterwards.
            Märkte_auflisten(CboSegment)
            Laender_auflisten(CboLand)
            Laender_auflisten(CboLandImport)
            Exchange_auflisten(CboExchangeImport)

            ' SelectedItem finds its match with Equals against the list items, so the items must
            ' hold the same type as the stored value (an Integer 17 does not match a String "17").
            ' A value that is not in the list leaves the previous selection as it was, rather than
            ' clearing it.
            CbBoersenoeffnungszeitAktienBoerseDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_AktienBoerseDe
            CbBoersenoeffnungszeitArivaDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_ArivaDe_Indexes
            CbBoersenoeffnungszeitCortalConsorsDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_CortalConsorsDe
            CbBoersenoeffnungszeitKurseDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_KurseDe
            CbBoersenoeffnungszeitYahooDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_DownloadYahooDe
            CbBoersenoeffnungszeitFinanzpartnerDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_FinanzpartnerDe
            CbBoersenoeffnungszeitMSCIcom.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_MsciCom
            CbBoersenoeffnungszeitFinanznachrichtenDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_FinanznachrichtenDe
            CbBoersenoeffnungszeitBoerseFrankfurtDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_BoerseFrankfurtDe
            CbBoersenoeffnungszeitOnvistaDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_OnvistaDe
            CbBoersenoeffnungszeitFinanzenNet.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_FinanzenNet
            CbBoersenoeffnungszeitMarketstack.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_Marketstack
            CbBoersenoeffnungszeitLeeway.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_Leeway
            CbBoersenoeffnungszeitNtvDe.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_NtvDe
            CbBoersenoeffnungszeitWaehrungsanbieterECB.SelectedItem = FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_WaehrungsanbieterECB
            ' This box is set through Text with ToString, not through SelectedItem. The stored day
            ' count therefore shows even when it is not one of the list entries.
            CbTageZurueckMSCIcom.Text = FIMANParameter.GInt_TageZurueck_MsciCom.ToString

            ' Fills LvImportListe with the last import date per source. This runs after the column
            ' widths were restored above.
            Letztes_Import_Datum_Anzeige(FIMANDatenbank.GSQLServer, LvImportListe, True)
            Optionen_freischalten_Einstellungen()
            KurslistenDownload_auflisten()

            ' The keyword must match a topic in the help file set on HelpProvider1. Otherwise F1
            ' on this form finds no page.
            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Einstellungen_Internet")
        Catch ex As Exception
            ' Reports the failure together with the method name. No value that was loaded before
            ' the failure is rolled back.
            Fehler.Anzeige("ERROR", "Einstellungen_Internet_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub
End Class
End Namespace
