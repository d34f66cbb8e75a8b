Partial Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Internet))
        Me.TcEinstellungen = New System.Windows.Forms.TabControl()
        Me.TabPageProtokoll = New System.Windows.Forms.TabPage()
        Me.ChkAusfuehrlichesProtokoll = New System.Windows.Forms.CheckBox()
        Me.LvImportListe = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnUebernahmeImportDatum = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNaechsterWert = New System.Windows.Forms.TextBox()
        Me.dtpImportDatum = New System.Windows.Forms.DateTimePicker()
        Me.TabPageKurslisten = New System.Windows.Forms.TabPage()
        Me.ChkMailFehlerKurslisten = New System.Windows.Forms.CheckBox()
        Me.RbQuellenArtCURLLink = New System.Windows.Forms.RadioButton()
        Me.txtCurlFileLink = New System.Windows.Forms.TextBox()
        Me.LvKurslisten = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RbQuellenArtNurKonvertierung = New System.Windows.Forms.RadioButton()
        Me.RbQuellenArtCURL = New System.Windows.Forms.RadioButton()
        Me.RbQuellenArtDirektLink = New System.Windows.Forms.RadioButton()
        Me.txtCurlLink = New System.Windows.Forms.TextBox()
        Me.TxtDatumsSpalte = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.RbNeu = New System.Windows.Forms.RibbonButton()
        Me.RbHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.RbAendern = New System.Windows.Forms.RibbonButton()
        Me.RbLoeschen = New System.Windows.Forms.RibbonButton()
        Me.chkHTTPPost = New System.Windows.Forms.CheckBox()
        Me.cboDateiFormat = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkDatumsetzen = New System.Windows.Forms.CheckBox()
        Me.Command11 = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.cboDatumsFormat = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.CbKurslisteSo = New System.Windows.Forms.CheckBox()
        Me.CbKurslisteSa = New System.Windows.Forms.CheckBox()
        Me.CbKurslisteFr = New System.Windows.Forms.CheckBox()
        Me.CbKurslisteDo = New System.Windows.Forms.CheckBox()
        Me.CbKurslisteMi = New System.Windows.Forms.CheckBox()
        Me.CbKurslisteDi = New System.Windows.Forms.CheckBox()
        Me.CbKurslisteMo = New System.Windows.Forms.CheckBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.txtVerzeichnis = New System.Windows.Forms.TextBox()
        Me.txtDirektLink = New System.Windows.Forms.TextBox()
        Me.txtQuelle = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.TabPageFavoriten = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text23 = New System.Windows.Forms.TextBox()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.TabPageAbo = New System.Windows.Forms.TabPage()
        Me.BtnWaehrungsanbieterECBAuswahl = New System.Windows.Forms.Button()
        Me.BtnNtvDeAuswahl = New System.Windows.Forms.Button()
        Me.btnLeewayAuswahl = New System.Windows.Forms.Button()
        Me.btnMarketstackAuswahl = New System.Windows.Forms.Button()
        Me.BtnOeffnungszeiten = New System.Windows.Forms.Button()
        Me.btnFinanzenNetAuswahl = New System.Windows.Forms.Button()
        Me.btnOnvistaDeAuswahl = New System.Windows.Forms.Button()
        Me.btnArivaDeIndexesAuswahl = New System.Windows.Forms.Button()
        Me.btnMsciComAuswahl = New System.Windows.Forms.Button()
        Me.btnBoerseFrankfurtDeAuswahl = New System.Windows.Forms.Button()
        Me.btnFinanznachrichtenDeAuswahl = New System.Windows.Forms.Button()
        Me.btnFinanzpartnerDeAuswahl = New System.Windows.Forms.Button()
        Me.btnDownloadYahooDeAuswahl = New System.Windows.Forms.Button()
        Me.btnKurseDeAuswahl = New System.Windows.Forms.Button()
        Me.btnCortalConsorsDeAuswahl = New System.Windows.Forms.Button()
        Me.btnAktienBoerseDeAuswahl = New System.Windows.Forms.Button()
        Me.btnFIMANTermine = New System.Windows.Forms.Button()
        Me.btnFIMANNachrichten = New System.Windows.Forms.Button()
        Me.btnFIMANKurse = New System.Windows.Forms.Button()
        Me.txtGrundfreigabeKennwort = New System.Windows.Forms.TextBox()
        Me.txtGrundfreigabeKennung = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanTermine = New System.Windows.Forms.Panel()
        Me.txtTermineNaechsteDatei = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btnFIMANTermineZurueck = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.PanFIMANNachrichten = New System.Windows.Forms.Panel()
        Me.txtNewsNaechsteDatei = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnFIMANNachrichtenZurueck = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PanFIMANKurse = New System.Windows.Forms.Panel()
        Me.btnFIMANKurseStandard = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Text19 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.btnFIMANKurseZurueck = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAktienBoerseZurueck = New System.Windows.Forms.Button()
        Me.btnCortalConsorsZurueck = New System.Windows.Forms.Button()
        Me.btnKurseDeZurueck = New System.Windows.Forms.Button()
        Me.btnDownloadYahooDeZurueck = New System.Windows.Forms.Button()
        Me.btnFinanzpartnerDeZurueck = New System.Windows.Forms.Button()
        Me.btnFinanznachrichtenDeZurueck = New System.Windows.Forms.Button()
        Me.btnBoerseFrankfurtDeZurueck = New System.Windows.Forms.Button()
        Me.btnMsciComZurueck = New System.Windows.Forms.Button()
        Me.btnArivaDeIndexesZurueck = New System.Windows.Forms.Button()
        Me.btnOnvistaDeZurueck = New System.Windows.Forms.Button()
        Me.BtnFinanzenNetZurueck = New System.Windows.Forms.Button()
        Me.btnMarketstackZurueck = New System.Windows.Forms.Button()
        Me.btnLeewayZurueck = New System.Windows.Forms.Button()
        Me.CboSegment = New System.Windows.Forms.ComboBox()
        Me.CboLand = New System.Windows.Forms.ComboBox()
        Me.CboLandImport = New System.Windows.Forms.ComboBox()
        Me.CboExchangeImport = New System.Windows.Forms.ComboBox()
        Me.btnNtvDeZurueck = New System.Windows.Forms.Button()
        Me.BtnWaehrungsanbieterECBStandardPfad = New System.Windows.Forms.Button()
        Me.BtnWaehrungsanbieterECBStandardPfad90 = New System.Windows.Forms.Button()
        Me.BtnWaehrungsanbieterECBStandardPfad1999 = New System.Windows.Forms.Button()
        Me.PanAnbieterEinstellungen = New System.Windows.Forms.Panel()
        Me.PanNtvDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitNtvDe = New System.Windows.Forms.ComboBox()
        Me.chkImportNtvDe = New System.Windows.Forms.CheckBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Check_WochentagNtvDeSo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagNtvDeSa = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagNtvDeFr = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagNtvDeDo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagNtvDeMi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagNtvDeDi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagNtvDeMo = New System.Windows.Forms.CheckBox()
        Me.BtnPfadauswaehlenNtvDe = New System.Windows.Forms.Button()
        Me.TxtPfadNtvDe = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.PanLeeway = New System.Windows.Forms.Panel()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.BtnPfadAuswahlLeewayTickerdatei = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtPfadLeewayTickerdatei = New System.Windows.Forms.TextBox()
        Me.TxtLeewayExchange = New System.Windows.Forms.TextBox()
        Me.TxtLeewayAccessKey = New System.Windows.Forms.TextBox()
        Me.TxtLeewayMaximalAnzahl = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.CbBoersenoeffnungszeitLeeway = New System.Windows.Forms.ComboBox()
        Me.chkImportLeeway = New System.Windows.Forms.CheckBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Check_WochentagLeewaySo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagLeewaySa = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagLeewayFr = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagLeewayDo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagLeewayDi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagLeewayMi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagLeewayMo = New System.Windows.Forms.CheckBox()
        Me.BtnPfadAuswahlLeeway = New System.Windows.Forms.Button()
        Me.TxtPfadLeeway = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.PanMarketstack = New System.Windows.Forms.Panel()
        Me.BtnPfadAuswahlMarketstackTickerdatei = New System.Windows.Forms.Button()
        Me.TxtPfadMarketstackTickerdatei = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtMarketstackExchange = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TxtMarketstackAccessKey = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CbBoersenoeffnungszeitMarketstack = New System.Windows.Forms.ComboBox()
        Me.chkImportMarketstack = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Check_WochentagMarketstackSo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMarketstackSa = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMarketstackFr = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMarketstackDo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMarketstackMi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMarketstackDi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMarketstackMo = New System.Windows.Forms.CheckBox()
        Me.BtnPfadAuswahlMarketstack = New System.Windows.Forms.Button()
        Me.TxtPfadMarketstack = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PanMsciCom = New System.Windows.Forms.Panel()
        Me.CbTageZurueckMSCIcom = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CbBoersenoeffnungszeitMSCIcom = New System.Windows.Forms.ComboBox()
        Me.chkImportMsciCom = New System.Windows.Forms.CheckBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Check_WochentagMsciComSo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMsciComSa = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMsciComFr = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMsciComDo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMsciComMi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMsciComDi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagMsciComMo = New System.Windows.Forms.CheckBox()
        Me.btnPfadauswaehlenMsciCom = New System.Windows.Forms.Button()
        Me.txtPfadMsciCom = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.PanCortalConsorsDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitCortalConsorsDe = New System.Windows.Forms.ComboBox()
        Me.chkImportCortalConsors = New System.Windows.Forms.CheckBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1CortalConsorsDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7CortalConsorsDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6CortalConsorsDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5CortalConsorsDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3CortalConsorsDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4CortalConsorsDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2CortalConsorsDe = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtPfadCortalConsorsDe = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.PanFinanzpartnerDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitFinanzpartnerDe = New System.Windows.Forms.ComboBox()
        Me.chkImportFinanzpartnerDe = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1FinanzpartnerDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7FinanzpartnerDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6FinanzpartnerDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5FinanzpartnerDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3FinanzpartnerDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4FinanzpartnerDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2FinanzpartnerDe = New System.Windows.Forms.CheckBox()
        Me.btnPfadauswaehlenFinanzpartnerDe = New System.Windows.Forms.Button()
        Me.txtPfadFinanzpartnerDe = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.PanAktienBoerseDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitAktienBoerseDe = New System.Windows.Forms.ComboBox()
        Me.chkImportAktienBoerseDe = New System.Windows.Forms.CheckBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1AktienBoerseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7AktienBoerseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6AktienBoerseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5AktienBoerseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3AktienBoerseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4AktienBoerseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2AktienBoerseDe = New System.Windows.Forms.CheckBox()
        Me.btnPfadauswaehlen = New System.Windows.Forms.Button()
        Me.txtPfadAktienBoerseDe = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.PanBoerseFrankfurtDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitBoerseFrankfurtDe = New System.Windows.Forms.ComboBox()
        Me.chkImportBoerseFrankfurtDe = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1BoerseFrankfurtDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7BoerseFrankfurtDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6BoerseFrankfurtDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5BoerseFrankfurtDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4BoerseFrankfurtDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3BoerseFrankfurtDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2BoerseFrankfurtDe = New System.Windows.Forms.CheckBox()
        Me.btnPfadauswaehlenBoerseFrankfurtDe = New System.Windows.Forms.Button()
        Me.txtPfadBoerseFrankfurtDe = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.PanFinanznachrichtenDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitFinanznachrichtenDe = New System.Windows.Forms.ComboBox()
        Me.chkImportFinanznachrichtenDe = New System.Windows.Forms.CheckBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1FinanznachrichtenDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7FinanznachrichtenDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6FinanznachrichtenDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5FinanznachrichtenDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3FinanznachrichtenDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4FinanznachrichtenDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2FinanznachrichtenDe = New System.Windows.Forms.CheckBox()
        Me.btnPfadauswaehlenFinanznachrichtenDe = New System.Windows.Forms.Button()
        Me.txtPfadFinanznachrichtenDe = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.PanDownloadYahooDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitYahooDe = New System.Windows.Forms.ComboBox()
        Me.chkImportDownloadYahooDe = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1DownloadYahooDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7DownloadYahooDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6DownloadYahooDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5DownloadYahooDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3DownloadYahooDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4DownloadYahooDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2DownloadYahooDe = New System.Windows.Forms.CheckBox()
        Me.btnPfadauswaehlenDownloadYahooDe = New System.Windows.Forms.Button()
        Me.txtPfadDownloadYahooDe = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PanOnvistaDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitOnvistaDe = New System.Windows.Forms.ComboBox()
        Me.chkImportOnvistaDe = New System.Windows.Forms.CheckBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1OnvistaDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7OnvistaDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6OnvistaDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5OnvistaDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4OnvistaDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3OnvistaDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2OnvistaDe = New System.Windows.Forms.CheckBox()
        Me.btnPfadAuswaehlenOnvistaDe = New System.Windows.Forms.Button()
        Me.txtPfadOnvistaDe = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.PanArivaDeIndexes = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitArivaDe = New System.Windows.Forms.ComboBox()
        Me.chkImportArivaIndexes = New System.Windows.Forms.CheckBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1ArivaDeIndexes = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7ArivaDeIndexes = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6ArivaDeIndexes = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5ArivaDeIndexes = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4ArivaDeIndexes = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3ArivaDeIndexes = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2ArivaDeIndexes = New System.Windows.Forms.CheckBox()
        Me.btnPfadauswaehlenArivaDeIndexes = New System.Windows.Forms.Button()
        Me.txtPfadArivaDeIndexes = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.PanFinanzenNet = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitFinanzenNet = New System.Windows.Forms.ComboBox()
        Me.ChkImportFinanzenNet = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1FinanzenNet = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7FinanzenNet = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6FinanzenNet = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5FinanzenNet = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3FinanzenNet = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4FinanzenNet = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2FinanzenNet = New System.Windows.Forms.CheckBox()
        Me.btnPfadauswaehlenFinanzenNet = New System.Windows.Forms.Button()
        Me.TxtPfadFinanzenNet = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PanWaehrungsanbieterECB = New System.Windows.Forms.Panel()
        Me.ChkMailFehlerECB = New System.Windows.Forms.CheckBox()
        Me.BtnWaehrungsanbieterECBStandardWaehrungHinten = New System.Windows.Forms.Button()
        Me.BtnWaehrungsanbieterECBStandardWaehrungVorne = New System.Windows.Forms.Button()
        Me.TxtWaehrungsanbieterECBWaehrungHinten = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TxtWaehrungsanbieterECBWaehrungVorne = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TxtWaehrungsanbieterECBLink = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.CbBoersenoeffnungszeitWaehrungsanbieterECB = New System.Windows.Forms.ComboBox()
        Me.ChkImportWaehrungsanbieterECB = New System.Windows.Forms.CheckBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Check_WochentagWaehrungsanbieterECBSo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagWaehrungsanbieterECBSa = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagWaehrungsanbieterECBFr = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagWaehrungsanbieterECBDo = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagWaehrungsanbieterECBDi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagWaehrungsanbieterECBMi = New System.Windows.Forms.CheckBox()
        Me.Check_WochentagWaehrungsanbieterECBMo = New System.Windows.Forms.CheckBox()
        Me.BtnPfadauswahlWaehrungsanbieterECB = New System.Windows.Forms.Button()
        Me.TxtPfadWaehrungsanbieterECB = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PanKurseDe = New System.Windows.Forms.Panel()
        Me.CbBoersenoeffnungszeitKurseDe = New System.Windows.Forms.ComboBox()
        Me.chkImportKurseDe = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1KurseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7KurseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6KurseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5KurseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3KurseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4KurseDe = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2KurseDe = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.txtPfadKurseDe = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TcEinstellungen.SuspendLayout()
        Me.TabPageProtokoll.SuspendLayout()
        Me.TabPageKurslisten.SuspendLayout()
        Me.TabPageFavoriten.SuspendLayout()
        Me.TabPageAbo.SuspendLayout()
        Me.PanTermine.SuspendLayout()
        Me.PanFIMANNachrichten.SuspendLayout()
        Me.PanFIMANKurse.SuspendLayout()
        Me.PanAnbieterEinstellungen.SuspendLayout()
        Me.PanNtvDe.SuspendLayout()
        Me.PanLeeway.SuspendLayout()
        Me.PanMarketstack.SuspendLayout()
        Me.PanMsciCom.SuspendLayout()
        Me.PanCortalConsorsDe.SuspendLayout()
        Me.PanFinanzpartnerDe.SuspendLayout()
        Me.PanAktienBoerseDe.SuspendLayout()
        Me.PanBoerseFrankfurtDe.SuspendLayout()
        Me.PanFinanznachrichtenDe.SuspendLayout()
        Me.PanDownloadYahooDe.SuspendLayout()
        Me.PanOnvistaDe.SuspendLayout()
        Me.PanArivaDeIndexes.SuspendLayout()
        Me.PanFinanzenNet.SuspendLayout()
        Me.PanWaehrungsanbieterECB.SuspendLayout()
        Me.PanKurseDe.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcEinstellungen
        '
        resources.ApplyResources(Me.TcEinstellungen, "TcEinstellungen")
        Me.TcEinstellungen.Controls.Add(Me.TabPageProtokoll)
        Me.TcEinstellungen.Controls.Add(Me.TabPageKurslisten)
        Me.TcEinstellungen.Controls.Add(Me.TabPageFavoriten)
        Me.TcEinstellungen.Controls.Add(Me.TabPageAbo)
        Me.TcEinstellungen.Name = "TcEinstellungen"
        Me.TcEinstellungen.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TcEinstellungen, CType(resources.GetObject("TcEinstellungen.ShowHelp"), Boolean))
        '
        'TabPageProtokoll
        '
        Me.TabPageProtokoll.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPageProtokoll.Controls.Add(Me.ChkAusfuehrlichesProtokoll)
        Me.TabPageProtokoll.Controls.Add(Me.LvImportListe)
        Me.TabPageProtokoll.Controls.Add(Me.Label17)
        Me.TabPageProtokoll.Controls.Add(Me.btnUebernahmeImportDatum)
        Me.TabPageProtokoll.Controls.Add(Me.Label11)
        Me.TabPageProtokoll.Controls.Add(Me.Label10)
        Me.TabPageProtokoll.Controls.Add(Me.txtNaechsterWert)
        Me.TabPageProtokoll.Controls.Add(Me.dtpImportDatum)
        resources.ApplyResources(Me.TabPageProtokoll, "TabPageProtokoll")
        Me.TabPageProtokoll.Name = "TabPageProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.TabPageProtokoll, CType(resources.GetObject("TabPageProtokoll.ShowHelp"), Boolean))
        '
        'ChkAusfuehrlichesProtokoll
        '
        resources.ApplyResources(Me.ChkAusfuehrlichesProtokoll, "ChkAusfuehrlichesProtokoll")
        Me.ChkAusfuehrlichesProtokoll.Name = "ChkAusfuehrlichesProtokoll"
        Me.ChkAusfuehrlichesProtokoll.UseVisualStyleBackColor = True
        '
        'LvImportListe
        '
        resources.ApplyResources(Me.LvImportListe, "LvImportListe")
        Me.LvImportListe.BackColor = System.Drawing.Color.Black
        Me.LvImportListe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvImportListe.HideSelection = False
        Me.LvImportListe.Name = "LvImportListe"
        Me.HelpProvider1.SetShowHelp(Me.LvImportListe, CType(resources.GetObject("LvImportListe.ShowHelp"), Boolean))
        Me.LvImportListe.UseCompatibleStateImageBehavior = False
        Me.LvImportListe.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'btnUebernahmeImportDatum
        '
        resources.ApplyResources(Me.btnUebernahmeImportDatum, "btnUebernahmeImportDatum")
        Me.btnUebernahmeImportDatum.BackColor = System.Drawing.Color.Transparent
        Me.btnUebernahmeImportDatum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUebernahmeImportDatum.Name = "btnUebernahmeImportDatum"
        Me.HelpProvider1.SetShowHelp(Me.btnUebernahmeImportDatum, CType(resources.GetObject("btnUebernahmeImportDatum.ShowHelp"), Boolean))
        Me.btnUebernahmeImportDatum.UseVisualStyleBackColor = False
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'txtNaechsterWert
        '
        resources.ApplyResources(Me.txtNaechsterWert, "txtNaechsterWert")
        Me.txtNaechsterWert.Name = "txtNaechsterWert"
        Me.HelpProvider1.SetShowHelp(Me.txtNaechsterWert, CType(resources.GetObject("txtNaechsterWert.ShowHelp"), Boolean))
        '
        'dtpImportDatum
        '
        resources.ApplyResources(Me.dtpImportDatum, "dtpImportDatum")
        Me.dtpImportDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpImportDatum.Name = "dtpImportDatum"
        Me.HelpProvider1.SetShowHelp(Me.dtpImportDatum, CType(resources.GetObject("dtpImportDatum.ShowHelp"), Boolean))
        '
        'TabPageKurslisten
        '
        resources.ApplyResources(Me.TabPageKurslisten, "TabPageKurslisten")
        Me.TabPageKurslisten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPageKurslisten.Controls.Add(Me.Ribbon1)
        Me.TabPageKurslisten.Controls.Add(Me.ChkMailFehlerKurslisten)
        Me.TabPageKurslisten.Controls.Add(Me.RbQuellenArtCURLLink)
        Me.TabPageKurslisten.Controls.Add(Me.txtCurlFileLink)
        Me.TabPageKurslisten.Controls.Add(Me.LvKurslisten)
        Me.TabPageKurslisten.Controls.Add(Me.RbQuellenArtNurKonvertierung)
        Me.TabPageKurslisten.Controls.Add(Me.RbQuellenArtCURL)
        Me.TabPageKurslisten.Controls.Add(Me.RbQuellenArtDirektLink)
        Me.TabPageKurslisten.Controls.Add(Me.txtCurlLink)
        Me.TabPageKurslisten.Controls.Add(Me.TxtDatumsSpalte)
        Me.TabPageKurslisten.Controls.Add(Me.Label2)
        Me.TabPageKurslisten.Controls.Add(Me.chkHTTPPost)
        Me.TabPageKurslisten.Controls.Add(Me.cboDateiFormat)
        Me.TabPageKurslisten.Controls.Add(Me.Label16)
        Me.TabPageKurslisten.Controls.Add(Me.chkDatumsetzen)
        Me.TabPageKurslisten.Controls.Add(Me.Command11)
        Me.TabPageKurslisten.Controls.Add(Me.TextBox6)
        Me.TabPageKurslisten.Controls.Add(Me.TextBox5)
        Me.TabPageKurslisten.Controls.Add(Me.cboDatumsFormat)
        Me.TabPageKurslisten.Controls.Add(Me.Label65)
        Me.TabPageKurslisten.Controls.Add(Me.CbKurslisteSo)
        Me.TabPageKurslisten.Controls.Add(Me.CbKurslisteSa)
        Me.TabPageKurslisten.Controls.Add(Me.CbKurslisteFr)
        Me.TabPageKurslisten.Controls.Add(Me.CbKurslisteDo)
        Me.TabPageKurslisten.Controls.Add(Me.CbKurslisteMi)
        Me.TabPageKurslisten.Controls.Add(Me.CbKurslisteDi)
        Me.TabPageKurslisten.Controls.Add(Me.CbKurslisteMo)
        Me.TabPageKurslisten.Controls.Add(Me.Label62)
        Me.TabPageKurslisten.Controls.Add(Me.Label64)
        Me.TabPageKurslisten.Controls.Add(Me.Label63)
        Me.TabPageKurslisten.Controls.Add(Me.DateTimePicker1)
        Me.TabPageKurslisten.Controls.Add(Me.txtVerzeichnis)
        Me.TabPageKurslisten.Controls.Add(Me.txtDirektLink)
        Me.TabPageKurslisten.Controls.Add(Me.txtQuelle)
        Me.TabPageKurslisten.Controls.Add(Me.Label61)
        Me.TabPageKurslisten.Controls.Add(Me.Label60)
        Me.TabPageKurslisten.Controls.Add(Me.Label4)
        Me.TabPageKurslisten.Controls.Add(Me.Label106)
        Me.TabPageKurslisten.Controls.Add(Me.Label107)
        Me.TabPageKurslisten.Controls.Add(Me.Label108)
        Me.TabPageKurslisten.Name = "TabPageKurslisten"
        Me.HelpProvider1.SetShowHelp(Me.TabPageKurslisten, CType(resources.GetObject("TabPageKurslisten.ShowHelp"), Boolean))
        '
        'ChkMailFehlerKurslisten
        '
        resources.ApplyResources(Me.ChkMailFehlerKurslisten, "ChkMailFehlerKurslisten")
        Me.ChkMailFehlerKurslisten.Name = "ChkMailFehlerKurslisten"
        Me.HelpProvider1.SetShowHelp(Me.ChkMailFehlerKurslisten, CType(resources.GetObject("ChkMailFehlerKurslisten.ShowHelp"), Boolean))
        Me.ChkMailFehlerKurslisten.UseVisualStyleBackColor = True
        '
        'RbQuellenArtCURLLink
        '
        resources.ApplyResources(Me.RbQuellenArtCURLLink, "RbQuellenArtCURLLink")
        Me.RbQuellenArtCURLLink.Name = "RbQuellenArtCURLLink"
        Me.HelpProvider1.SetShowHelp(Me.RbQuellenArtCURLLink, CType(resources.GetObject("RbQuellenArtCURLLink.ShowHelp"), Boolean))
        Me.RbQuellenArtCURLLink.TabStop = True
        Me.RbQuellenArtCURLLink.UseVisualStyleBackColor = True
        '
        'txtCurlFileLink
        '
        Me.txtCurlFileLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtCurlFileLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCurlFileLink, "txtCurlFileLink")
        Me.txtCurlFileLink.ForeColor = System.Drawing.Color.Yellow
        Me.txtCurlFileLink.Name = "txtCurlFileLink"
        Me.HelpProvider1.SetShowHelp(Me.txtCurlFileLink, CType(resources.GetObject("txtCurlFileLink.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.txtCurlFileLink, resources.GetString("txtCurlFileLink.ToolTip"))
        '
        'LvKurslisten
        '
        resources.ApplyResources(Me.LvKurslisten, "LvKurslisten")
        Me.LvKurslisten.BackColor = System.Drawing.Color.Black
        Me.LvKurslisten.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.LvKurslisten.HideSelection = False
        Me.LvKurslisten.Name = "LvKurslisten"
        Me.HelpProvider1.SetShowHelp(Me.LvKurslisten, CType(resources.GetObject("LvKurslisten.ShowHelp"), Boolean))
        Me.LvKurslisten.UseCompatibleStateImageBehavior = False
        Me.LvKurslisten.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'RbQuellenArtNurKonvertierung
        '
        resources.ApplyResources(Me.RbQuellenArtNurKonvertierung, "RbQuellenArtNurKonvertierung")
        Me.RbQuellenArtNurKonvertierung.Name = "RbQuellenArtNurKonvertierung"
        Me.HelpProvider1.SetShowHelp(Me.RbQuellenArtNurKonvertierung, CType(resources.GetObject("RbQuellenArtNurKonvertierung.ShowHelp"), Boolean))
        Me.RbQuellenArtNurKonvertierung.TabStop = True
        Me.RbQuellenArtNurKonvertierung.UseVisualStyleBackColor = True
        '
        'RbQuellenArtCURL
        '
        resources.ApplyResources(Me.RbQuellenArtCURL, "RbQuellenArtCURL")
        Me.RbQuellenArtCURL.Name = "RbQuellenArtCURL"
        Me.HelpProvider1.SetShowHelp(Me.RbQuellenArtCURL, CType(resources.GetObject("RbQuellenArtCURL.ShowHelp"), Boolean))
        Me.RbQuellenArtCURL.TabStop = True
        Me.RbQuellenArtCURL.UseVisualStyleBackColor = True
        '
        'RbQuellenArtDirektLink
        '
        resources.ApplyResources(Me.RbQuellenArtDirektLink, "RbQuellenArtDirektLink")
        Me.RbQuellenArtDirektLink.Name = "RbQuellenArtDirektLink"
        Me.HelpProvider1.SetShowHelp(Me.RbQuellenArtDirektLink, CType(resources.GetObject("RbQuellenArtDirektLink.ShowHelp"), Boolean))
        Me.RbQuellenArtDirektLink.TabStop = True
        Me.RbQuellenArtDirektLink.UseVisualStyleBackColor = True
        '
        'txtCurlLink
        '
        Me.txtCurlLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtCurlLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurlLink.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtCurlLink, "txtCurlLink")
        Me.txtCurlLink.Name = "txtCurlLink"
        Me.HelpProvider1.SetShowHelp(Me.txtCurlLink, CType(resources.GetObject("txtCurlLink.ShowHelp"), Boolean))
        '
        'TxtDatumsSpalte
        '
        Me.TxtDatumsSpalte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDatumsSpalte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDatumsSpalte.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtDatumsSpalte, "TxtDatumsSpalte")
        Me.TxtDatumsSpalte.Name = "TxtDatumsSpalte"
        Me.HelpProvider1.SetShowHelp(Me.TxtDatumsSpalte, CType(resources.GetObject("TxtDatumsSpalte.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Ribbon1
        '
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RbNeu)
        Me.RibbonPanel1.Items.Add(Me.RbHinzufuegen)
        Me.RibbonPanel1.Items.Add(Me.RbAendern)
        Me.RibbonPanel1.Items.Add(Me.RbLoeschen)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'RbNeu
        '
        Me.RbNeu.Image = My.Resources.Resources.btnNeu48
        Me.RbNeu.SmallImage = CType(resources.GetObject("RbNeu.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbNeu, "RbNeu")
        '
        'RbHinzufuegen
        '
        Me.RbHinzufuegen.Image = My.Resources.Resources.btnHinzufuegen48
        Me.RbHinzufuegen.SmallImage = CType(resources.GetObject("RbHinzufuegen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbHinzufuegen, "RbHinzufuegen")
        '
        'RbAendern
        '
        Me.RbAendern.Image = My.Resources.Resources.btnAendern48
        Me.RbAendern.SmallImage = CType(resources.GetObject("RbAendern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAendern, "RbAendern")
        '
        'RbLoeschen
        '
        Me.RbLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.RbLoeschen.SmallImage = CType(resources.GetObject("RbLoeschen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbLoeschen, "RbLoeschen")
        '
        'chkHTTPPost
        '
        resources.ApplyResources(Me.chkHTTPPost, "chkHTTPPost")
        Me.chkHTTPPost.Name = "chkHTTPPost"
        Me.HelpProvider1.SetShowHelp(Me.chkHTTPPost, CType(resources.GetObject("chkHTTPPost.ShowHelp"), Boolean))
        Me.chkHTTPPost.UseVisualStyleBackColor = True
        '
        'cboDateiFormat
        '
        Me.cboDateiFormat.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboDateiFormat, "cboDateiFormat")
        Me.cboDateiFormat.ForeColor = System.Drawing.Color.Yellow
        Me.cboDateiFormat.FormattingEnabled = True
        Me.cboDateiFormat.Name = "cboDateiFormat"
        Me.HelpProvider1.SetShowHelp(Me.cboDateiFormat, CType(resources.GetObject("cboDateiFormat.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'chkDatumsetzen
        '
        resources.ApplyResources(Me.chkDatumsetzen, "chkDatumsetzen")
        Me.chkDatumsetzen.Name = "chkDatumsetzen"
        Me.HelpProvider1.SetShowHelp(Me.chkDatumsetzen, CType(resources.GetObject("chkDatumsetzen.ShowHelp"), Boolean))
        Me.chkDatumsetzen.UseVisualStyleBackColor = True
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.Color.Transparent
        Me.Command11.Image = My.Resources.Resources._16open
        Me.Command11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Command11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        resources.ApplyResources(Me.Command11, "Command11")
        Me.Command11.Name = "Command11"
        Me.HelpProvider1.SetShowHelp(Me.Command11, CType(resources.GetObject("Command11.ShowHelp"), Boolean))
        Me.Command11.UseVisualStyleBackColor = False
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.HelpProvider1.SetShowHelp(Me.TextBox6, CType(resources.GetObject("TextBox6.ShowHelp"), Boolean))
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.HelpProvider1.SetShowHelp(Me.TextBox5, CType(resources.GetObject("TextBox5.ShowHelp"), Boolean))
        '
        'cboDatumsFormat
        '
        Me.cboDatumsFormat.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboDatumsFormat, "cboDatumsFormat")
        Me.cboDatumsFormat.ForeColor = System.Drawing.Color.Yellow
        Me.cboDatumsFormat.FormattingEnabled = True
        Me.cboDatumsFormat.Name = "cboDatumsFormat"
        Me.HelpProvider1.SetShowHelp(Me.cboDatumsFormat, CType(resources.GetObject("cboDatumsFormat.ShowHelp"), Boolean))
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        Me.HelpProvider1.SetShowHelp(Me.Label65, CType(resources.GetObject("Label65.ShowHelp"), Boolean))
        '
        'CbKurslisteSo
        '
        resources.ApplyResources(Me.CbKurslisteSo, "CbKurslisteSo")
        Me.CbKurslisteSo.Name = "CbKurslisteSo"
        Me.HelpProvider1.SetShowHelp(Me.CbKurslisteSo, CType(resources.GetObject("CbKurslisteSo.ShowHelp"), Boolean))
        Me.CbKurslisteSo.UseVisualStyleBackColor = True
        '
        'CbKurslisteSa
        '
        resources.ApplyResources(Me.CbKurslisteSa, "CbKurslisteSa")
        Me.CbKurslisteSa.Name = "CbKurslisteSa"
        Me.HelpProvider1.SetShowHelp(Me.CbKurslisteSa, CType(resources.GetObject("CbKurslisteSa.ShowHelp"), Boolean))
        Me.CbKurslisteSa.UseVisualStyleBackColor = True
        '
        'CbKurslisteFr
        '
        resources.ApplyResources(Me.CbKurslisteFr, "CbKurslisteFr")
        Me.CbKurslisteFr.Checked = True
        Me.CbKurslisteFr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbKurslisteFr.Name = "CbKurslisteFr"
        Me.HelpProvider1.SetShowHelp(Me.CbKurslisteFr, CType(resources.GetObject("CbKurslisteFr.ShowHelp"), Boolean))
        Me.CbKurslisteFr.UseVisualStyleBackColor = True
        '
        'CbKurslisteDo
        '
        resources.ApplyResources(Me.CbKurslisteDo, "CbKurslisteDo")
        Me.CbKurslisteDo.Checked = True
        Me.CbKurslisteDo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbKurslisteDo.Name = "CbKurslisteDo"
        Me.HelpProvider1.SetShowHelp(Me.CbKurslisteDo, CType(resources.GetObject("CbKurslisteDo.ShowHelp"), Boolean))
        Me.CbKurslisteDo.UseVisualStyleBackColor = True
        '
        'CbKurslisteMi
        '
        resources.ApplyResources(Me.CbKurslisteMi, "CbKurslisteMi")
        Me.CbKurslisteMi.Checked = True
        Me.CbKurslisteMi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbKurslisteMi.Name = "CbKurslisteMi"
        Me.HelpProvider1.SetShowHelp(Me.CbKurslisteMi, CType(resources.GetObject("CbKurslisteMi.ShowHelp"), Boolean))
        Me.CbKurslisteMi.UseVisualStyleBackColor = True
        '
        'CbKurslisteDi
        '
        resources.ApplyResources(Me.CbKurslisteDi, "CbKurslisteDi")
        Me.CbKurslisteDi.Checked = True
        Me.CbKurslisteDi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbKurslisteDi.Name = "CbKurslisteDi"
        Me.HelpProvider1.SetShowHelp(Me.CbKurslisteDi, CType(resources.GetObject("CbKurslisteDi.ShowHelp"), Boolean))
        Me.CbKurslisteDi.UseVisualStyleBackColor = True
        '
        'CbKurslisteMo
        '
        resources.ApplyResources(Me.CbKurslisteMo, "CbKurslisteMo")
        Me.CbKurslisteMo.Checked = True
        Me.CbKurslisteMo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbKurslisteMo.Name = "CbKurslisteMo"
        Me.HelpProvider1.SetShowHelp(Me.CbKurslisteMo, CType(resources.GetObject("CbKurslisteMo.ShowHelp"), Boolean))
        Me.CbKurslisteMo.UseVisualStyleBackColor = True
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"), Boolean))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        Me.HelpProvider1.SetShowHelp(Me.Label64, CType(resources.GetObject("Label64.ShowHelp"), Boolean))
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        Me.HelpProvider1.SetShowHelp(Me.Label63, CType(resources.GetObject("Label63.ShowHelp"), Boolean))
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.HelpProvider1.SetShowHelp(Me.DateTimePicker1, CType(resources.GetObject("DateTimePicker1.ShowHelp"), Boolean))
        '
        'txtVerzeichnis
        '
        Me.txtVerzeichnis.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVerzeichnis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerzeichnis.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtVerzeichnis, "txtVerzeichnis")
        Me.txtVerzeichnis.Name = "txtVerzeichnis"
        Me.HelpProvider1.SetShowHelp(Me.txtVerzeichnis, CType(resources.GetObject("txtVerzeichnis.ShowHelp"), Boolean))
        '
        'txtDirektLink
        '
        Me.txtDirektLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDirektLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDirektLink.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDirektLink, "txtDirektLink")
        Me.txtDirektLink.Name = "txtDirektLink"
        Me.HelpProvider1.SetShowHelp(Me.txtDirektLink, CType(resources.GetObject("txtDirektLink.ShowHelp"), Boolean))
        '
        'txtQuelle
        '
        Me.txtQuelle.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtQuelle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuelle.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtQuelle, "txtQuelle")
        Me.txtQuelle.Name = "txtQuelle"
        Me.HelpProvider1.SetShowHelp(Me.txtQuelle, CType(resources.GetObject("txtQuelle.ShowHelp"), Boolean))
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"), Boolean))
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label106
        '
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.Name = "Label106"
        '
        'Label107
        '
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.Name = "Label107"
        '
        'Label108
        '
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.Name = "Label108"

        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
