Imports FIMAN_PrintListViewVB

Partial Public Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every field of the dialog into the program-wide globals and then stores them. The
    ''' closing-time globals are assigned before the Parameter_..._speichern calls further down,
    ''' which receive only the SQLServer handle and no closing time. Moving those calls above the
    ''' assignments would leave them with the earlier values.
    ''' </summary>
    Private Sub Uebernehmen(sender As Object, e As EventArgs) Handles btnUebernehmen.Click

        ' This is the database handle passed to each closing-time save call below. The protocol
        ' calls use GSQLServer directly.
        Dim SQLServer As SQLDatenbank = GSQLServer

        'GBoo_Internet_ausführliches_Protokoll
        GBoo_Internet_ausführliches_Protokoll = ChkAusfuehrlichesProtokoll.Checked

        GStr_Internet_Standard_Bank_Link = Text14.Text
        GStr_InternetTV_Link = TextBox1.Text
        GStr_Internet_Standard_Nachrichtendienst_Link = Text16.Text

        GStr_Internet_News_nächste_Datei_DB = txtNewsNaechsteDatei.Text
        ' The global is updated on the line before, so the protocol entry for "Nachrichten"
        ' records the path that was just entered.
        Protokoll_sichern_letzter_Import(LvImportListe, "Nachrichten", GStr_Internet_News_nächste_Datei_DB,
                                         False, GSQLServer, 0)
        GStr_Internet_Termine_nächste_Datei = txtTermineNaechsteDatei.Text
        ' This is the same pattern as for the news file, here under the category "Termine".
        Protokoll_sichern_letzter_Import(LvImportListe, "Termine", GStr_Internet_Termine_nächste_Datei,
                                         False, GSQLServer, 0)
        GStr_Internet_Kurse_FIMAN_Kennung = Text19.Text
        ' The release ID is stored on the current client object GMandant and not in a global
        ' variable.
        GMandant.Internet_Global_FIMAN_Kennung = txtGrundfreigabeKennung.Text

        '
        '
        '
        ' Börsenöffnungszeit eintragen
        '
        GInt_Boerse_heute_BoersenschlussZeit_AktienBoerseDe = Get_Tag(CbBoersenoeffnungszeitAktienBoerseDe)
        ' Every source reads its value through Get_Tag on its own combo box. When adding a source,
        ' assign its global here and also add its save call in the block below.
        GInt_Boerse_heute_BoersenschlussZeit_ArivaDe_Indexes = Get_Tag(CbBoersenoeffnungszeitArivaDe)
        GInt_Boerse_heute_BoersenschlussZeit_CortalConsorsDe = Get_Tag(CbBoersenoeffnungszeitCortalConsorsDe)
        GInt_Boerse_heute_BoersenschlussZeit_DownloadYahooDe = Get_Tag(CbBoersenoeffnungszeitYahooDe)
        GInt_Boerse_heute_BoersenschlussZeit_FinanzpartnerDe = Get_Tag(CbBoersenoeffnungszeitFinanzpartnerDe)
        GInt_Boerse_heute_BoersenschlussZeit_MsciCom = Get_Tag(CbBoersenoeffnungszeitMSCIcom)
        GInt_Boerse_heute_BoersenschlussZeit_KurseDe = Get_Tag(CbBoersenoeffnungszeitKurseDe)
        GInt_Boerse_heute_BoersenschlussZeit_FinanznachrichtenDe = Get_Tag(CbBoersenoeffnungszeitFinanznachrichtenDe)
        GInt_Boerse_heute_BoersenschlussZeit_BoerseFrankfurtDe = Get_Tag(CbBoersenoeffnungszeitBoerseFrankfurtDe)
        GInt_Boerse_heute_BoersenschlussZeit_OnvistaDe = Get_Tag(CbBoersenoeffnungszeitOnvistaDe)
        GInt_Boerse_heute_BoersenschlussZeit_FinanzenNet = Get_Tag(CbBoersenoeffnungszeitFinanzenNet)
        GInt_Boerse_heute_BoersenschlussZeit_Marketstack = Get_Tag(CbBoersenoeffnungszeitMarketstack)
        GInt_Boerse_heute_BoersenschlussZeit_Leeway = Get_Tag(CbBoersenoeffnungszeitLeeway)
        GInt_Boerse_heute_BoersenschlussZeit_NtvDe = Get_Tag(CbBoersenoeffnungszeitNtvDe)
        GInt_Boerse_heute_BoersenschlussZeit_WaehrungsanbieterECB = Get_Tag(CbBoersenoeffnungszeitWaehrungsanbieterECB)
        '
        '
        ' Anzahl der Tage zurück
        GInt_TageZurueck_MsciCom = ConvertToInteger(CbTageZurueckMSCIcom.Text)

        '
        ' Parameter Wochentage
        Parameter_Wochentage_speichern()

        '
        '
        '
        ' Parameter_Boerse_Schlusszeit
        Parameter_speichern_BoersenschlussZeit_AktienBoerseDe(SQLServer)
        Parameter_BoersenschlussZeit_ArivaDe_Indexes_speichern(SQLServer)
        Parameter_speichern_BoersenschlussZeit_FinanzpartnerDe(SQLServer)
        Parameter_speichern_BoersenschlussZeit_MsciCom(SQLServer)
        ' This stores GInt_TageZurueck_MsciCom, which was set from CbTageZurueckMSCIcom above. It
        ' is the only day-range value this dialog saves.
        Parameter_speichern_Tagezurueck_MsciCom(SQLServer)
        Parameter_speichern_BoersenschlussZeit_DownloadYahooDe(SQLServer)
        Parameter_speichern_BoersenschlussZeit_CortalConsorsDe(SQLServer)
        Parameter_BoersenschlussZeit_KurseDe_speichern(SQLServer)
        Parameter_speichern_BoersenschlussZeit_FinanznachrichtenDe(SQLServer)
        Parameter_speichern_BoersenschlussZeit_BoerseFrankfurtDe(SQLServer)
        Parameter_BoersenschlussZeit_OnvistaDe_speichern(SQLServer)
        Parameter_BoersenschlussZeit_FinanzenNet_speichern(SQLServer)
        Parameter_BoersenschlussZeit_Marketstack_speichern(SQLServer)
        Parameter_BoersenschlussZeit_Leeway_speichern(SQLServer)
        Parameter_BoersenschlussZeit_NtvDe_speichern(SQLServer)
        Parameter_BoersenschlussZeit_WaehrungsanbieterECB_speichern(SQLServer)

        '
        '
        '
        Parameter_Intraday_AktienBoerseDe_Pfad_speichern(txtPfadAktienBoerseDe.Text)
        Parameter_Intraday_ArivaDe_Indexes_Pfad_speichern(txtPfadArivaDeIndexes.Text)
        Parameter_Intraday_BoerseFrankfurtDe_Pfad_speichern(txtPfadBoerseFrankfurtDe.Text)
        Parameter_Intraday_CortalConsorsDe_Pfad_speichern(txtPfadCortalConsorsDe.Text)
        Parameter_Intraday_DownloadYahooDe_Pfad_speichern(txtPfadDownloadYahooDe.Text)
        Parameter_Intraday_FinanzpartnerDe_Pfad_speichern(txtPfadFinanzpartnerDe.Text)
        Parameter_Intraday_FinanznachrichtenDe_Pfad_speichern(txtPfadFinanznachrichtenDe.Text)
        Parameter_Intraday_KurseDe_Pfad_speichern(txtPfadKurseDe.Text)
        Parameter_Intraday_MsciCom_Pfad_speichern(txtPfadMsciCom.Text)
        Parameter_Intraday_NtvDe_Pfad_speichern(TxtPfadNtvDe.Text)
        ' The ECB currency source stores its path, link, both currency parts and the error-mail
        ' flag in a single call. The currency arguments are passed back part first, then front
        ' part, and both are plain strings, so swapping them would not be caught when compiling.
        Parameter_Intraday_WaehrungsanbieterECB_Pfad_speichern(TxtPfadWaehrungsanbieterECB.Text,
                                                               TxtWaehrungsanbieterECBLink.Text,
                                                               TxtWaehrungsanbieterECBWaehrungHinten.Text,
                                                               TxtWaehrungsanbieterECBWaehrungVorne.Text,
                                                               ChkMailFehlerECB.Checked)
        Parameter_Intraday_OnvistaDe_Pfad_speichern(txtPfadOnvistaDe.Text)
        Parameter_Intraday_FinanzenNet_Pfad_speichern(TxtPfadFinanzenNet.Text)
        Parameter_Intraday_Marketstack_Pfad_speichern(TxtPfadMarketstack.Text)
        Parameter_Intraday_MarketstackTickerdatei_Pfad_speichern(TxtPfadMarketstackTickerdatei.Text)
        Parameter_Intraday_Marketstack_AccessKey_speichern(TxtMarketstackAccessKey.Text)
        Parameter_Intraday_Marketstack_Exchange_speichern(TxtMarketstackExchange.Text)
        Parameter_Intraday_Leeway_AccessKey_speichern(TxtLeewayAccessKey.Text)
        Parameter_Intraday_Leeway_MaximaleAnzahl_speichern(TxtLeewayMaximalAnzahl.Text)
        Parameter_Intraday_Leeway_Pfad_speichern(TxtPfadLeeway.Text)
        Parameter_Intraday_Leeway_Segment_speichern(CboSegment.Text)
        Parameter_Intraday_Leeway_Land_speichern(CboLand.Text)
        Parameter_Intraday_Leeway_LandImport_speichern(CboLandImport.Text)
        Parameter_Intraday_Leeway_ExchangeImport_speichern(CboExchangeImport.Text)

        '
        '
        ' Parameter speichern
        Parameter_FIMAN_Anbieter_speichern()

        ' This runs last, after all per-source values and the provider parameters have been
        ' assigned.
        Internet_Pfade_speichern()


    End Sub

    ''' <summary>
    ''' Cancel only closes the dialog and applies nothing. Anything already applied with Übernehmen
    ''' stays saved, because this path does not undo it.
    ''' </summary>
    Private Sub Schliessen(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' OK applies the settings first and only then closes. Closing triggers FormClosed, which
    ''' stores the column widths, so nothing on this path is written before the dialog values.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Uebernehmen(sender, e)
        Schliessen(sender, e)

    End Sub

    ''' <summary>
    ''' This method is Public and sets appearance only; it changes no stored setting. Double
    ''' buffering is switched on before any colours are applied.
    ''' </summary>
    Public Sub FarbenFestlegen()

        'Verhindert das Flackern der Form
        Me.DoubleBuffered = True
        '
        ' Opacity
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        '
        '
        ' Hintergrnd
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Einstellungsdialog)
        '
        ' Schriftanpassungen
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Einstellungsdialog)
        ' Listview
        FIMANFarben.ListViewAnpassung(LvImportListe, True, FormArt.Einstellungsdialog, False, False, FormName.Keine)
        ' Both list views get identical styling, so changes to one usually belong in the other as
        ' well.
        FIMANFarben.ListViewAnpassung(LvKurslisten, True, FormArt.Einstellungsdialog, False, False, FormName.Keine)
        '
        '
        FIMANFarben.ButtonAnpassung(Button3, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(Button5, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.Einstellungsdialog, True)

        FIMANFarben.ButtonAnpassung(btnAktienBoerseDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnAktienBoerseZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnArivaDeIndexesAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnArivaDeIndexesZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnCortalConsorsDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnCortalConsorsZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnDownloadYahooDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnDownloadYahooDeZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnFinanzpartnerDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnFinanzpartnerDeZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnMsciComAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnMsciComZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnOnvistaDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnOnvistaDeZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnFinanzenNetAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnMarketstackAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnLeewayAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(BtnNtvDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(BtnWaehrungsanbieterECBAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(BtnFinanzenNetZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnFinanznachrichtenDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnFinanznachrichtenDeZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnBoerseFrankfurtDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnBoerseFrankfurtDeZurueck, FormArt.Einstellungsdialog, True)

        FIMANFarben.ButtonAnpassung(btnFIMANKurse, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnFIMANKurseStandard, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnFIMANKurseZurueck, FormArt.Einstellungsdialog, True)

        FIMANFarben.ButtonAnpassung(btnFIMANNachrichten, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnFIMANNachrichtenZurueck, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnFIMANTermine, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnFIMANTermineZurueck, FormArt.Einstellungsdialog, True)

        FIMANFarben.ButtonAnpassung(btnKurseDeAuswahl, FormArt.Einstellungsdialog, False)
        FIMANFarben.ButtonAnpassung(btnKurseDeZurueck, FormArt.Einstellungsdialog, True)

        FIMANFarben.ButtonAnpassung(btnOK, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnPfadauswaehlen, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnUebernehmen, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(btnUebernahmeImportDatum, FormArt.Einstellungsdialog, True)
        FIMANFarben.ButtonAnpassung(Command11, FormArt.Einstellungsdialog, True)

        ' Ribbon
        FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 160)

        ' All four tab pages take the same background colour from Tablet_Backcolor for the
        ' settings-dialog type.
        TabPageAbo.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Einstellungsdialog)
        TabPageFavoriten.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Einstellungsdialog)
        TabPageKurslisten.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Einstellungsdialog)
        TabPageProtokoll.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Einstellungsdialog)

    End Sub

    ''' <summary>
    ''' This runs on every close path (OK, Cancel and the window's close box), so the widths of
    ''' LvImportListe are stored under "TabelleEinstellungen" even when the settings are discarded.
    ''' </summary>
    Private Sub Einstellungen_Internet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        '
        ' Spaltenbreite speichern
        SpaltenBreite_speichern_Tabelle("TabelleEinstellungen", LvImportListe)

    End Sub

End Class
