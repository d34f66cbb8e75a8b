Partial Class Aktien_BoerseHeute
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_BoerseHeute))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.FensterAusgabe13 = New System.Windows.Forms.Panel()
        Me.lvFavoriten = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FensterAusgabe_Button13 = New System.Windows.Forms.Button()
        Me.FensterAusgabe_Titel13 = New System.Windows.Forms.Label()
        Me.News_Fenster = New System.Windows.Forms.Panel()
        Me.TxtNummer = New System.Windows.Forms.TextBox()
        Me.TxtWKN = New System.Windows.Forms.TextBox()
        Me.TxtISIN = New System.Windows.Forms.TextBox()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.TxtTitel = New System.Windows.Forms.TextBox()
        Me.DtpDatum = New System.Windows.Forms.DateTimePicker()
        Me.lblAnzahlUngelesen = New System.Windows.Forms.Label()
        Me.btnInternet = New System.Windows.Forms.Button()
        Me.btnKomplettansicht = New System.Windows.Forms.Button()
        Me.FensterAusgabe_NachrichtenTitel0 = New System.Windows.Forms.Label()
        Me.News_Button = New System.Windows.Forms.Button()
        Me.LvNews = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FensterAusgabe_Einstellungen0 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblZaehlTicker = New System.Windows.Forms.Label()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lbProtokoll = New System.Windows.Forms.ListBox()
        Me.BtnAbbrechen = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblIntervallKursaktualisierung = New System.Windows.Forms.Label()
        Me.panVerlaufsanzeige = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RbSchlusskurseAutomatisch = New System.Windows.Forms.RadioButton()
        Me.RbSchlusskurseManuell = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RbAbfrageZielDatenbank = New System.Windows.Forms.RadioButton()
        Me.RbAbfrageZielWKN = New System.Windows.Forms.RadioButton()
        Me.RbAbfrageZielISIN = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RbBoerseHeuteAutomatischeAktualisiserung = New System.Windows.Forms.RadioButton()
        Me.RbBoerseHeuteManuelleAktualisiserung = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Check_Wochentag1 = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag7 = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag6 = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag5 = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag4 = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag3 = New System.Windows.Forms.CheckBox()
        Me.Check_Wochentag2 = New System.Windows.Forms.CheckBox()
        Me.DtpKursaktualisierung = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.FensterAusgabe_EinstellungenTitel0 = New System.Windows.Forms.Label()
        Me.btnEnde = New System.Windows.Forms.Button()
        Me.btnAktualisieren = New System.Windows.Forms.Button()
        Me.btnEinstellungen = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.FensterAusgabeAktie = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LblID = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LblGewaehlterWertAlterKurs = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LblGewaehlterWertDatumAlt = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btnKursverwaltung = New System.Windows.Forms.Button()
        Me.LblGewaehlterWertWKN = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblGewaehlterWertISIN = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblGewaehlterWertUhrzeit = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblGewaehlterWertKurs = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblGewaehlterWertDifferenz = New System.Windows.Forms.Label()
        Me.LblGewaehlterWertDifferenzProzent = New System.Windows.Forms.Label()
        Me.LblGewaehlterWertDatum = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ChKurs = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.LvNewsAktie = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.FensterAusgabe_Button_Aktie = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.FensterAusgabeKategorien = New System.Windows.Forms.Panel()
        Me.cboKategorien = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ExButton1 = New System.Windows.Forms.Button()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RtBoerseHeute = New System.Windows.Forms.RibbonTab()
        Me.RpModul = New System.Windows.Forms.RibbonPanel()
        Me.RbModul = New System.Windows.Forms.RibbonButton()
        Me.RpRefresh = New System.Windows.Forms.RibbonPanel()
        Me.RbRefresh = New System.Windows.Forms.RibbonButton()
        Me.RpAktionen = New System.Windows.Forms.RibbonPanel()
        Me.RbKurslisteBearbeiten = New System.Windows.Forms.RibbonButton()
        Me.RbChartsGestern = New System.Windows.Forms.RibbonButton()
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator()
        Me.RbChartsVorgestern = New System.Windows.Forms.RibbonButton()
        Me.RbInfos = New System.Windows.Forms.RibbonButton()
        Me.RibbonSeparator2 = New System.Windows.Forms.RibbonSeparator()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.RbAnbieter = New System.Windows.Forms.RibbonButton()
        Me.RibbonSeparator3 = New System.Windows.Forms.RibbonSeparator()
        Me.RbSortieren = New System.Windows.Forms.RibbonButton()
        Me.RpSettings = New System.Windows.Forms.RibbonPanel()
        Me.RbSettings = New System.Windows.Forms.RibbonButton()
        Me.RpHilfe = New System.Windows.Forms.RibbonPanel()
        Me.RbHilfe = New System.Windows.Forms.RibbonButton()
        Me.RbAssistenten = New System.Windows.Forms.RibbonButton()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.LvGitter_ImportListe = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanBoerseHeute = New System.Windows.Forms.Panel()
        Me.FensterAusgabe13.SuspendLayout()
        Me.News_Fenster.SuspendLayout()
        Me.FensterAusgabe_Einstellungen0.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.FensterAusgabeAktie.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.ChKurs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FensterAusgabeKategorien.SuspendLayout()
        Me.PanBoerseHeute.SuspendLayout()
        Me.SuspendLayout()
        '
        'FensterAusgabe13
        '
        Me.FensterAusgabe13.BackColor = System.Drawing.Color.Transparent
        Me.FensterAusgabe13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FensterAusgabe13.Controls.Add(Me.lvFavoriten)
        Me.FensterAusgabe13.Controls.Add(Me.FensterAusgabe_Button13)
        Me.FensterAusgabe13.Controls.Add(Me.FensterAusgabe_Titel13)
        resources.ApplyResources(Me.FensterAusgabe13, "FensterAusgabe13")
        Me.FensterAusgabe13.Name = "FensterAusgabe13"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabe13, CType(resources.GetObject("FensterAusgabe13.ShowHelp"), Boolean))
        '
        'lvFavoriten
        '
        Me.lvFavoriten.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvFavoriten.HideSelection = False
        resources.ApplyResources(Me.lvFavoriten, "lvFavoriten")
        Me.lvFavoriten.Name = "lvFavoriten"
        Me.HelpProvider1.SetShowHelp(Me.lvFavoriten, CType(resources.GetObject("lvFavoriten.ShowHelp"), Boolean))
        Me.lvFavoriten.UseCompatibleStateImageBehavior = False
        Me.lvFavoriten.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'FensterAusgabe_Button13
        '
        Me.FensterAusgabe_Button13.BackColor = System.Drawing.Color.Transparent
        Me.FensterAusgabe_Button13.ForeColor = System.Drawing.Color.White
        Me.FensterAusgabe_Button13.Image = My.Resources.Resources.btnFensterKleiner
        resources.ApplyResources(Me.FensterAusgabe_Button13, "FensterAusgabe_Button13")
        Me.FensterAusgabe_Button13.Name = "FensterAusgabe_Button13"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabe_Button13, CType(resources.GetObject("FensterAusgabe_Button13.ShowHelp"), Boolean))
        Me.FensterAusgabe_Button13.UseVisualStyleBackColor = False
        '
        'FensterAusgabe_Titel13
        '
        resources.ApplyResources(Me.FensterAusgabe_Titel13, "FensterAusgabe_Titel13")
        Me.FensterAusgabe_Titel13.BackColor = System.Drawing.Color.Transparent
        Me.FensterAusgabe_Titel13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.FensterAusgabe_Titel13.Name = "FensterAusgabe_Titel13"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabe_Titel13, CType(resources.GetObject("FensterAusgabe_Titel13.ShowHelp"), Boolean))
        '
        'News_Fenster
        '
        Me.News_Fenster.BackColor = System.Drawing.Color.Transparent
        Me.News_Fenster.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.News_Fenster.Controls.Add(Me.TxtNummer)
        Me.News_Fenster.Controls.Add(Me.TxtWKN)
        Me.News_Fenster.Controls.Add(Me.TxtISIN)
        Me.News_Fenster.Controls.Add(Me.TxtLink)
        Me.News_Fenster.Controls.Add(Me.TxtTitel)
        Me.News_Fenster.Controls.Add(Me.DtpDatum)
        Me.News_Fenster.Controls.Add(Me.lblAnzahlUngelesen)
        Me.News_Fenster.Controls.Add(Me.btnInternet)
        Me.News_Fenster.Controls.Add(Me.btnKomplettansicht)
        Me.News_Fenster.Controls.Add(Me.FensterAusgabe_NachrichtenTitel0)
        Me.News_Fenster.Controls.Add(Me.News_Button)
        Me.News_Fenster.Controls.Add(Me.LvNews)
        resources.ApplyResources(Me.News_Fenster, "News_Fenster")
        Me.News_Fenster.Name = "News_Fenster"
        Me.HelpProvider1.SetShowHelp(Me.News_Fenster, CType(resources.GetObject("News_Fenster.ShowHelp"), Boolean))
        '
        'TxtNummer
        '
        resources.ApplyResources(Me.TxtNummer, "TxtNummer")
        Me.TxtNummer.Name = "TxtNummer"
        '
        'TxtWKN
        '
        resources.ApplyResources(Me.TxtWKN, "TxtWKN")
        Me.TxtWKN.Name = "TxtWKN"
        '
        'TxtISIN
        '
        resources.ApplyResources(Me.TxtISIN, "TxtISIN")
        Me.TxtISIN.Name = "TxtISIN"
        '
        'TxtLink
        '
        resources.ApplyResources(Me.TxtLink, "TxtLink")
        Me.TxtLink.Name = "TxtLink"
        '
        'TxtTitel
        '
        resources.ApplyResources(Me.TxtTitel, "TxtTitel")
        Me.TxtTitel.Name = "TxtTitel"
        '
        'DtpDatum
        '
        resources.ApplyResources(Me.DtpDatum, "DtpDatum")
        Me.DtpDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDatum.Name = "DtpDatum"
        Me.HelpProvider1.SetShowHelp(Me.DtpDatum, CType(resources.GetObject("DtpDatum.ShowHelp"), Boolean))
        '
        'lblAnzahlUngelesen
        '
        resources.ApplyResources(Me.lblAnzahlUngelesen, "lblAnzahlUngelesen")
        Me.lblAnzahlUngelesen.BackColor = System.Drawing.Color.Transparent
        Me.lblAnzahlUngelesen.ForeColor = System.Drawing.Color.White
        Me.lblAnzahlUngelesen.Name = "lblAnzahlUngelesen"
        Me.HelpProvider1.SetShowHelp(Me.lblAnzahlUngelesen, CType(resources.GetObject("lblAnzahlUngelesen.ShowHelp"), Boolean))
        '
        'btnInternet
        '
        resources.ApplyResources(Me.btnInternet, "btnInternet")
        Me.btnInternet.BackColor = System.Drawing.Color.Transparent
        Me.btnInternet.ForeColor = System.Drawing.Color.White
        Me.btnInternet.Image = My.Resources.Resources._16web_link
        Me.btnInternet.Name = "btnInternet"
        Me.HelpProvider1.SetShowHelp(Me.btnInternet, CType(resources.GetObject("btnInternet.ShowHelp"), Boolean))
        Me.btnInternet.UseVisualStyleBackColor = False
        '
        'btnKomplettansicht
        '
        resources.ApplyResources(Me.btnKomplettansicht, "btnKomplettansicht")
        Me.btnKomplettansicht.BackColor = System.Drawing.Color.Transparent
        Me.btnKomplettansicht.ForeColor = System.Drawing.Color.White
        Me.btnKomplettansicht.Image = My.Resources.Resources._16find_dc2
        Me.btnKomplettansicht.Name = "btnKomplettansicht"
        Me.HelpProvider1.SetShowHelp(Me.btnKomplettansicht, CType(resources.GetObject("btnKomplettansicht.ShowHelp"), Boolean))
        Me.btnKomplettansicht.UseVisualStyleBackColor = False
        '
        'FensterAusgabe_NachrichtenTitel0
        '
        resources.ApplyResources(Me.FensterAusgabe_NachrichtenTitel0, "FensterAusgabe_NachrichtenTitel0")
        Me.FensterAusgabe_NachrichtenTitel0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.FensterAusgabe_NachrichtenTitel0.Name = "FensterAusgabe_NachrichtenTitel0"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabe_NachrichtenTitel0, CType(resources.GetObject("FensterAusgabe_NachrichtenTitel0.ShowHelp"), Boolean))
        '
        'News_Button
        '
        resources.ApplyResources(Me.News_Button, "News_Button")
        Me.News_Button.BackColor = System.Drawing.Color.Transparent
        Me.News_Button.ForeColor = System.Drawing.Color.White
        Me.News_Button.Image = My.Resources.Resources.btnFensterKleiner
        Me.News_Button.Name = "News_Button"
        Me.HelpProvider1.SetShowHelp(Me.News_Button, CType(resources.GetObject("News_Button.ShowHelp"), Boolean))
        Me.News_Button.UseVisualStyleBackColor = False
        '
        'LvNews
        '
        resources.ApplyResources(Me.LvNews, "LvNews")
        Me.LvNews.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvNews.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvNews.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader10})
        Me.LvNews.ForeColor = System.Drawing.Color.Yellow
        Me.LvNews.FullRowSelect = True
        Me.LvNews.HideSelection = False
        Me.LvNews.Name = "LvNews"
        Me.HelpProvider1.SetShowHelp(Me.LvNews, CType(resources.GetObject("LvNews.ShowHelp"), Boolean))
        Me.LvNews.UseCompatibleStateImageBehavior = False
        Me.LvNews.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'FensterAusgabe_Einstellungen0
        '
        Me.FensterAusgabe_Einstellungen0.BackColor = System.Drawing.Color.Transparent
        Me.FensterAusgabe_Einstellungen0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FensterAusgabe_Einstellungen0.Controls.Add(Me.Panel1)
        Me.FensterAusgabe_Einstellungen0.Controls.Add(Me.Button1)
        Me.FensterAusgabe_Einstellungen0.Controls.Add(Me.FensterAusgabe_EinstellungenTitel0)
        resources.ApplyResources(Me.FensterAusgabe_Einstellungen0, "FensterAusgabe_Einstellungen0")
        Me.FensterAusgabe_Einstellungen0.Name = "FensterAusgabe_Einstellungen0"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabe_Einstellungen0, CType(resources.GetObject("FensterAusgabe_Einstellungen0.ShowHelp"), Boolean))
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.LblZaehlTicker)
        Me.Panel1.Controls.Add(Me.LvProtokoll)
        Me.Panel1.Controls.Add(Me.lbProtokoll)
        Me.Panel1.Controls.Add(Me.BtnAbbrechen)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.lblIntervallKursaktualisierung)
        Me.Panel1.Controls.Add(Me.panVerlaufsanzeige)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.RbBoerseHeuteAutomatischeAktualisiserung)
        Me.Panel1.Controls.Add(Me.RbBoerseHeuteManuelleAktualisiserung)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Check_Wochentag1)
        Me.Panel1.Controls.Add(Me.Check_Wochentag7)
        Me.Panel1.Controls.Add(Me.Check_Wochentag6)
        Me.Panel1.Controls.Add(Me.Check_Wochentag5)
        Me.Panel1.Controls.Add(Me.Check_Wochentag4)
        Me.Panel1.Controls.Add(Me.Check_Wochentag3)
        Me.Panel1.Controls.Add(Me.Check_Wochentag2)
        Me.Panel1.Controls.Add(Me.DtpKursaktualisierung)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'LblZaehlTicker
        '
        resources.ApplyResources(Me.LblZaehlTicker, "LblZaehlTicker")
        Me.LblZaehlTicker.Name = "LblZaehlTicker"
        Me.HelpProvider1.SetShowHelp(Me.LblZaehlTicker, CType(resources.GetObject("LblZaehlTicker.ShowHelp"), Boolean))
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.ForeColor = System.Drawing.Color.White
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.HideSelection = False
        Me.LvProtokoll.Name = "LvProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.LvProtokoll, CType(resources.GetObject("LvProtokoll.ShowHelp"), Boolean))
        Me.LvProtokoll.UseCompatibleStateImageBehavior = False
        Me.LvProtokoll.View = System.Windows.Forms.View.Details
        '
        'ChZeile
        '
        resources.ApplyResources(Me.ChZeile, "ChZeile")
        '
        'ChCode
        '
        resources.ApplyResources(Me.ChCode, "ChCode")
        '
        'ChProtokoll
        '
        resources.ApplyResources(Me.ChProtokoll, "ChProtokoll")
        '
        'lbProtokoll
        '
        Me.lbProtokoll.FormattingEnabled = True
        Me.lbProtokoll.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.lbProtokoll, "lbProtokoll")
        Me.lbProtokoll.Name = "lbProtokoll"
        '
        'BtnAbbrechen
        '
        resources.ApplyResources(Me.BtnAbbrechen, "BtnAbbrechen")
        Me.BtnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbbrechen.ForeColor = System.Drawing.Color.White
        Me.BtnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.BtnAbbrechen.Name = "BtnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.BtnAbbrechen, CType(resources.GetObject("BtnAbbrechen.ShowHelp"), Boolean))
        Me.BtnAbbrechen.UseVisualStyleBackColor = False
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'lblIntervallKursaktualisierung
        '
        resources.ApplyResources(Me.lblIntervallKursaktualisierung, "lblIntervallKursaktualisierung")
        Me.lblIntervallKursaktualisierung.Name = "lblIntervallKursaktualisierung"
        Me.HelpProvider1.SetShowHelp(Me.lblIntervallKursaktualisierung, CType(resources.GetObject("lblIntervallKursaktualisierung.ShowHelp"), Boolean))
        '
        'panVerlaufsanzeige
        '
        resources.ApplyResources(Me.panVerlaufsanzeige, "panVerlaufsanzeige")
        Me.panVerlaufsanzeige.Name = "panVerlaufsanzeige"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RbSchlusskurseAutomatisch)
        Me.Panel5.Controls.Add(Me.RbSchlusskurseManuell)
        Me.Panel5.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        Me.HelpProvider1.SetShowHelp(Me.Panel5, CType(resources.GetObject("Panel5.ShowHelp"), Boolean))
        '
        'RbSchlusskurseAutomatisch
        '
        resources.ApplyResources(Me.RbSchlusskurseAutomatisch, "RbSchlusskurseAutomatisch")
        Me.RbSchlusskurseAutomatisch.Name = "RbSchlusskurseAutomatisch"
        Me.HelpProvider1.SetShowHelp(Me.RbSchlusskurseAutomatisch, CType(resources.GetObject("RbSchlusskurseAutomatisch.ShowHelp"), Boolean))
        Me.RbSchlusskurseAutomatisch.TabStop = True
        Me.RbSchlusskurseAutomatisch.UseVisualStyleBackColor = True
        '
        'RbSchlusskurseManuell
        '
        resources.ApplyResources(Me.RbSchlusskurseManuell, "RbSchlusskurseManuell")
        Me.RbSchlusskurseManuell.Name = "RbSchlusskurseManuell"
        Me.HelpProvider1.SetShowHelp(Me.RbSchlusskurseManuell, CType(resources.GetObject("RbSchlusskurseManuell.ShowHelp"), Boolean))
        Me.RbSchlusskurseManuell.TabStop = True
        Me.RbSchlusskurseManuell.UseVisualStyleBackColor = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RbAbfrageZielDatenbank)
        Me.Panel4.Controls.Add(Me.RbAbfrageZielWKN)
        Me.Panel4.Controls.Add(Me.RbAbfrageZielISIN)
        Me.Panel4.Controls.Add(Me.Label13)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        Me.HelpProvider1.SetShowHelp(Me.Panel4, CType(resources.GetObject("Panel4.ShowHelp"), Boolean))
        '
        'RbAbfrageZielDatenbank
        '
        resources.ApplyResources(Me.RbAbfrageZielDatenbank, "RbAbfrageZielDatenbank")
        Me.RbAbfrageZielDatenbank.Name = "RbAbfrageZielDatenbank"
        Me.HelpProvider1.SetShowHelp(Me.RbAbfrageZielDatenbank, CType(resources.GetObject("RbAbfrageZielDatenbank.ShowHelp"), Boolean))
        Me.RbAbfrageZielDatenbank.TabStop = True
        Me.RbAbfrageZielDatenbank.UseVisualStyleBackColor = True
        '
        'RbAbfrageZielWKN
        '
        resources.ApplyResources(Me.RbAbfrageZielWKN, "RbAbfrageZielWKN")
        Me.RbAbfrageZielWKN.Name = "RbAbfrageZielWKN"
        Me.HelpProvider1.SetShowHelp(Me.RbAbfrageZielWKN, CType(resources.GetObject("RbAbfrageZielWKN.ShowHelp"), Boolean))
        Me.RbAbfrageZielWKN.TabStop = True
        Me.RbAbfrageZielWKN.UseVisualStyleBackColor = True
        '
        'RbAbfrageZielISIN
        '
        resources.ApplyResources(Me.RbAbfrageZielISIN, "RbAbfrageZielISIN")
        Me.RbAbfrageZielISIN.Name = "RbAbfrageZielISIN"
        Me.HelpProvider1.SetShowHelp(Me.RbAbfrageZielISIN, CType(resources.GetObject("RbAbfrageZielISIN.ShowHelp"), Boolean))
        Me.RbAbfrageZielISIN.TabStop = True
        Me.RbAbfrageZielISIN.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'RbBoerseHeuteAutomatischeAktualisiserung
        '
        resources.ApplyResources(Me.RbBoerseHeuteAutomatischeAktualisiserung, "RbBoerseHeuteAutomatischeAktualisiserung")
        Me.RbBoerseHeuteAutomatischeAktualisiserung.Name = "RbBoerseHeuteAutomatischeAktualisiserung"
        Me.HelpProvider1.SetShowHelp(Me.RbBoerseHeuteAutomatischeAktualisiserung, CType(resources.GetObject("RbBoerseHeuteAutomatischeAktualisiserung.ShowHelp"), Boolean))
        Me.RbBoerseHeuteAutomatischeAktualisiserung.TabStop = True
        Me.RbBoerseHeuteAutomatischeAktualisiserung.UseVisualStyleBackColor = True
        '
        'RbBoerseHeuteManuelleAktualisiserung
        '
        resources.ApplyResources(Me.RbBoerseHeuteManuelleAktualisiserung, "RbBoerseHeuteManuelleAktualisiserung")
        Me.RbBoerseHeuteManuelleAktualisiserung.Name = "RbBoerseHeuteManuelleAktualisiserung"
        Me.HelpProvider1.SetShowHelp(Me.RbBoerseHeuteManuelleAktualisiserung, CType(resources.GetObject("RbBoerseHeuteManuelleAktualisiserung.ShowHelp"), Boolean))
        Me.RbBoerseHeuteManuelleAktualisiserung.TabStop = True
        Me.RbBoerseHeuteManuelleAktualisiserung.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Check_Wochentag1
        '
        resources.ApplyResources(Me.Check_Wochentag1, "Check_Wochentag1")
        Me.Check_Wochentag1.Name = "Check_Wochentag1"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1, CType(resources.GetObject("Check_Wochentag1.ShowHelp"), Boolean))
        Me.Check_Wochentag1.UseVisualStyleBackColor = True
        '
        'Check_Wochentag7
        '
        resources.ApplyResources(Me.Check_Wochentag7, "Check_Wochentag7")
        Me.Check_Wochentag7.Name = "Check_Wochentag7"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7, CType(resources.GetObject("Check_Wochentag7.ShowHelp"), Boolean))
        Me.Check_Wochentag7.UseVisualStyleBackColor = True
        '
        'Check_Wochentag6
        '
        resources.ApplyResources(Me.Check_Wochentag6, "Check_Wochentag6")
        Me.Check_Wochentag6.Name = "Check_Wochentag6"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6, CType(resources.GetObject("Check_Wochentag6.ShowHelp"), Boolean))
        Me.Check_Wochentag6.UseVisualStyleBackColor = True
        '
        'Check_Wochentag5
        '
        resources.ApplyResources(Me.Check_Wochentag5, "Check_Wochentag5")
        Me.Check_Wochentag5.Name = "Check_Wochentag5"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5, CType(resources.GetObject("Check_Wochentag5.ShowHelp"), Boolean))
        Me.Check_Wochentag5.UseVisualStyleBackColor = True
        '
        'Check_Wochentag4
        '
        resources.ApplyResources(Me.Check_Wochentag4, "Check_Wochentag4")
        Me.Check_Wochentag4.Name = "Check_Wochentag4"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4, CType(resources.GetObject("Check_Wochentag4.ShowHelp"), Boolean))
        Me.Check_Wochentag4.UseVisualStyleBackColor = True
        '
        'Check_Wochentag3
        '
        resources.ApplyResources(Me.Check_Wochentag3, "Check_Wochentag3")
        Me.Check_Wochentag3.Name = "Check_Wochentag3"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3, CType(resources.GetObject("Check_Wochentag3.ShowHelp"), Boolean))
        Me.Check_Wochentag3.UseVisualStyleBackColor = True
        '
        'Check_Wochentag2
        '
        resources.ApplyResources(Me.Check_Wochentag2, "Check_Wochentag2")
        Me.Check_Wochentag2.Name = "Check_Wochentag2"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2, CType(resources.GetObject("Check_Wochentag2.ShowHelp"), Boolean))
        Me.Check_Wochentag2.UseVisualStyleBackColor = True
        '
        'DtpKursaktualisierung
        '
        Me.DtpKursaktualisierung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DtpKursaktualisierung, "DtpKursaktualisierung")
        Me.DtpKursaktualisierung.Name = "DtpKursaktualisierung"
        Me.HelpProvider1.SetShowHelp(Me.DtpKursaktualisierung, CType(resources.GetObject("DtpKursaktualisierung.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.btnFensterSchliessen
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.HelpProvider1.SetShowHelp(Me.Button1, CType(resources.GetObject("Button1.ShowHelp"), Boolean))
        Me.Button1.UseVisualStyleBackColor = False
        '
        'FensterAusgabe_EinstellungenTitel0
        '
        resources.ApplyResources(Me.FensterAusgabe_EinstellungenTitel0, "FensterAusgabe_EinstellungenTitel0")
        Me.FensterAusgabe_EinstellungenTitel0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.FensterAusgabe_EinstellungenTitel0.Name = "FensterAusgabe_EinstellungenTitel0"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabe_EinstellungenTitel0, CType(resources.GetObject("FensterAusgabe_EinstellungenTitel0.ShowHelp"), Boolean))
        '
        'btnEnde
        '
        Me.btnEnde.BackColor = System.Drawing.Color.Transparent
        Me.btnEnde.ForeColor = System.Drawing.Color.White
        Me.btnEnde.Image = My.Resources.Resources._16exit
        resources.ApplyResources(Me.btnEnde, "btnEnde")
        Me.btnEnde.Name = "btnEnde"
        Me.HelpProvider1.SetShowHelp(Me.btnEnde, CType(resources.GetObject("btnEnde.ShowHelp"), Boolean))
        Me.btnEnde.UseVisualStyleBackColor = False
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.BackColor = System.Drawing.Color.Transparent
        Me.btnAktualisieren.ForeColor = System.Drawing.Color.White
        Me.btnAktualisieren.Image = My.Resources.Resources._16refresh
        resources.ApplyResources(Me.btnAktualisieren, "btnAktualisieren")
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.btnAktualisieren, CType(resources.GetObject("btnAktualisieren.ShowHelp"), Boolean))
        Me.btnAktualisieren.UseVisualStyleBackColor = False
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.BackColor = System.Drawing.Color.Transparent
        Me.btnEinstellungen.ForeColor = System.Drawing.Color.White
        Me.btnEinstellungen.Image = My.Resources.Resources._16optionen
        resources.ApplyResources(Me.btnEinstellungen, "btnEinstellungen")
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.HelpProvider1.SetShowHelp(Me.btnEinstellungen, CType(resources.GetObject("btnEinstellungen.ShowHelp"), Boolean))
        Me.btnEinstellungen.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'FensterAusgabeAktie
        '
        Me.FensterAusgabeAktie.BackColor = System.Drawing.Color.Transparent
        Me.FensterAusgabeAktie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FensterAusgabeAktie.Controls.Add(Me.Panel7)
        Me.FensterAusgabeAktie.Controls.Add(Me.Panel6)
        Me.FensterAusgabeAktie.Controls.Add(Me.LvNewsAktie)
        Me.FensterAusgabeAktie.Controls.Add(Me.Label17)
        Me.FensterAusgabeAktie.Controls.Add(Me.FensterAusgabe_Button_Aktie)
        resources.ApplyResources(Me.FensterAusgabeAktie, "FensterAusgabeAktie")
        Me.FensterAusgabeAktie.Name = "FensterAusgabeAktie"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabeAktie, CType(resources.GetObject("FensterAusgabeAktie.ShowHelp"), Boolean))
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.LblID)
        Me.Panel7.Controls.Add(Me.Label33)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertAlterKurs)
        Me.Panel7.Controls.Add(Me.Label35)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertDatumAlt)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.btnKursverwaltung)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertWKN)
        Me.Panel7.Controls.Add(Me.Label31)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertISIN)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertUhrzeit)
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.Label26)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertKurs)
        Me.Panel7.Controls.Add(Me.Label20)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertDifferenz)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertDifferenzProzent)
        Me.Panel7.Controls.Add(Me.LblGewaehlterWertDatum)
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        Me.HelpProvider1.SetShowHelp(Me.Panel7, CType(resources.GetObject("Panel7.ShowHelp"), Boolean))
        '
        'LblID
        '
        resources.ApplyResources(Me.LblID, "LblID")
        Me.LblID.Name = "LblID"
        Me.HelpProvider1.SetShowHelp(Me.LblID, CType(resources.GetObject("LblID.ShowHelp"), Boolean))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'LblGewaehlterWertAlterKurs
        '
        resources.ApplyResources(Me.LblGewaehlterWertAlterKurs, "LblGewaehlterWertAlterKurs")
        Me.LblGewaehlterWertAlterKurs.Name = "LblGewaehlterWertAlterKurs"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertAlterKurs, CType(resources.GetObject("LblGewaehlterWertAlterKurs.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'LblGewaehlterWertDatumAlt
        '
        resources.ApplyResources(Me.LblGewaehlterWertDatumAlt, "LblGewaehlterWertDatumAlt")
        Me.LblGewaehlterWertDatumAlt.Name = "LblGewaehlterWertDatumAlt"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertDatumAlt, CType(resources.GetObject("LblGewaehlterWertDatumAlt.ShowHelp"), Boolean))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'btnKursverwaltung
        '
        resources.ApplyResources(Me.btnKursverwaltung, "btnKursverwaltung")
        Me.btnKursverwaltung.BackColor = System.Drawing.Color.Transparent
        Me.btnKursverwaltung.ForeColor = System.Drawing.Color.White
        Me.btnKursverwaltung.Image = My.Resources.Resources.Vista_rechts
        Me.btnKursverwaltung.Name = "btnKursverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.btnKursverwaltung, CType(resources.GetObject("btnKursverwaltung.ShowHelp"), Boolean))
        Me.btnKursverwaltung.UseVisualStyleBackColor = False
        '
        'LblGewaehlterWertWKN
        '
        resources.ApplyResources(Me.LblGewaehlterWertWKN, "LblGewaehlterWertWKN")
        Me.LblGewaehlterWertWKN.Name = "LblGewaehlterWertWKN"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertWKN, CType(resources.GetObject("LblGewaehlterWertWKN.ShowHelp"), Boolean))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'LblGewaehlterWertISIN
        '
        resources.ApplyResources(Me.LblGewaehlterWertISIN, "LblGewaehlterWertISIN")
        Me.LblGewaehlterWertISIN.Name = "LblGewaehlterWertISIN"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertISIN, CType(resources.GetObject("LblGewaehlterWertISIN.ShowHelp"), Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'LblGewaehlterWertUhrzeit
        '
        resources.ApplyResources(Me.LblGewaehlterWertUhrzeit, "LblGewaehlterWertUhrzeit")
        Me.LblGewaehlterWertUhrzeit.Name = "LblGewaehlterWertUhrzeit"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertUhrzeit, CType(resources.GetObject("LblGewaehlterWertUhrzeit.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'LblGewaehlterWertKurs
        '
        resources.ApplyResources(Me.LblGewaehlterWertKurs, "LblGewaehlterWertKurs")
        Me.LblGewaehlterWertKurs.Name = "LblGewaehlterWertKurs"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertKurs, CType(resources.GetObject("LblGewaehlterWertKurs.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'LblGewaehlterWertDifferenz
        '
        resources.ApplyResources(Me.LblGewaehlterWertDifferenz, "LblGewaehlterWertDifferenz")
        Me.LblGewaehlterWertDifferenz.Name = "LblGewaehlterWertDifferenz"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertDifferenz, CType(resources.GetObject("LblGewaehlterWertDifferenz.ShowHelp"), Boolean))
        '
        'LblGewaehlterWertDifferenzProzent
        '
        resources.ApplyResources(Me.LblGewaehlterWertDifferenzProzent, "LblGewaehlterWertDifferenzProzent")
        Me.LblGewaehlterWertDifferenzProzent.Name = "LblGewaehlterWertDifferenzProzent"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertDifferenzProzent, CType(resources.GetObject("LblGewaehlterWertDifferenzProzent.ShowHelp"), Boolean))
        '
        'LblGewaehlterWertDatum
        '
        resources.ApplyResources(Me.LblGewaehlterWertDatum, "LblGewaehlterWertDatum")
        Me.LblGewaehlterWertDatum.Name = "LblGewaehlterWertDatum"
        Me.HelpProvider1.SetShowHelp(Me.LblGewaehlterWertDatum, CType(resources.GetObject("LblGewaehlterWertDatum.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.ChKurs)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        Me.HelpProvider1.SetShowHelp(Me.Panel6, CType(resources.GetObject("Panel6.ShowHelp"), Boolean))
        '
        'ChKurs
        '
        resources.ApplyResources(Me.ChKurs, "ChKurs")
        Me.ChKurs.BackColor = System.Drawing.Color.Black
        Me.ChKurs.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChKurs.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChKurs.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChKurs.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChKurs.BorderlineWidth = 2
        Me.ChKurs.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChKurs.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea1.Area3DStyle.Inclination = 15
        ChartArea1.Area3DStyle.IsClustered = True
        ChartArea1.Area3DStyle.IsRightAngleAxes = False
        ChartArea1.Area3DStyle.Perspective = 10
        ChartArea1.Area3DStyle.Rotation = 10
        ChartArea1.Area3DStyle.WallWidth = 0
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea1.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea1.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea1.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea1.AxisY2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea1.BackColor = System.Drawing.Color.Black
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea1.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.CursorX.IsUserEnabled = True
        ChartArea1.CursorX.IsUserSelectionEnabled = True
        ChartArea1.CursorY.IsUserEnabled = True
        ChartArea1.CursorY.IsUserSelectionEnabled = True
        ChartArea1.Name = "Kurs"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 85.0!
        ChartArea1.Position.Width = 97.0!
        ChartArea1.Position.Y = 10.0!
        ChartArea1.ShadowColor = System.Drawing.Color.Transparent
        Me.ChKurs.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Far
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.DockedToChartArea = "Kurs"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.ForeColor = System.Drawing.Color.Yellow
        Legend1.HeaderSeparatorColor = System.Drawing.Color.Red
        Legend1.IsDockedInsideChartArea = False
        Legend1.IsTextAutoFit = False
        Legend1.ItemColumnSeparatorColor = System.Drawing.Color.Red
        Legend1.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend1.Name = "Legende"
        Legend1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend1.TitleSeparatorColor = System.Drawing.Color.Silver
        Me.ChKurs.Legends.Add(Legend1)
        Me.ChKurs.Name = "ChKurs"
        Series1.ChartArea = "Kurs"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.LabelForeColor = System.Drawing.Color.White
        Series1.Legend = "Legende"
        Series1.Name = "heute"
        Series1.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series1.YValuesPerPoint = 4
        Series2.ChartArea = "Kurs"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.LabelForeColor = System.Drawing.Color.White
        Series2.Legend = "Legende"
        Series2.Name = "gestern"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.YValuesPerPoint = 4
        Me.ChKurs.Series.Add(Series1)
        Me.ChKurs.Series.Add(Series2)
        Me.HelpProvider1.SetShowHelp(Me.ChKurs, CType(resources.GetObject("ChKurs.ShowHelp"), Boolean))
        Title1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title1.Name = "Title1"
        Title1.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title1.ShadowOffset = 3
        Me.ChKurs.Titles.Add(Title1)
        '
        'LvNewsAktie
        '
        Me.LvNewsAktie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvNewsAktie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvNewsAktie.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7})
        Me.LvNewsAktie.ForeColor = System.Drawing.Color.Yellow
        Me.LvNewsAktie.FullRowSelect = True
        Me.LvNewsAktie.HideSelection = False
        resources.ApplyResources(Me.LvNewsAktie, "LvNewsAktie")
        Me.LvNewsAktie.Name = "LvNewsAktie"
        Me.HelpProvider1.SetShowHelp(Me.LvNewsAktie, CType(resources.GetObject("LvNewsAktie.ShowHelp"), Boolean))
        Me.LvNewsAktie.UseCompatibleStateImageBehavior = False
        Me.LvNewsAktie.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'FensterAusgabe_Button_Aktie
        '
        Me.FensterAusgabe_Button_Aktie.BackColor = System.Drawing.Color.Transparent
        Me.FensterAusgabe_Button_Aktie.ForeColor = System.Drawing.Color.White
        Me.FensterAusgabe_Button_Aktie.Image = My.Resources.Resources.btnFensterSchliessen
        resources.ApplyResources(Me.FensterAusgabe_Button_Aktie, "FensterAusgabe_Button_Aktie")
        Me.FensterAusgabe_Button_Aktie.Name = "FensterAusgabe_Button_Aktie"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabe_Button_Aktie, CType(resources.GetObject("FensterAusgabe_Button_Aktie.ShowHelp"), Boolean))
        Me.FensterAusgabe_Button_Aktie.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label38)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._16abbrechen
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(WM_NCLBUTTONDOWN, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'FensterAusgabeKategorien
        '
        Me.FensterAusgabeKategorien.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FensterAusgabeKategorien.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FensterAusgabeKategorien.Controls.Add(Me.cboKategorien)
        Me.FensterAusgabeKategorien.Controls.Add(Me.Label41)
        Me.FensterAusgabeKategorien.Controls.Add(Me.ExButton1)
        resources.ApplyResources(Me.FensterAusgabeKategorien, "FensterAusgabeKategorien")
        Me.FensterAusgabeKategorien.Name = "FensterAusgabeKategorien"
        Me.HelpProvider1.SetShowHelp(Me.FensterAusgabeKategorien, CType(resources.GetObject("FensterAusgabeKategorien.ShowHelp"), Boolean))
        '
        'cboKategorien
        '
        Me.cboKategorien.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboKategorien, "cboKategorien")
        Me.cboKategorien.FormattingEnabled = True
        Me.cboKategorien.Name = "cboKategorien"
        Me.HelpProvider1.SetShowHelp(Me.cboKategorien, CType(resources.GetObject("cboKategorien.ShowHelp"), Boolean))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'ExButton1
        '
        Me.ExButton1.BackColor = System.Drawing.Color.Transparent
        Me.ExButton1.Image = My.Resources.Resources._16karrow_down
        resources.ApplyResources(Me.ExButton1, "ExButton1")
        Me.ExButton1.Name = "ExButton1"
        Me.HelpProvider1.SetShowHelp(Me.ExButton1, CType(resources.GetObject("ExButton1.ShowHelp"), Boolean))
        Me.ExButton1.UseVisualStyleBackColor = False
        '
        'Ribbon1
        '
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RtBoerseHeute)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.Ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'RtBoerseHeute
        '
        Me.RtBoerseHeute.Panels.Add(Me.RpModul)
        Me.RtBoerseHeute.Panels.Add(Me.RpRefresh)
        Me.RtBoerseHeute.Panels.Add(Me.RpAktionen)
        Me.RtBoerseHeute.Panels.Add(Me.RpSettings)
        Me.RtBoerseHeute.Panels.Add(Me.RpHilfe)
        resources.ApplyResources(Me.RtBoerseHeute, "RtBoerseHeute")
        '
        'RpModul
        '
        Me.RpModul.Items.Add(Me.RbModul)
        resources.ApplyResources(Me.RpModul, "RpModul")
        '
        '
        '
        Me.RbModul.Image = My.Resources.Resources.btnZurueck48
        Me.RbModul.SmallImage = CType(resources.GetObject("RbModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbModul, "RbModul")
        '
        'RpRefresh
        '
        Me.RpRefresh.Items.Add(Me.RbRefresh)
        resources.ApplyResources(Me.RpRefresh, "RpRefresh")
        '
        '
        '
        Me.RbRefresh.Image = My.Resources.Resources.btnRefresh481
        Me.RbRefresh.SmallImage = CType(resources.GetObject("RbRefresh.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbRefresh, "RbRefresh")
        '
        'RpAktionen
        '
        Me.RpAktionen.Items.Add(Me.RbKurslisteBearbeiten)
        Me.RpAktionen.Items.Add(Me.RbChartsGestern)
        Me.RpAktionen.Items.Add(Me.RibbonSeparator1)
        Me.RpAktionen.Items.Add(Me.RbChartsVorgestern)
        Me.RpAktionen.Items.Add(Me.RbInfos)
        Me.RpAktionen.Items.Add(Me.RibbonSeparator2)
        Me.RpAktionen.Items.Add(Me.RbAssistent)
        Me.RpAktionen.Items.Add(Me.RbAnbieter)
        Me.RpAktionen.Items.Add(Me.RibbonSeparator3)
        Me.RpAktionen.Items.Add(Me.RbSortieren)
        resources.ApplyResources(Me.RpAktionen, "RpAktionen")
        '
        '
        '
        Me.RbKurslisteBearbeiten.Image = My.Resources.Resources._16karrow_forward
        Me.RbKurslisteBearbeiten.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbKurslisteBearbeiten.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbKurslisteBearbeiten, "RbKurslisteBearbeiten")
        '
        '
        '
        Me.RbChartsGestern.Image = My.Resources.Resources._16karrow_forward
        Me.RbChartsGestern.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbChartsGestern.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbChartsGestern, "RbChartsGestern")
        '
        '
        '
        Me.RibbonSeparator1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        '
        '
        '
        Me.RbChartsVorgestern.Image = My.Resources.Resources._16karrow_forward
        Me.RbChartsVorgestern.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbChartsVorgestern.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbChartsVorgestern, "RbChartsVorgestern")
        '
        '
        '
        Me.RbInfos.Image = My.Resources.Resources._16karrow_forward
        Me.RbInfos.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbInfos.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbInfos, "RbInfos")
        '
        '
        '
        Me.RibbonSeparator2.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        '
        '
        '
        Me.RbAssistent.Image = My.Resources.Resources._16karrow_forward
        Me.RbAssistent.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbAssistent.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbAssistent, "RbAssistent")
        '
        '
        '
        Me.RbAnbieter.Image = My.Resources.Resources._16karrow_forward
        Me.RbAnbieter.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbAnbieter.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbAnbieter, "RbAnbieter")
        '
        '
        '
        Me.RibbonSeparator3.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        '
        '
        '
        Me.RbSortieren.Image = My.Resources.Resources._16karrow_forward
        Me.RbSortieren.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbSortieren.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbSortieren, "RbSortieren")
        '
        'RpSettings
        '
        Me.RpSettings.Items.Add(Me.RbSettings)
        resources.ApplyResources(Me.RpSettings, "RpSettings")
        '
        '
        '
        Me.RbSettings.Image = My.Resources.Resources.btnEinstellungen481
        Me.RbSettings.SmallImage = CType(resources.GetObject("RbSettings.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbSettings, "RbSettings")
        '
        'RpHilfe
        '
        Me.RpHilfe.Items.Add(Me.RbHilfe)
        Me.RpHilfe.Items.Add(Me.RbAssistenten)
        resources.ApplyResources(Me.RpHilfe, "RpHilfe")
        '
        '
        '
        Me.RbHilfe.Image = My.Resources.Resources.btnHilfe48
        Me.RbHilfe.SmallImage = CType(resources.GetObject("RbHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbHilfe, "RbHilfe")
        '
        '
        '
        Me.RbAssistenten.Image = My.Resources.Resources.i_Assistent48
        Me.RbAssistenten.SmallImage = CType(resources.GetObject("RbAssistenten.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAssistenten, "RbAssistenten")
        '
        'WebBrowser1
        '
        resources.ApplyResources(Me.WebBrowser1, "WebBrowser1")
        Me.WebBrowser1.Name = "WebBrowser1"
        '
        'LvGitter_ImportListe
        '
        Me.LvGitter_ImportListe.BackColor = System.Drawing.Color.Black
        Me.LvGitter_ImportListe.ForeColor = System.Drawing.Color.White
        Me.LvGitter_ImportListe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9})
        Me.LvGitter_ImportListe.HideSelection = False
        resources.ApplyResources(Me.LvGitter_ImportListe, "LvGitter_ImportListe")
        Me.LvGitter_ImportListe.Name = "LvGitter_ImportListe"
        Me.LvGitter_ImportListe.UseCompatibleStateImageBehavior = False
        Me.LvGitter_ImportListe.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'PanBoerseHeute
        '
        resources.ApplyResources(Me.PanBoerseHeute, "PanBoerseHeute")
        Me.PanBoerseHeute.Controls.Add(Me.FensterAusgabeAktie)
        Me.PanBoerseHeute.Controls.Add(Me.FensterAusgabe13)
        Me.PanBoerseHeute.Controls.Add(Me.btnEnde)
        Me.PanBoerseHeute.Controls.Add(Me.WebBrowser1)
        Me.PanBoerseHeute.Controls.Add(Me.btnAktualisieren)
        Me.PanBoerseHeute.Controls.Add(Me.LvGitter_ImportListe)
        Me.PanBoerseHeute.Controls.Add(Me.btnEinstellungen)
        Me.PanBoerseHeute.Controls.Add(Me.FensterAusgabeKategorien)
        Me.PanBoerseHeute.Controls.Add(Me.Panel2)
        Me.PanBoerseHeute.Controls.Add(Me.FensterAusgabe_Einstellungen0)
        Me.PanBoerseHeute.Controls.Add(Me.News_Fenster)
        Me.PanBoerseHeute.Name = "PanBoerseHeute"
        '
        'Aktien_BoerseHeute
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanBoerseHeute)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aktien_BoerseHeute"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.FensterAusgabe13.ResumeLayout(False)
        Me.FensterAusgabe13.PerformLayout()
        Me.News_Fenster.ResumeLayout(False)
        Me.News_Fenster.PerformLayout()
        Me.FensterAusgabe_Einstellungen0.ResumeLayout(False)
        Me.FensterAusgabe_Einstellungen0.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.FensterAusgabeAktie.ResumeLayout(False)
        Me.FensterAusgabeAktie.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.ChKurs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FensterAusgabeKategorien.ResumeLayout(False)
        Me.FensterAusgabeKategorien.PerformLayout()
        Me.PanBoerseHeute.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
