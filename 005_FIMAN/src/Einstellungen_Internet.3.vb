Partial Public Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form


#Region " User Code "

#Region "Boerse Plätze_aufbauen"
    ''' <summary>
    ''' Fills the closing-time list of each price source and passes that source's global
    ''' closing-time parameter from FIMANParameter. Every combo box must stay paired with its own
    ''' parameter, because swapping two calls would show one source's time under another source.
    ''' </summary>
    Public Sub BoersePlaetze_aufbauen()

        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitAktienBoerseDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_AktienBoerseDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitArivaDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_ArivaDe_Indexes)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitBoerseFrankfurtDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_BoerseFrankfurtDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitCortalConsorsDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_CortalConsorsDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitFinanzenNet, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_FinanzenNet)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitFinanznachrichtenDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_FinanznachrichtenDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitFinanzpartnerDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_FinanzpartnerDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitKurseDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_KurseDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitMSCIcom, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_MsciCom)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitOnvistaDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_OnvistaDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitYahooDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_DownloadYahooDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitMarketstack, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_Marketstack)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitLeeway, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_Leeway)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitNtvDe, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_NtvDe)
        Einstellungen_Modul.BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitWaehrungsanbieterECB, FIMANParameter.GInt_Boerse_heute_BoersenschlussZeit_WaehrungsanbieterECB)
        ' Only MsciCom has a days-back list. It is filled from
        ' FIMANParameter.GInt_TageZurueck_MsciCom.
        Einstellungen_Modul.Tagezahl_auflisten(CbTageZurueckMSCIcom, FIMANParameter.GInt_TageZurueck_MsciCom)

    End Sub
#End Region

#Region "Parameter_Wochentage_speichern"
    ''' <summary>
    ''' Writes every weekday and import checkbox into the current client's own section, named from
    ''' INI.INI_Mandanten_Namen() with "Intraday" appended, so each client keeps a separate
    ''' schedule. The key strings are the stored format: a renamed key is a different entry in that
    ''' section, so values saved under the old name are no longer overwritten by this save.
    ''' </summary>
    Public Sub Parameter_Wochentage_speichern()
        Dim LRetval As Integer

        'BoerseDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag2", Check_Wochentag2AktienBoerseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag3", Check_Wochentag3AktienBoerseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag4", Check_Wochentag4AktienBoerseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag5", Check_Wochentag5AktienBoerseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag6", Check_Wochentag6AktienBoerseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag7", Check_Wochentag7AktienBoerseDe.Checked, 0)
        ' Wochentag1 is written after 2 to 7. Each key takes the checkbox with the same number, so
        ' this order does not change what is stored.
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Update_Wochentag1", Check_Wochentag1AktienBoerseDe.Checked, 0)
        ' The import flag is kept under its own key, so clearing it leaves the weekday keys of
        ' this source unchanged.
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "AktienBoerseDe_Import", chkImportAktienBoerseDe.Checked, 0)

        'CortalConsorsDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag2", Check_Wochentag2CortalConsorsDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag3", Check_Wochentag3CortalConsorsDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag4", Check_Wochentag4CortalConsorsDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag5", Check_Wochentag5CortalConsorsDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag6", Check_Wochentag6CortalConsorsDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag7", Check_Wochentag7CortalConsorsDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Update_Wochentag1", Check_Wochentag1CortalConsorsDe.Checked, 0)
        ' This key takes chkImportCortalConsors, a control whose name does not end in "De" like
        ' the key does.
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "CortalConsorsDe_Import", chkImportCortalConsors.Checked, 0)

        'KurseDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag2", Check_Wochentag2KurseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag3", Check_Wochentag3KurseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag4", Check_Wochentag4KurseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag5", Check_Wochentag5KurseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag6", Check_Wochentag6KurseDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag7", Check_Wochentag7KurseDe.Checked, 0)
        ' KurseDe writes no _Import key here, unlike the other sources, so only its weekday flags
        ' are saved.
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "KurseDe_Update_Wochentag1", Check_Wochentag1KurseDe.Checked, 0)

        'DownloadYahooDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag2", Check_Wochentag2DownloadYahooDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag3", Check_Wochentag3DownloadYahooDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag4", Check_Wochentag4DownloadYahooDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag5", Check_Wochentag5DownloadYahooDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag6", Check_Wochentag6DownloadYahooDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag7", Check_Wochentag7DownloadYahooDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Update_Wochentag1", Check_Wochentag1DownloadYahooDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "DownloadYahooDe_Import", chkImportDownloadYahooDe.Checked, 0)

        'FinanzpartnerDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag2", Check_Wochentag2FinanzpartnerDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag3", Check_Wochentag3FinanzpartnerDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag4", Check_Wochentag4FinanzpartnerDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag5", Check_Wochentag5FinanzpartnerDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag6", Check_Wochentag6FinanzpartnerDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag7", Check_Wochentag7FinanzpartnerDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Update_Wochentag1", Check_Wochentag1FinanzpartnerDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzpartnerDe_Import", chkImportFinanzpartnerDe.Checked, 0)

        'MsciCom-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagMo", Check_WochentagMsciComMo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagDi", Check_WochentagMsciComDi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagMi", Check_WochentagMsciComMi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagDo", Check_WochentagMsciComDo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagFr", Check_WochentagMsciComFr.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagSa", Check_WochentagMsciComSa.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "MsciCom_Update_WochentagSo", Check_WochentagMsciComSo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "MsciCom_Import", chkImportMsciCom.Checked, 0)

        'FinanznachrichtenDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag2", Check_Wochentag2FinanznachrichtenDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag3", Check_Wochentag3FinanznachrichtenDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag4", Check_Wochentag4FinanznachrichtenDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag5", Check_Wochentag5FinanznachrichtenDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag6", Check_Wochentag6FinanznachrichtenDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag7", Check_Wochentag7FinanznachrichtenDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Update_Wochentag1", Check_Wochentag1FinanznachrichtenDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanznachrichtenDe_Import", chkImportFinanznachrichtenDe.Checked, 0)

        'BoerseFrankfurtDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "BoerseFrankfurtDe_Update_Wochentag2", Check_Wochentag2BoerseFrankfurtDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "BoerseFrankfurtDe_Update_Wochentag3", Check_Wochentag3BoerseFrankfurtDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "BoerseFrankfurtDe_Update_Wochentag4", Check_Wochentag4BoerseFrankfurtDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "BoerseFrankfurtDe_Update_Wochentag5", Check_Wochentag5BoerseFrankfurtDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "BoerseFrankfurtDe_Update_Wochentag6", Check_Wochentag6BoerseFrankfurtDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "BoerseFrankfurtDe_Update_Wochentag7", Check_Wochentag7BoerseFrankfurtDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "BoerseFrankfurtDe_Update_Wochentag1", Check_Wochentag1BoerseFrankfurtDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "BoerseFrankfurtDe_Import", chkImportBoerseFrankfurtDe.Checked, 0)

        'Arivade_Indexes-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag2", Check_Wochentag2ArivaDeIndexes.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag3", Check_Wochentag3ArivaDeIndexes.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag4", Check_Wochentag4ArivaDeIndexes.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag5", Check_Wochentag5ArivaDeIndexes.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag6", Check_Wochentag6ArivaDeIndexes.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag7", Check_Wochentag7ArivaDeIndexes.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Update_Wochentag1", Check_Wochentag1ArivaDeIndexes.Checked, 0)
        ' This key takes chkImportArivaIndexes, a control whose name drops the "De" found in the
        ' key.
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "ArivaDe_Indexes_Import", chkImportArivaIndexes.Checked, 0)

        'OnvistaDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag2", Check_Wochentag2OnvistaDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag3", Check_Wochentag3OnvistaDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag4", Check_Wochentag4OnvistaDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag5", Check_Wochentag5OnvistaDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag6", Check_Wochentag6OnvistaDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag7", Check_Wochentag7OnvistaDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Update_Wochentag1", Check_Wochentag1OnvistaDe.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "OnvistaDe_Import", chkImportOnvistaDe.Checked, 0)

        'FinanzenNet-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag2", Check_Wochentag2FinanzenNet.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag3", Check_Wochentag3FinanzenNet.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag4", Check_Wochentag4FinanzenNet.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag5", Check_Wochentag5FinanzenNet.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag6", Check_Wochentag6FinanzenNet.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag7", Check_Wochentag7FinanzenNet.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Update_Wochentag1", Check_Wochentag1FinanzenNet.Checked, 0)
        ' The FinanzenNet import key takes ChkImportFinanzenNet. The capitalised name is a
        ' separate control name, so it must stay exactly as declared on the form.
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "FinanzenNet_Import", ChkImportFinanzenNet.Checked, 0)

        'Marketstack-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagMo", Check_WochentagMarketstackMo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagDi", Check_WochentagMarketstackDi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagMi", Check_WochentagMarketstackMi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagDo", Check_WochentagMarketstackDo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagFr", Check_WochentagMarketstackFr.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagSa", Check_WochentagMarketstackSa.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Marketstack_Update_WochentagSo", Check_WochentagMarketstackSo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Marketstack_Import", chkImportMarketstack.Checked, 0)

        'Leeway-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagMo", Check_WochentagLeewayMo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagDi", Check_WochentagLeewayDi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagMi", Check_WochentagLeewayMi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagDo", Check_WochentagLeewayDo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagFr", Check_WochentagLeewayFr.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagSa", Check_WochentagLeewaySa.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Leeway_Update_WochentagSo", Check_WochentagLeewaySo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "Leeway_Import", chkImportLeeway.Checked, 0)

        'NtvDe-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagMo", Check_WochentagNtvDeMo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagDi", Check_WochentagNtvDeDi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagMi", Check_WochentagNtvDeMi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagDo", Check_WochentagNtvDeDo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagFr", Check_WochentagNtvDeFr.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagSa", Check_WochentagNtvDeSa.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "NtvDe_Update_WochentagSo", Check_WochentagNtvDeSo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "NtvDe_Import", chkImportNtvDe.Checked, 0)

        'WaehrungsanbieterECB-Kurse
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagMo", Check_WochentagWaehrungsanbieterECBMo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagDi", Check_WochentagWaehrungsanbieterECBDi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagMi", Check_WochentagWaehrungsanbieterECBMi.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagDo", Check_WochentagWaehrungsanbieterECBDo.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagFr", Check_WochentagWaehrungsanbieterECBFr.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagSa", Check_WochentagWaehrungsanbieterECBSa.Checked, 0)
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Update_WochentagSo", Check_WochentagWaehrungsanbieterECBSo.Checked, 0)
        ' The ECB import key takes ChkImportWaehrungsanbieterECB, whose name starts with a capital
        ' "Chk" unlike most of the other import checkboxes.
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_Import", ChkImportWaehrungsanbieterECB.Checked, 0)
        ' WaehrungsanbieterECB is the only source that also saves a MailFehler flag, taken from
        ' ChkMailFehlerECB.
        LRetval = INIFile.Schreiben(INI.INI_Mandanten_Namen() & "Intraday", "WaehrungsanbieterECB_MailFehler", ChkMailFehlerECB.Checked, 0)

    End Sub
#End Region

#Region "News_Nummer_anzeigen"
    ''' <summary>
    ''' Shows the result of Aktien_Modul.letztes_Import_Datum for the "Nachrichten" category in
    ''' txtNewsNaechsteDatei. The SQLDatenbank supplied by the caller is passed straight through.
    ''' </summary>
    Public Sub News_Nummer_anzeigen(LSQLServer As SQLDatenbank)
        txtNewsNaechsteDatei.Text = Aktien_Modul.letztes_Import_Datum(LSQLServer, "Nachrichten")
    End Sub
#End Region

#Region "Termine_Nummer_anzeigen"
    ''' <summary>
    ''' Shows the result of Aktien_Modul.letztes_Import_Datum for the "Termine" category in
    ''' txtTermineNaechsteDatei. The category string selects what is looked up, so it has to match
    ''' the name that the function expects.
    ''' </summary>
    Public Sub Termine_Nummer_anzeigen(LSQLServer As SQLDatenbank)
        txtTermineNaechsteDatei.Text = Aktien_Modul.letztes_Import_Datum(LSQLServer, "Termine")
    End Sub
