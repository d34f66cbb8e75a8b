Partial Class Aktien_Depot
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Depot))
        Me.Label4214 = New System.Windows.Forms.Label()
        Me.Label429 = New System.Windows.Forms.Label()
        Me.Label428 = New System.Windows.Forms.Label()
        Me.Label427 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label4213 = New System.Windows.Forms.Label()
        Me.Label4211 = New System.Windows.Forms.Label()
        Me.Label4210 = New System.Windows.Forms.Label()
        Me.Label426 = New System.Windows.Forms.Label()
        Me.Label425 = New System.Windows.Forms.Label()
        Me.Label424 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4212 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkSpekulationsfristUeberschritten = New System.Windows.Forms.CheckBox()
        Me.Label423 = New System.Windows.Forms.Label()
        Me.Label422 = New System.Windows.Forms.Label()
        Me.Label421 = New System.Windows.Forms.Label()
        Me.Label420 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text112 = New System.Windows.Forms.TextBox()
        Me.Text111 = New System.Windows.Forms.TextBox()
        Me.Text110 = New System.Windows.Forms.TextBox()
        Me.Text19 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.chkWertIstVerkauft = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.btnVerkaufen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button19 = New System.Windows.Forms.Button()
        Me.btnService = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.DTPickerGestern = New System.Windows.Forms.DateTimePicker()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtGesternKurs = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.AktieKUERZEL = New System.Windows.Forms.Label()
        Me.AktieISIN = New System.Windows.Forms.Label()
        Me.AktieWKN = New System.Windows.Forms.Label()
        Me.DTPickerHeute = New System.Windows.Forms.DateTimePicker()
        Me.DTPickerKaufdatum = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkBerechnungImDepotNichtAktivieren = New System.Windows.Forms.CheckBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblAktienNummer = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Combo5 = New System.Windows.Forms.ComboBox()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.txtCourtage = New System.Windows.Forms.TextBox()
        Me.txtClearing = New System.Windows.Forms.TextBox()
        Me.txtProvision = New System.Windows.Forms.TextBox()
        Me.txtKaufLimit = New System.Windows.Forms.TextBox()
        Me.txtVerkaufsziel = New System.Windows.Forms.TextBox()
        Me.txtPauschalGebuehr = New System.Windows.Forms.TextBox()
        Me.txtAktuellerKurs = New System.Windows.Forms.TextBox()
        Me.txtKaufkurs = New System.Windows.Forms.TextBox()
        Me.txtAnzahl = New System.Windows.Forms.TextBox()
        Me.txtBank = New System.Windows.Forms.TextBox()
        Me.txtStopLimit = New System.Windows.Forms.TextBox()
        Me.panAktien = New System.Windows.Forms.Panel()
        Me.LvAktien = New System.Windows.Forms.ListView()
        Me.ChAktie = New System.Windows.Forms.ColumnHeader()
        Me.ChAnzahl = New System.Windows.Forms.ColumnHeader()
        Me.ChKaufdatum = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtWaehrung = New System.Windows.Forms.TextBox()
        Me.lbSplittingfaktor = New System.Windows.Forms.Label()
        Me.panMenueSuchen = New System.Windows.Forms.Panel()
        Me.cboSortierung = New System.Windows.Forms.ComboBox()
        Me.cboAktienart = New System.Windows.Forms.ComboBox()
        Me.cboDepotNummer = New System.Windows.Forms.ComboBox()
        Me.chkAktiveAuflisten = New System.Windows.Forms.CheckBox()
        Me.chkEoD = New System.Windows.Forms.CheckBox()
        Me.BtnAktienAuswahl = New System.Windows.Forms.Button()
        Me.TxtGesellschaft = New System.Windows.Forms.TextBox()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RtDepotverwaltung = New System.Windows.Forms.RibbonTab()
        Me.RpModul = New System.Windows.Forms.RibbonPanel()
        Me.RbModul = New System.Windows.Forms.RibbonButton()
        Me.RpEditieren = New System.Windows.Forms.RibbonPanel()
        Me.RbNeu = New System.Windows.Forms.RibbonButton()
        Me.RbHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.RbAendern = New System.Windows.Forms.RibbonButton()
        Me.RbLoeschen = New System.Windows.Forms.RibbonButton()
        Me.RpRefresh = New System.Windows.Forms.RibbonPanel()
        Me.RbRefresh = New System.Windows.Forms.RibbonButton()
        Me.RpAusgabe = New System.Windows.Forms.RibbonPanel()
        Me.RbDrucken = New System.Windows.Forms.RibbonButton()
        Me.RpAktionen = New System.Windows.Forms.RibbonPanel()
        Me.RbExportSpeichern = New System.Windows.Forms.RibbonButton()
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator()
        Me.RbWertentwicklung = New System.Windows.Forms.RibbonButton()
        Me.RbDepotuebersicht = New System.Windows.Forms.RibbonButton()
        Me.RpEinstellungen = New System.Windows.Forms.RibbonPanel()
        Me.RbEinstellungen = New System.Windows.Forms.RibbonButton()
        Me.RpHilfe = New System.Windows.Forms.RibbonPanel()
        Me.RbHilfe = New System.Windows.Forms.RibbonButton()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.PanDepotverwaltung = New System.Windows.Forms.Panel()
        Me.PanServiceMenue = New System.Windows.Forms.Panel()
        Me.BtnSchliessenSubmenue = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.BtnSubMenueEinstellungen = New System.Windows.Forms.Button()
        Me.BtnSubMenueDepotwertentwicklung = New System.Windows.Forms.Button()
        Me.BtnSubMenueTabelleInZwischenablage = New System.Windows.Forms.Button()
        Me.BtnSubMenueDauerauftraege = New System.Windows.Forms.Button()
        Me.BtnSubMenueImport = New System.Windows.Forms.Button()
        Me.BtnSubMenueSicherungExport = New System.Windows.Forms.Button()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = New System.Windows.Forms.ColumnHeader()
        Me.ChCode = New System.Windows.Forms.ColumnHeader()
        Me.ChProtokoll = New System.Windows.Forms.ColumnHeader()
        Me.TcPreise = New System.Windows.Forms.TabControl()
        Me.TpKaufpreise = New System.Windows.Forms.TabPage()
        Me.TpKursberechnungen = New System.Windows.Forms.TabPage()
        Me.TpVerkaufspreise = New System.Windows.Forms.TabPage()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.TimerUpdate_Darstellung = New System.Windows.Forms.Timer(Me.components)
        Me.panAktien.SuspendLayout()
        Me.panMenueSuchen.SuspendLayout()
        Me.PanDepotverwaltung.SuspendLayout()
        Me.PanServiceMenue.SuspendLayout()
        Me.TcPreise.SuspendLayout()
        Me.TpKaufpreise.SuspendLayout()
        Me.TpKursberechnungen.SuspendLayout()
        Me.TpVerkaufspreise.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4214
        '
        Me.Label4214.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label4214.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4214.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label4214, "Label4214")
        Me.Label4214.Name = "Label4214"
        Me.HelpProvider1.SetShowHelp(Me.Label4214, CType(resources.GetObject("Label4214.ShowHelp"), Boolean))
        '
        'Label429
        '
        Me.Label429.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label429.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label429.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label429, "Label429")
        Me.Label429.Name = "Label429"
        Me.HelpProvider1.SetShowHelp(Me.Label429, CType(resources.GetObject("Label429.ShowHelp"), Boolean))
        '
        'Label428
        '
        Me.Label428.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label428.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label428.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label428, "Label428")
        Me.Label428.Name = "Label428"
        Me.HelpProvider1.SetShowHelp(Me.Label428, CType(resources.GetObject("Label428.ShowHelp"), Boolean))
        '
        'Label427
        '
        Me.Label427.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label427.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label427.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label427, "Label427")
        Me.Label427.Name = "Label427"
        Me.HelpProvider1.SetShowHelp(Me.Label427, CType(resources.GetObject("Label427.ShowHelp"), Boolean))
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label4213
        '
        Me.Label4213.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label4213.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4213.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label4213, "Label4213")
        Me.Label4213.Name = "Label4213"
        Me.HelpProvider1.SetShowHelp(Me.Label4213, CType(resources.GetObject("Label4213.ShowHelp"), Boolean))
        '
        'Label4211
        '
        Me.Label4211.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label4211.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4211.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label4211, "Label4211")
        Me.Label4211.Name = "Label4211"
        Me.HelpProvider1.SetShowHelp(Me.Label4211, CType(resources.GetObject("Label4211.ShowHelp"), Boolean))
        '
        'Label4210
        '
        Me.Label4210.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label4210.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4210.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label4210, "Label4210")
        Me.Label4210.Name = "Label4210"
        Me.HelpProvider1.SetShowHelp(Me.Label4210, CType(resources.GetObject("Label4210.ShowHelp"), Boolean))
        '
        'Label426
        '
        Me.Label426.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label426.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label426.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label426, "Label426")
        Me.Label426.Name = "Label426"
        Me.HelpProvider1.SetShowHelp(Me.Label426, CType(resources.GetObject("Label426.ShowHelp"), Boolean))
        '
        'Label425
        '
        Me.Label425.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label425.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label425.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label425, "Label425")
        Me.Label425.Name = "Label425"
        Me.HelpProvider1.SetShowHelp(Me.Label425, CType(resources.GetObject("Label425.ShowHelp"), Boolean))
        '
        'Label424
        '
        Me.Label424.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label424.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label424.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label424, "Label424")
        Me.Label424.Name = "Label424"
        Me.HelpProvider1.SetShowHelp(Me.Label424, CType(resources.GetObject("Label424.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label4212
        '
        Me.Label4212.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label4212.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4212.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label4212, "Label4212")
        Me.Label4212.Name = "Label4212"
        Me.HelpProvider1.SetShowHelp(Me.Label4212, CType(resources.GetObject("Label4212.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'chkSpekulationsfristUeberschritten
        '
        resources.ApplyResources(Me.chkSpekulationsfristUeberschritten, "chkSpekulationsfristUeberschritten")
        Me.chkSpekulationsfristUeberschritten.BackColor = System.Drawing.Color.Transparent
        Me.chkSpekulationsfristUeberschritten.ForeColor = System.Drawing.Color.White
        Me.chkSpekulationsfristUeberschritten.Name = "chkSpekulationsfristUeberschritten"
        Me.HelpProvider1.SetShowHelp(Me.chkSpekulationsfristUeberschritten, CType(resources.GetObject("chkSpekulationsfristUeberschritten.ShowHelp"), Boolean))
        Me.chkSpekulationsfristUeberschritten.UseVisualStyleBackColor = False
        '
        'Label423
        '
        Me.Label423.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label423.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label423.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label423, "Label423")
        Me.Label423.Name = "Label423"
        Me.HelpProvider1.SetShowHelp(Me.Label423, CType(resources.GetObject("Label423.ShowHelp"), Boolean))
        '
        'Label422
        '
        Me.Label422.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label422.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label422.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label422, "Label422")
        Me.Label422.Name = "Label422"
        Me.HelpProvider1.SetShowHelp(Me.Label422, CType(resources.GetObject("Label422.ShowHelp"), Boolean))
        '
        'Label421
        '
        Me.Label421.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label421.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label421.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label421, "Label421")
        Me.Label421.Name = "Label421"
        Me.HelpProvider1.SetShowHelp(Me.Label421, CType(resources.GetObject("Label421.ShowHelp"), Boolean))
        '
        'Label420
        '
        Me.Label420.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label420.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label420.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label420, "Label420")
        Me.Label420.Name = "Label420"
        Me.HelpProvider1.SetShowHelp(Me.Label420, CType(resources.GetObject("Label420.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Text112
        '
        Me.Text112.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text112.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text112, "Text112")
        Me.Text112.Name = "Text112"
        Me.HelpProvider1.SetShowHelp(Me.Text112, CType(resources.GetObject("Text112.ShowHelp"), Boolean))
        '
        'Text111
        '
        Me.Text111.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text111.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text111, "Text111")
        Me.Text111.Name = "Text111"
        Me.HelpProvider1.SetShowHelp(Me.Text111, CType(resources.GetObject("Text111.ShowHelp"), Boolean))
        '
        'Text110
        '
        Me.Text110.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text110.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text110, "Text110")
        Me.Text110.Name = "Text110"
        Me.HelpProvider1.SetShowHelp(Me.Text110, CType(resources.GetObject("Text110.ShowHelp"), Boolean))
        '
        'Text19
        '
        Me.Text19.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text19.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text19, "Text19")
        Me.Text19.Name = "Text19"
        Me.HelpProvider1.SetShowHelp(Me.Text19, CType(resources.GetObject("Text19.ShowHelp"), Boolean))
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text2, "Text2")
        Me.Text2.Name = "Text2"
        Me.HelpProvider1.SetShowHelp(Me.Text2, CType(resources.GetObject("Text2.ShowHelp"), Boolean))
        '
        'chkWertIstVerkauft
        '
        resources.ApplyResources(Me.chkWertIstVerkauft, "chkWertIstVerkauft")
        Me.chkWertIstVerkauft.ForeColor = System.Drawing.Color.White
        Me.chkWertIstVerkauft.Name = "chkWertIstVerkauft"
        Me.HelpProvider1.SetShowHelp(Me.chkWertIstVerkauft, CType(resources.GetObject("chkWertIstVerkauft.ShowHelp"), Boolean))
        Me.chkWertIstVerkauft.UseVisualStyleBackColor = True
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.HelpProvider1.SetShowHelp(Me.DateTimePicker1, CType(resources.GetObject("DateTimePicker1.ShowHelp"), Boolean))
        '
        'btnVerkaufen
        '
        Me.btnVerkaufen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnVerkaufen, "btnVerkaufen")
        Me.btnVerkaufen.Name = "btnVerkaufen"
        Me.HelpProvider1.SetShowHelp(Me.btnVerkaufen, CType(resources.GetObject("btnVerkaufen.ShowHelp"), Boolean))
        Me.btnVerkaufen.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Transparent
        Me.Button19.Image = My.Resources.Resources._16rechner
        resources.ApplyResources(Me.Button19, "Button19")
        Me.Button19.Name = "Button19"
        Me.HelpProvider1.SetShowHelp(Me.Button19, CType(resources.GetObject("Button19.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button19, resources.GetString("Button19.ToolTip"))
        Me.Button19.UseVisualStyleBackColor = False
        '
        'btnService
        '
        resources.ApplyResources(Me.btnService, "btnService")
        Me.btnService.BackColor = System.Drawing.Color.Transparent
        Me.btnService.Image = My.Resources.Resources._16service
        Me.btnService.Name = "btnService"
        Me.HelpProvider1.SetShowHelp(Me.btnService, CType(resources.GetObject("btnService.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnService, resources.GetString("btnService.ToolTip"))
        Me.btnService.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'DTPickerGestern
        '
        Me.DTPickerGestern.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DTPickerGestern.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.DTPickerGestern, "DTPickerGestern")
        Me.DTPickerGestern.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickerGestern.Name = "DTPickerGestern"
        Me.HelpProvider1.SetShowHelp(Me.DTPickerGestern, CType(resources.GetObject("DTPickerGestern.ShowHelp"), Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'txtGesternKurs
        '
        Me.txtGesternKurs.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtGesternKurs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtGesternKurs, "txtGesternKurs")
        Me.txtGesternKurs.ForeColor = System.Drawing.Color.Yellow
        Me.txtGesternKurs.Name = "txtGesternKurs"
        Me.HelpProvider1.SetShowHelp(Me.txtGesternKurs, CType(resources.GetObject("txtGesternKurs.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'AktieKUERZEL
        '
        resources.ApplyResources(Me.AktieKUERZEL, "AktieKUERZEL")
        Me.AktieKUERZEL.BackColor = System.Drawing.Color.Transparent
        Me.AktieKUERZEL.ForeColor = System.Drawing.Color.White
        Me.AktieKUERZEL.Name = "AktieKUERZEL"
        Me.HelpProvider1.SetShowHelp(Me.AktieKUERZEL, CType(resources.GetObject("AktieKUERZEL.ShowHelp"), Boolean))
        '
        'AktieISIN
        '
        resources.ApplyResources(Me.AktieISIN, "AktieISIN")
        Me.AktieISIN.BackColor = System.Drawing.Color.Transparent
        Me.AktieISIN.ForeColor = System.Drawing.Color.White
        Me.AktieISIN.Name = "AktieISIN"
        Me.HelpProvider1.SetShowHelp(Me.AktieISIN, CType(resources.GetObject("AktieISIN.ShowHelp"), Boolean))
        '
        'AktieWKN
        '
        resources.ApplyResources(Me.AktieWKN, "AktieWKN")
        Me.AktieWKN.BackColor = System.Drawing.Color.Transparent
        Me.AktieWKN.ForeColor = System.Drawing.Color.White
        Me.AktieWKN.Name = "AktieWKN"
        Me.HelpProvider1.SetShowHelp(Me.AktieWKN, CType(resources.GetObject("AktieWKN.ShowHelp"), Boolean))
        '
        'DTPickerHeute
        '
        Me.DTPickerHeute.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DTPickerHeute.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DTPickerHeute.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPickerHeute, "DTPickerHeute")
        Me.DTPickerHeute.Name = "DTPickerHeute"
        Me.HelpProvider1.SetShowHelp(Me.DTPickerHeute, CType(resources.GetObject("DTPickerHeute.ShowHelp"), Boolean))
        '
        'DTPickerKaufdatum
        '
        Me.DTPickerKaufdatum.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DTPickerKaufdatum.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DTPickerKaufdatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPickerKaufdatum, "DTPickerKaufdatum")
        Me.DTPickerKaufdatum.Name = "DTPickerKaufdatum"
        Me.HelpProvider1.SetShowHelp(Me.DTPickerKaufdatum, CType(resources.GetObject("DTPickerKaufdatum.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'chkBerechnungImDepotNichtAktivieren
        '
        Me.chkBerechnungImDepotNichtAktivieren.BackColor = System.Drawing.Color.Transparent
        Me.chkBerechnungImDepotNichtAktivieren.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.chkBerechnungImDepotNichtAktivieren, "chkBerechnungImDepotNichtAktivieren")
        Me.chkBerechnungImDepotNichtAktivieren.Name = "chkBerechnungImDepotNichtAktivieren"
        Me.HelpProvider1.SetShowHelp(Me.chkBerechnungImDepotNichtAktivieren, CType(resources.GetObject("chkBerechnungImDepotNichtAktivieren.ShowHelp"), Boolean))
        Me.chkBerechnungImDepotNichtAktivieren.UseVisualStyleBackColor = False
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"), Boolean))
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"), Boolean))
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Name = "Label74"
        Me.HelpProvider1.SetShowHelp(Me.Label74, CType(resources.GetObject("Label74.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'lblAktienNummer
        '
        resources.ApplyResources(Me.lblAktienNummer, "lblAktienNummer")
        Me.lblAktienNummer.BackColor = System.Drawing.Color.Transparent
        Me.lblAktienNummer.ForeColor = System.Drawing.Color.White
        Me.lblAktienNummer.Name = "lblAktienNummer"
        Me.HelpProvider1.SetShowHelp(Me.lblAktienNummer, CType(resources.GetObject("lblAktienNummer.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.Image = My.Resources.Resources._16charts1
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        Me.HelpProvider1.SetShowHelp(Me.Button9, CType(resources.GetObject("Button9.ShowHelp"), Boolean))
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Combo5
        '
        Me.Combo5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo5, "Combo5")
        Me.Combo5.ForeColor = System.Drawing.Color.Yellow
        Me.Combo5.FormattingEnabled = True
        Me.Combo5.Name = "Combo5"
        Me.HelpProvider1.SetShowHelp(Me.Combo5, CType(resources.GetObject("Combo5.ShowHelp"), Boolean))
        '
        'Combo4
        '
        Me.Combo4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo4, "Combo4")
        Me.Combo4.ForeColor = System.Drawing.Color.Yellow
        Me.Combo4.FormattingEnabled = True
        Me.Combo4.Name = "Combo4"
        Me.HelpProvider1.SetShowHelp(Me.Combo4, CType(resources.GetObject("Combo4.ShowHelp"), Boolean))
        '
        'txtCourtage
        '
        Me.txtCourtage.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtCourtage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCourtage.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtCourtage, "txtCourtage")
        Me.txtCourtage.Name = "txtCourtage"
        Me.HelpProvider1.SetShowHelp(Me.txtCourtage, CType(resources.GetObject("txtCourtage.ShowHelp"), Boolean))
        '
        'txtClearing
        '
        Me.txtClearing.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtClearing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClearing.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtClearing, "txtClearing")
        Me.txtClearing.Name = "txtClearing"
        Me.HelpProvider1.SetShowHelp(Me.txtClearing, CType(resources.GetObject("txtClearing.ShowHelp"), Boolean))
        '
        'txtProvision
        '
        Me.txtProvision.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtProvision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProvision.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtProvision, "txtProvision")
        Me.txtProvision.Name = "txtProvision"
        Me.HelpProvider1.SetShowHelp(Me.txtProvision, CType(resources.GetObject("txtProvision.ShowHelp"), Boolean))
        '
        'txtKaufLimit
        '
        Me.txtKaufLimit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKaufLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKaufLimit.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKaufLimit, "txtKaufLimit")
        Me.txtKaufLimit.Name = "txtKaufLimit"
        Me.HelpProvider1.SetShowHelp(Me.txtKaufLimit, CType(resources.GetObject("txtKaufLimit.ShowHelp"), Boolean))
        '
        'txtVerkaufsziel
        '
        Me.txtVerkaufsziel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVerkaufsziel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerkaufsziel.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtVerkaufsziel, "txtVerkaufsziel")
        Me.txtVerkaufsziel.Name = "txtVerkaufsziel"
        Me.HelpProvider1.SetShowHelp(Me.txtVerkaufsziel, CType(resources.GetObject("txtVerkaufsziel.ShowHelp"), Boolean))
        '
        'txtPauschalGebuehr
        '
        Me.txtPauschalGebuehr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPauschalGebuehr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPauschalGebuehr.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPauschalGebuehr, "txtPauschalGebuehr")
        Me.txtPauschalGebuehr.Name = "txtPauschalGebuehr"
        Me.HelpProvider1.SetShowHelp(Me.txtPauschalGebuehr, CType(resources.GetObject("txtPauschalGebuehr.ShowHelp"), Boolean))
        '
        'txtAktuellerKurs
        '
        Me.txtAktuellerKurs.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAktuellerKurs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAktuellerKurs.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtAktuellerKurs, "txtAktuellerKurs")
        Me.txtAktuellerKurs.Name = "txtAktuellerKurs"
        Me.HelpProvider1.SetShowHelp(Me.txtAktuellerKurs, CType(resources.GetObject("txtAktuellerKurs.ShowHelp"), Boolean))
        '
        'txtKaufkurs
        '
        Me.txtKaufkurs.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKaufkurs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKaufkurs.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKaufkurs, "txtKaufkurs")
        Me.txtKaufkurs.Name = "txtKaufkurs"
        Me.HelpProvider1.SetShowHelp(Me.txtKaufkurs, CType(resources.GetObject("txtKaufkurs.ShowHelp"), Boolean))
        '
        'txtAnzahl
        '
        Me.txtAnzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAnzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnzahl.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtAnzahl, "txtAnzahl")
        Me.txtAnzahl.Name = "txtAnzahl"
        Me.HelpProvider1.SetShowHelp(Me.txtAnzahl, CType(resources.GetObject("txtAnzahl.ShowHelp"), Boolean))
        '
        'txtBank
        '
        Me.txtBank.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBank.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBank, "txtBank")
        Me.txtBank.Name = "txtBank"
        Me.HelpProvider1.SetShowHelp(Me.txtBank, CType(resources.GetObject("txtBank.ShowHelp"), Boolean))
        '
        'txtStopLimit
        '
        Me.txtStopLimit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtStopLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStopLimit.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtStopLimit, "txtStopLimit")
        Me.txtStopLimit.Name = "txtStopLimit"
        Me.HelpProvider1.SetShowHelp(Me.txtStopLimit, CType(resources.GetObject("txtStopLimit.ShowHelp"), Boolean))
        '
        'panAktien
        '
        resources.ApplyResources(Me.panAktien, "panAktien")
        Me.panAktien.Controls.Add(Me.LvAktien)
        Me.panAktien.Name = "panAktien"
        Me.HelpProvider1.SetShowHelp(Me.panAktien, CType(resources.GetObject("panAktien.ShowHelp"), Boolean))
        '
        'LvAktien
        '
        resources.ApplyResources(Me.LvAktien, "LvAktien")
        Me.LvAktien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAktien.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChAktie, Me.ChAnzahl, Me.ChKaufdatum, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader1, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35})
        Me.LvAktien.HideSelection = False
        Me.LvAktien.Name = "LvAktien"
        Me.LvAktien.ShowItemToolTips = True
        Me.LvAktien.UseCompatibleStateImageBehavior = False
        Me.LvAktien.View = System.Windows.Forms.View.Details
        '
        'ChAktie
        '
        resources.ApplyResources(Me.ChAktie, "ChAktie")
        '
        'ChAnzahl
        '
        resources.ApplyResources(Me.ChAnzahl, "ChAnzahl")
        '
        'ChKaufdatum
        '
        resources.ApplyResources(Me.ChKaufdatum, "ChKaufdatum")
        '
        'ColumnHeader21
        '
        resources.ApplyResources(Me.ColumnHeader21, "ColumnHeader21")
        '
        'ColumnHeader22
        '
        resources.ApplyResources(Me.ColumnHeader22, "ColumnHeader22")
        '
        'ColumnHeader23
        '
        resources.ApplyResources(Me.ColumnHeader23, "ColumnHeader23")
        '
        'ColumnHeader24
        '
        resources.ApplyResources(Me.ColumnHeader24, "ColumnHeader24")
        '
        'ColumnHeader25
        '
        resources.ApplyResources(Me.ColumnHeader25, "ColumnHeader25")
        '
        'ColumnHeader26
        '
        resources.ApplyResources(Me.ColumnHeader26, "ColumnHeader26")
        '
        'ColumnHeader27
        '
        resources.ApplyResources(Me.ColumnHeader27, "ColumnHeader27")
        '
        'ColumnHeader28
        '
        resources.ApplyResources(Me.ColumnHeader28, "ColumnHeader28")
        '
        'ColumnHeader29
        '
        resources.ApplyResources(Me.ColumnHeader29, "ColumnHeader29")
        '
        'ColumnHeader30
        '
        resources.ApplyResources(Me.ColumnHeader30, "ColumnHeader30")
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader31
        '
        resources.ApplyResources(Me.ColumnHeader31, "ColumnHeader31")
        '
        'ColumnHeader32
        '
        resources.ApplyResources(Me.ColumnHeader32, "ColumnHeader32")
        '
        'ColumnHeader33
        '
        resources.ApplyResources(Me.ColumnHeader33, "ColumnHeader33")
        '
        'ColumnHeader34
        '
        resources.ApplyResources(Me.ColumnHeader34, "ColumnHeader34")
        '
        'ColumnHeader35
        '
        resources.ApplyResources(Me.ColumnHeader35, "ColumnHeader35")
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'txtWaehrung
        '
        Me.txtWaehrung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtWaehrung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWaehrung.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtWaehrung, "txtWaehrung")
        Me.txtWaehrung.Name = "txtWaehrung"
        Me.HelpProvider1.SetShowHelp(Me.txtWaehrung, CType(resources.GetObject("txtWaehrung.ShowHelp"), Boolean))
        '
        'lbSplittingfaktor
        '
        resources.ApplyResources(Me.lbSplittingfaktor, "lbSplittingfaktor")
        Me.lbSplittingfaktor.BackColor = System.Drawing.Color.Transparent
        Me.lbSplittingfaktor.ForeColor = System.Drawing.Color.White
        Me.lbSplittingfaktor.Name = "lbSplittingfaktor"
        Me.HelpProvider1.SetShowHelp(Me.lbSplittingfaktor, CType(resources.GetObject("lbSplittingfaktor.ShowHelp"), Boolean))
        '
        'panMenueSuchen
        '
        resources.ApplyResources(Me.panMenueSuchen, "panMenueSuchen")
        Me.panMenueSuchen.BackColor = System.Drawing.Color.Transparent
        Me.panMenueSuchen.Controls.Add(Me.cboSortierung)
        Me.panMenueSuchen.Controls.Add(Me.cboAktienart)
        Me.panMenueSuchen.Controls.Add(Me.cboDepotNummer)
        Me.panMenueSuchen.Controls.Add(Me.chkAktiveAuflisten)
        Me.panMenueSuchen.Controls.Add(Me.chkEoD)
        Me.panMenueSuchen.Controls.Add(Me.btnService)
        Me.panMenueSuchen.Name = "panMenueSuchen"
        Me.HelpProvider1.SetShowHelp(Me.panMenueSuchen, CType(resources.GetObject("panMenueSuchen.ShowHelp"), Boolean))
        '
        'cboSortierung
        '
        resources.ApplyResources(Me.cboSortierung, "cboSortierung")
        Me.cboSortierung.FormattingEnabled = True
        Me.cboSortierung.Name = "cboSortierung"
        Me.HelpProvider1.SetShowHelp(Me.cboSortierung, CType(resources.GetObject("cboSortierung.ShowHelp"), Boolean))
        '
        'cboAktienart
        '
        resources.ApplyResources(Me.cboAktienart, "cboAktienart")
        Me.cboAktienart.FormattingEnabled = True
        Me.cboAktienart.Name = "cboAktienart"
        Me.HelpProvider1.SetShowHelp(Me.cboAktienart, CType(resources.GetObject("cboAktienart.ShowHelp"), Boolean))
        '
        'cboDepotNummer
        '
        resources.ApplyResources(Me.cboDepotNummer, "cboDepotNummer")
        Me.cboDepotNummer.FormattingEnabled = True
        Me.cboDepotNummer.Name = "cboDepotNummer"
        '
        'chkAktiveAuflisten
        '
        resources.ApplyResources(Me.chkAktiveAuflisten, "chkAktiveAuflisten")
        Me.chkAktiveAuflisten.Name = "chkAktiveAuflisten"
        Me.HelpProvider1.SetShowHelp(Me.chkAktiveAuflisten, CType(resources.GetObject("chkAktiveAuflisten.ShowHelp"), Boolean))
        Me.chkAktiveAuflisten.UseVisualStyleBackColor = True
        '
        'chkEoD
        '
        resources.ApplyResources(Me.chkEoD, "chkEoD")
        Me.chkEoD.Name = "chkEoD"
        Me.HelpProvider1.SetShowHelp(Me.chkEoD, CType(resources.GetObject("chkEoD.ShowHelp"), Boolean))
        Me.chkEoD.UseVisualStyleBackColor = True
        '
        'BtnAktienAuswahl
        '
        Me.BtnAktienAuswahl.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAktienAuswahl, "BtnAktienAuswahl")
        Me.BtnAktienAuswahl.Name = "BtnAktienAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.BtnAktienAuswahl, CType(resources.GetObject("BtnAktienAuswahl.ShowHelp"), Boolean))
        Me.BtnAktienAuswahl.UseVisualStyleBackColor = False
        '
        'TxtGesellschaft
        '
        Me.TxtGesellschaft.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtGesellschaft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtGesellschaft, "TxtGesellschaft")
        Me.TxtGesellschaft.ForeColor = System.Drawing.Color.Yellow
        Me.TxtGesellschaft.Name = "TxtGesellschaft"
        Me.HelpProvider1.SetShowHelp(Me.TxtGesellschaft, CType(resources.GetObject("TxtGesellschaft.ShowHelp"), Boolean))
        '
        'Ribbon1
        '
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        CType(Me.Ribbon1.OrbDropDown, System.Windows.Forms.RibbonOrbDropDown).BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RtDepotverwaltung)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Green
        '
        'RtDepotverwaltung
        '
        Me.RtDepotverwaltung.Panels.Add(Me.RpModul)
        Me.RtDepotverwaltung.Panels.Add(Me.RpEditieren)
        Me.RtDepotverwaltung.Panels.Add(Me.RpRefresh)
        Me.RtDepotverwaltung.Panels.Add(Me.RpAusgabe)
        Me.RtDepotverwaltung.Panels.Add(Me.RpAktionen)
        Me.RtDepotverwaltung.Panels.Add(Me.RpEinstellungen)
        Me.RtDepotverwaltung.Panels.Add(Me.RpHilfe)
        resources.ApplyResources(Me.RtDepotverwaltung, "RtDepotverwaltung")
        '
        'RpModul
        '
        Me.RpModul.Items.Add(Me.RbModul)
        resources.ApplyResources(Me.RpModul, "RpModul")
        '
        'RbModul
        '
        Me.RbModul.Image = My.Resources.Resources.btnZurueck48
        Me.RbModul.SmallImage = CType(resources.GetObject("RbModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbModul, "RbModul")
        '
        'RpEditieren
        '
        Me.RpEditieren.Items.Add(Me.RbNeu)
        Me.RpEditieren.Items.Add(Me.RbHinzufuegen)
        Me.RpEditieren.Items.Add(Me.RbAendern)
        Me.RpEditieren.Items.Add(Me.RbLoeschen)
        resources.ApplyResources(Me.RpEditieren, "RpEditieren")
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
        'RpRefresh
        '
        Me.RpRefresh.Items.Add(Me.RbRefresh)
        resources.ApplyResources(Me.RpRefresh, "RpRefresh")
        '
        'RbRefresh
        '
        Me.RbRefresh.Image = My.Resources.Resources.btnRefresh481
        Me.RbRefresh.SmallImage = CType(resources.GetObject("RbRefresh.SmallImage"), System.Drawing.Image)
        '
        'RpAusgabe
        '
        Me.RpAusgabe.Items.Add(Me.RbDrucken)
        resources.ApplyResources(Me.RpAusgabe, "RpAusgabe")
        '
        'RbDrucken
        '
        Me.RbDrucken.Image = My.Resources.Resources.btnDrucken48
        Me.RbDrucken.SmallImage = CType(resources.GetObject("RbDrucken.SmallImage"), System.Drawing.Image)
        '
        'RpAktionen
        '
        Me.RpAktionen.Items.Add(Me.RbExportSpeichern)
        Me.RpAktionen.Items.Add(Me.RibbonSeparator1)
        Me.RpAktionen.Items.Add(Me.RbWertentwicklung)
        Me.RpAktionen.Items.Add(Me.RbDepotuebersicht)
        resources.ApplyResources(Me.RpAktionen, "RpAktionen")
        '
        'RbExportSpeichern
        '
        Me.RbExportSpeichern.Image = My.Resources.Resources._16karrow_forward
        Me.RbExportSpeichern.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbExportSpeichern.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbExportSpeichern, "RbExportSpeichern")
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        '
        'RbWertentwicklung
        '
        Me.RbWertentwicklung.Image = My.Resources.Resources._16karrow_forward
        Me.RbWertentwicklung.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbWertentwicklung.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbWertentwicklung, "RbWertentwicklung")
        '
        'RbDepotuebersicht
        '
        Me.RbDepotuebersicht.Image = My.Resources.Resources._16karrow_forward
        Me.RbDepotuebersicht.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbDepotuebersicht.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbDepotuebersicht, "RbDepotuebersicht")
        '
        'RpEinstellungen
        '
        Me.RpEinstellungen.Items.Add(Me.RbEinstellungen)
        resources.ApplyResources(Me.RpEinstellungen, "RpEinstellungen")
        '
        'RbEinstellungen
        '
        Me.RbEinstellungen.Image = My.Resources.Resources.btnEinstellungen48
        Me.RbEinstellungen.SmallImage = CType(resources.GetObject("RbEinstellungen.SmallImage"), System.Drawing.Image)
        '
        'RpHilfe
        '
        Me.RpHilfe.Items.Add(Me.RbHilfe)
        Me.RpHilfe.Items.Add(Me.RbAssistent)
        resources.ApplyResources(Me.RpHilfe, "RpHilfe")
        '
        'RbHilfe
        '
        Me.RbHilfe.Image = My.Resources.Resources.btnHilfe48
        Me.RbHilfe.SmallImage = CType(resources.GetObject("RbHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbHilfe, "RbHilfe")
        '
        'RbAssistent
        '
        Me.RbAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.RbAssistent.SmallImage = CType(resources.GetObject("RbAssistent.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAssistent, "RbAssistent")
        '
        'PanDepotverwaltung
        '
        resources.ApplyResources(Me.PanDepotverwaltung, "PanDepotverwaltung")
        Me.PanDepotverwaltung.BackColor = System.Drawing.Color.Transparent
        Me.PanDepotverwaltung.Controls.Add(Me.PanServiceMenue)
        Me.PanDepotverwaltung.Controls.Add(Me.LvProtokoll)
        Me.PanDepotverwaltung.Controls.Add(Me.panMenueSuchen)
        Me.PanDepotverwaltung.Controls.Add(Me.TcPreise)
        Me.PanDepotverwaltung.Controls.Add(Me.panAktien)
        Me.PanDepotverwaltung.Controls.Add(Me.lbFehler)
        Me.PanDepotverwaltung.Name = "PanDepotverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.PanDepotverwaltung, CType(resources.GetObject("PanDepotverwaltung.ShowHelp"), Boolean))
        '
        'PanServiceMenue
        '
        resources.ApplyResources(Me.PanServiceMenue, "PanServiceMenue")
        Me.PanServiceMenue.Controls.Add(Me.BtnSchliessenSubmenue)
        Me.PanServiceMenue.Controls.Add(Me.Label40)
        Me.PanServiceMenue.Controls.Add(Me.BtnSubMenueEinstellungen)
        Me.PanServiceMenue.Controls.Add(Me.BtnSubMenueDepotwertentwicklung)
        Me.PanServiceMenue.Controls.Add(Me.BtnSubMenueTabelleInZwischenablage)
        Me.PanServiceMenue.Controls.Add(Me.BtnSubMenueDauerauftraege)
        Me.PanServiceMenue.Controls.Add(Me.BtnSubMenueImport)
        Me.PanServiceMenue.Controls.Add(Me.BtnSubMenueSicherungExport)
        Me.PanServiceMenue.Name = "PanServiceMenue"
        '
        'BtnSchliessenSubmenue
        '
        Me.BtnSchliessenSubmenue.BackColor = System.Drawing.Color.Transparent
        Me.BtnSchliessenSubmenue.Image = My.Resources.Resources.btnFensterSchliessen
        resources.ApplyResources(Me.BtnSchliessenSubmenue, "BtnSchliessenSubmenue")
        Me.BtnSchliessenSubmenue.Name = "BtnSchliessenSubmenue"
        Me.HelpProvider1.SetShowHelp(Me.BtnSchliessenSubmenue, CType(resources.GetObject("BtnSchliessenSubmenue.ShowHelp"), Boolean))
        Me.BtnSchliessenSubmenue.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label40.Name = "Label40"
        '
        'BtnSubMenueEinstellungen
        '
        resources.ApplyResources(Me.BtnSubMenueEinstellungen, "BtnSubMenueEinstellungen")
        Me.BtnSubMenueEinstellungen.Name = "BtnSubMenueEinstellungen"
        Me.HelpProvider1.SetShowHelp(Me.BtnSubMenueEinstellungen, CType(resources.GetObject("BtnSubMenueEinstellungen.ShowHelp"), Boolean))
        Me.BtnSubMenueEinstellungen.UseVisualStyleBackColor = True
        '
        'BtnSubMenueDepotwertentwicklung
        '
        resources.ApplyResources(Me.BtnSubMenueDepotwertentwicklung, "BtnSubMenueDepotwertentwicklung")
        Me.BtnSubMenueDepotwertentwicklung.Name = "BtnSubMenueDepotwertentwicklung"
        Me.HelpProvider1.SetShowHelp(Me.BtnSubMenueDepotwertentwicklung, CType(resources.GetObject("BtnSubMenueDepotwertentwicklung.ShowHelp"), Boolean))
        Me.BtnSubMenueDepotwertentwicklung.UseVisualStyleBackColor = True
        '
        'BtnSubMenueTabelleInZwischenablage
        '
        resources.ApplyResources(Me.BtnSubMenueTabelleInZwischenablage, "BtnSubMenueTabelleInZwischenablage")
        Me.BtnSubMenueTabelleInZwischenablage.Name = "BtnSubMenueTabelleInZwischenablage"
        Me.HelpProvider1.SetShowHelp(Me.BtnSubMenueTabelleInZwischenablage, CType(resources.GetObject("BtnSubMenueTabelleInZwischenablage.ShowHelp"), Boolean))
        Me.BtnSubMenueTabelleInZwischenablage.UseVisualStyleBackColor = True
        '
        'BtnSubMenueDauerauftraege
        '
        resources.ApplyResources(Me.BtnSubMenueDauerauftraege, "BtnSubMenueDauerauftraege")
        Me.BtnSubMenueDauerauftraege.Name = "BtnSubMenueDauerauftraege"
        Me.HelpProvider1.SetShowHelp(Me.BtnSubMenueDauerauftraege, CType(resources.GetObject("BtnSubMenueDauerauftraege.ShowHelp"), Boolean))
        Me.BtnSubMenueDauerauftraege.UseVisualStyleBackColor = True
        '
        'BtnSubMenueImport
        '
        resources.ApplyResources(Me.BtnSubMenueImport, "BtnSubMenueImport")
        Me.BtnSubMenueImport.Name = "BtnSubMenueImport"
        Me.HelpProvider1.SetShowHelp(Me.BtnSubMenueImport, CType(resources.GetObject("BtnSubMenueImport.ShowHelp"), Boolean))
        Me.BtnSubMenueImport.UseVisualStyleBackColor = True
        '
        'BtnSubMenueSicherungExport
        '
        resources.ApplyResources(Me.BtnSubMenueSicherungExport, "BtnSubMenueSicherungExport")
        Me.BtnSubMenueSicherungExport.Name = "BtnSubMenueSicherungExport"
        Me.BtnSubMenueSicherungExport.UseVisualStyleBackColor = True
        '
        'LvProtokoll
        '
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.ForeColor = System.Drawing.Color.White
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.HideSelection = False
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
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
        'TcPreise
        '
        resources.ApplyResources(Me.TcPreise, "TcPreise")
        Me.TcPreise.Controls.Add(Me.TpKaufpreise)
        Me.TcPreise.Controls.Add(Me.TpKursberechnungen)
        Me.TcPreise.Controls.Add(Me.TpVerkaufspreise)
        Me.TcPreise.Name = "TcPreise"
        Me.TcPreise.SelectedIndex = 0
        '
        'TpKaufpreise
        '
        Me.TpKaufpreise.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpKaufpreise.Controls.Add(Me.TxtGesellschaft)
        Me.TpKaufpreise.Controls.Add(Me.BtnAktienAuswahl)
        Me.TpKaufpreise.Controls.Add(Me.lbSplittingfaktor)
        Me.TpKaufpreise.Controls.Add(Me.Label39)
        Me.TpKaufpreise.Controls.Add(Me.txtWaehrung)
        Me.TpKaufpreise.Controls.Add(Me.DTPickerGestern)
        Me.TpKaufpreise.Controls.Add(Me.Label38)
        Me.TpKaufpreise.Controls.Add(Me.txtGesternKurs)
        Me.TpKaufpreise.Controls.Add(Me.Label37)
        Me.TpKaufpreise.Controls.Add(Me.AktieKUERZEL)
        Me.TpKaufpreise.Controls.Add(Me.AktieISIN)
        Me.TpKaufpreise.Controls.Add(Me.AktieWKN)
        Me.TpKaufpreise.Controls.Add(Me.Button19)
        Me.TpKaufpreise.Controls.Add(Me.DTPickerHeute)
        Me.TpKaufpreise.Controls.Add(Me.DTPickerKaufdatum)
        Me.TpKaufpreise.Controls.Add(Me.Label19)
        Me.TpKaufpreise.Controls.Add(Me.Label8)
        Me.TpKaufpreise.Controls.Add(Me.chkBerechnungImDepotNichtAktivieren)
        Me.TpKaufpreise.Controls.Add(Me.Label70)
        Me.TpKaufpreise.Controls.Add(Me.Label67)
        Me.TpKaufpreise.Controls.Add(Me.Label74)
        Me.TpKaufpreise.Controls.Add(Me.Label11)
        Me.TpKaufpreise.Controls.Add(Me.lblAktienNummer)
        Me.TpKaufpreise.Controls.Add(Me.Label21)
        Me.TpKaufpreise.Controls.Add(Me.Label22)
        Me.TpKaufpreise.Controls.Add(Me.Label24)
        Me.TpKaufpreise.Controls.Add(Me.Label25)
        Me.TpKaufpreise.Controls.Add(Me.Label26)
        Me.TpKaufpreise.Controls.Add(Me.Label6)
        Me.TpKaufpreise.Controls.Add(Me.Label4)
        Me.TpKaufpreise.Controls.Add(Me.Label7)
        Me.TpKaufpreise.Controls.Add(Me.Label3)
        Me.TpKaufpreise.Controls.Add(Me.Label10)
        Me.TpKaufpreise.Controls.Add(Me.Button9)
        Me.TpKaufpreise.Controls.Add(Me.Combo5)
        Me.TpKaufpreise.Controls.Add(Me.Combo4)
        Me.TpKaufpreise.Controls.Add(Me.txtCourtage)
        Me.TpKaufpreise.Controls.Add(Me.txtClearing)
        Me.TpKaufpreise.Controls.Add(Me.txtProvision)
        Me.TpKaufpreise.Controls.Add(Me.txtKaufLimit)
        Me.TpKaufpreise.Controls.Add(Me.txtVerkaufsziel)
        Me.TpKaufpreise.Controls.Add(Me.txtPauschalGebuehr)
        Me.TpKaufpreise.Controls.Add(Me.txtAktuellerKurs)
        Me.TpKaufpreise.Controls.Add(Me.txtKaufkurs)
        Me.TpKaufpreise.Controls.Add(Me.txtAnzahl)
        Me.TpKaufpreise.Controls.Add(Me.txtBank)
        Me.TpKaufpreise.Controls.Add(Me.txtStopLimit)
        resources.ApplyResources(Me.TpKaufpreise, "TpKaufpreise")
        Me.TpKaufpreise.Name = "TpKaufpreise"
        '
        'TpKursberechnungen
        '
        Me.TpKursberechnungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpKursberechnungen.Controls.Add(Me.Label4214)
        Me.PanDepotverwaltung.Controls.Add(Me.Label1)
        Me.TpKursberechnungen.Controls.Add(Me.Label429)
        Me.panMenueSuchen.Controls.Add(Me.Label2)
        Me.TpKursberechnungen.Controls.Add(Me.Label428)
        Me.panMenueSuchen.Controls.Add(Me.Label5)
        Me.TpKursberechnungen.Controls.Add(Me.Label427)
        Me.panMenueSuchen.Controls.Add(Me.Label9)
        Me.TpKursberechnungen.Controls.Add(Me.Label29)
        Me.TpKursberechnungen.Controls.Add(Me.Label12)
        Me.TpKursberechnungen.Controls.Add(Me.Label28)
        Me.TpKursberechnungen.Controls.Add(Me.Label13)
        Me.TpKursberechnungen.Controls.Add(Me.Label27)
        Me.TpKursberechnungen.Controls.Add(Me.Label420)
        Me.TpKursberechnungen.Controls.Add(Me.Label23)
        Me.TpKursberechnungen.Controls.Add(Me.Label421)
        Me.TpKursberechnungen.Controls.Add(Me.Label4213)
        Me.TpKursberechnungen.Controls.Add(Me.Label422)
        Me.TpKursberechnungen.Controls.Add(Me.Label4211)
        Me.TpKursberechnungen.Controls.Add(Me.Label423)
        Me.TpKursberechnungen.Controls.Add(Me.Label4210)
        Me.TpKursberechnungen.Controls.Add(Me.chkSpekulationsfristUeberschritten)
        Me.TpKursberechnungen.Controls.Add(Me.Label426)
        Me.TpKursberechnungen.Controls.Add(Me.Label14)
        Me.TpKursberechnungen.Controls.Add(Me.Label425)
        Me.TpKursberechnungen.Controls.Add(Me.Label4212)
        Me.TpKursberechnungen.Controls.Add(Me.Label424)
        Me.TpKursberechnungen.Controls.Add(Me.Label15)
        Me.TpKursberechnungen.Controls.Add(Me.Label20)
        Me.TpKursberechnungen.Controls.Add(Me.Label16)
        Me.TpKursberechnungen.Controls.Add(Me.Label18)
        Me.TpKursberechnungen.Controls.Add(Me.Label17)
        resources.ApplyResources(Me.TpKursberechnungen, "TpKursberechnungen")
        Me.TpKursberechnungen.Name = "TpKursberechnungen"
        '
        'TpVerkaufspreise
        '
        Me.TpVerkaufspreise.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpVerkaufspreise.Controls.Add(Me.Text112)
        Me.TpVerkaufspreise.Controls.Add(Me.btnVerkaufen)
        Me.TpVerkaufspreise.Controls.Add(Me.Text111)
        Me.TpVerkaufspreise.Controls.Add(Me.DateTimePicker1)
        Me.TpVerkaufspreise.Controls.Add(Me.Text110)
        Me.TpVerkaufspreise.Controls.Add(Me.Label30)
        Me.TpVerkaufspreise.Controls.Add(Me.Text19)
        Me.TpVerkaufspreise.Controls.Add(Me.Label31)
        Me.TpVerkaufspreise.Controls.Add(Me.Label36)
        Me.TpVerkaufspreise.Controls.Add(Me.chkWertIstVerkauft)
        Me.TpVerkaufspreise.Controls.Add(Me.Label35)
        Me.TpVerkaufspreise.Controls.Add(Me.Text2)
        Me.TpVerkaufspreise.Controls.Add(Me.Label34)
        Me.TpVerkaufspreise.Controls.Add(Me.Label32)
        Me.TpVerkaufspreise.Controls.Add(Me.Label33)
        resources.ApplyResources(Me.TpVerkaufspreise, "TpVerkaufspreise")
        Me.TpVerkaufspreise.Name = "TpVerkaufspreise"
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'TimerUpdate_Darstellung
        '
        Me.TimerUpdate_Darstellung.Interval = 60000
        '
        'Aktien_Depot
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanDepotverwaltung)
        Me.Name = "Aktien_Depot"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panAktien.ResumeLayout(False)
        Me.panMenueSuchen.ResumeLayout(False)
        Me.panMenueSuchen.PerformLayout()
        Me.PanDepotverwaltung.ResumeLayout(False)
        Me.PanServiceMenue.ResumeLayout(False)
        Me.TcPreise.ResumeLayout(False)
        Me.TpKaufpreise.ResumeLayout(False)
        Me.TpKaufpreise.PerformLayout()
        Me.TpKursberechnungen.ResumeLayout(False)
        Me.TpKursberechnungen.PerformLayout()
        Me.TpVerkaufspreise.ResumeLayout(False)
        Me.TpVerkaufspreise.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