#End Region

    ''' <summary>
    ''' Shows or hides the service buttons and the selection buttons of each source according to the
    ''' activation flags. Each index is tied to one button, and changing an index makes that button
    ''' follow a different flag.
    ''' </summary>
    Public Sub Optionen_freischalten_Einstellungen()

        'Dienste
        Internet_Modul.Optionen_Aktivierung_laden()
        ' The flags are read after Internet_Modul.Optionen_Aktivierung_laden, so they reflect that
        ' load and not an earlier state.
        btnFIMANKurse.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(11)
        btnFIMANNachrichten.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(12)
        btnFIMANTermine.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(13)

        'Globale Kursdateien Quellen
        If (Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(32) = True) Then
            btnFinanzpartnerDeAuswahl.Visible = True
        Else
            btnFinanzpartnerDeAuswahl.Visible = False
        End If

        btnFinanznachrichtenDeAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(33)
        btnBoerseFrankfurtDeAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(34)
        btnMsciComAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(35)
        btnArivaDeIndexesAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(36)
        btnOnvistaDeAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(37)
        ' FinanzenNet uses activation index 39, and the index of each button has to stay paired
        ' with the flag for that same source.
        btnFinanzenNetAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(39)
        btnMarketstackAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(43)
        btnLeewayAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(44)
        ' The NtvDe and CortalConsorsDe selection buttons are hidden whatever their activation
        ' flag says. Parameter_Wochentage_speichern still saves their weekday and import settings
        ' on every save.
        BtnNtvDeAuswahl.Visible = False
        btnCortalConsorsDeAuswahl.Visible = False
        ' The WaehrungsanbieterECB selection button follows flag 45, which is the last index read
        ' here.
        BtnWaehrungsanbieterECBAuswahl.Visible = Internet_Modul.GT_GBoo_InternetOnline_OptionFreischaltung_Anbieter(45)

    End Sub

    Private Sub SSCommand1_Click(sender As Object, e As EventArgs)
        Tab_Unsichtbar_machen()
    End Sub

    'Kurse
    Private Sub SSCommand2_Click(sender As Object, e As System.EventArgs) Handles btnFIMANKurse.Click
        ' Everything is hidden first, so that after this handler only PanFIMANKurse is visible.
        Tab_Unsichtbar_machen()

        PanFIMANKurse.Visible = True
        ' BringToFront moves the panel to the top of its parent's z-order, so it is drawn above
        ' any sibling control it overlaps.
        PanFIMANKurse.BringToFront()

    End Sub

    'Favoriten
    Private Sub SSCommand4_Click(sender As Object, e As EventArgs)
        Tab_Unsichtbar_machen()
    End Sub

    'Fiman-Nachrichten
    Private Sub SSCommand3_Click(sender As Object, e As System.EventArgs) Handles btnFIMANNachrichten.Click
        ' Everything is hidden first, so that after this handler only PanFIMANNachrichten is
        ' visible.
        Tab_Unsichtbar_machen()

        PanFIMANNachrichten.Visible = True
        ' BringToFront draws the panel above any sibling control it overlaps.
        PanFIMANNachrichten.BringToFront()
    End Sub

    'Termine
    Private Sub roCommand2_Click(sender As Object, e As System.EventArgs) Handles btnFIMANTermine.Click
        ' Everything is hidden first, so that after this handler only PanTermine is visible.
        Tab_Unsichtbar_machen()

        PanTermine.Visible = True
        ' BringToFront draws the panel above any sibling control it overlaps.
        PanTermine.BringToFront()
    End Sub


#Region "Tab_Unsichtbar_machen"
    ''' <summary>
    ''' Hides the settings tab control, the three service panels and every source panel, so the
    ''' caller can then show exactly one. A panel added to the form must also be hidden here, or it
    ''' stays visible next to whichever panel is shown next.
    ''' </summary>
    Public Sub Tab_Unsichtbar_machen()


        'Tabs deaktivieren
        TcEinstellungen.Visible = False

        'Tabs deaktivieren
        PanFIMANNachrichten.Visible = False
        PanFIMANKurse.Visible = False
        PanTermine.Visible = False

        'Kurse-Favoriten-Internet
        PanAktienBoerseDe.Visible = False
        PanCortalConsorsDe.Visible = False
        PanKurseDe.Visible = False
        PanFinanzpartnerDe.Visible = False
        PanMsciCom.Visible = False
        PanFinanznachrichtenDe.Visible = False
        PanBoerseFrankfurtDe.Visible = False
        PanArivaDeIndexes.Visible = False
        PanOnvistaDe.Visible = False
        PanFinanzenNet.Visible = False
        PanMarketstack.Visible = False
        PanNtvDe.Visible = False
        PanWaehrungsanbieterECB.Visible = False
        PanLeeway.Visible = False
        PanDownloadYahooDe.Visible = False

    End Sub
#End Region

    Private Sub Command5_Click(sender As Object, e As EventArgs)
        Tab_Unsichtbar_machen()

        ' This has to run after Tab_Unsichtbar_machen, which also sets TcEinstellungen.Visible to
        ' False. In the reverse order the tab control would stay hidden.
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

#End Region

End Class
