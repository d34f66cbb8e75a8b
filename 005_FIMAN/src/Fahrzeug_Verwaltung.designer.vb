Partial Class Fahrzeug_Verwaltung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.txtSuchen = New System.Windows.Forms.TextBox()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.SuchenRefresh = New System.Windows.Forms.Button()
        Me.cboJahr = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.LvFahrzeuge = New System.Windows.Forms.ListBox()
        Me.PanStammdaten = New System.Windows.Forms.Panel()
        Me.VSTab1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LblPfad = New System.Windows.Forms.Label()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnDokumentAnsehen = New System.Windows.Forms.Button()
        Me.BtnDokumentSave = New System.Windows.Forms.Button()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.TxtBeschreibung = New System.Windows.Forms.TextBox()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTitel = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboWaehrungStammdaten = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBemerkung = New System.Windows.Forms.RichTextBox()
        Me.btnAdresse = New System.Windows.Forms.Button()
        Me.txtArtFahrzeug = New System.Windows.Forms.TextBox()
        Me.dtpKaufdaum = New System.Windows.Forms.DateTimePicker()
        Me.txtNameFahrzeug = New System.Windows.Forms.TextBox()
        Me.txtHaendler = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblWaehrungStammdaten = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtKaufsumme = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtProvision = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtGesamteKaufsumme = New System.Windows.Forms.TextBox()
        Me.PanBerichte = New System.Windows.Forms.Panel()
        Me.TextBe = New System.Windows.Forms.TextBox()
        Me.DTPickerBe1 = New System.Windows.Forms.DateTimePicker()
        Me.RichTextBoxBe = New System.Windows.Forms.RichTextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.LvBerichte = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanZaehler = New System.Windows.Forms.Panel()
        Me.DtpZaehlerDatumAblesung = New System.Windows.Forms.DateTimePicker()
        Me.TxtZaehlerAnmerkungen = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerStandNeu = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerNummer = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerStandAlt = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerEinheit = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerBeschreibung = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.LvZaehler = New System.Windows.Forms.ListView()
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader35 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanUebersicht = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblUebersichtUeberUnterdeckung = New System.Windows.Forms.Label()
        Me.LblUebersichtAusgabenGesamt = New System.Windows.Forms.Label()
        Me.LblUebersichtEinnahmenGesamt = New System.Windows.Forms.Label()
        Me.LblUebersichtEinnahmenJahr = New System.Windows.Forms.Label()
        Me.LblUebersichtAusgabenJahr = New System.Windows.Forms.Label()
        Me.LblUebersichtUeberUnterdeckungJahr = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.PanAnschaffung = New System.Windows.Forms.Panel()
        Me.cboWaehrungAnschaffungen = New System.Windows.Forms.ComboBox()
        Me.lblJahr_Anschaffungen = New System.Windows.Forms.Label()
        Me.lblSummeAnschaffungen = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnAdresseAnschaffung = New System.Windows.Forms.Button()
        Me.TxtAnschaffungAdresse = New System.Windows.Forms.TextBox()
        Me.TxtAnschaffungVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.TxtAnschaffungGezahlteVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.TxtAnschaffungRueckstandVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.TxtAnschaffungAnmerkungen = New System.Windows.Forms.TextBox()
        Me.DtpAnschaffungDatumForderung = New System.Windows.Forms.DateTimePicker()
        Me.DtpAnschaffungDatumZahlungsausgang = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LvAnschaffungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label41 = New System.Windows.Forms.Label()
        Me.PanEinnahmen = New System.Windows.Forms.Panel()
        Me.CboWaehrungEinnahmen = New System.Windows.Forms.ComboBox()
        Me.lblJahr_Einnahmen = New System.Windows.Forms.Label()
        Me.lblSummeEinnahmen = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.LvEinnahmen = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DtpEinnahmenZahlungseingang = New System.Windows.Forms.DateTimePicker()
        Me.DtpEinnahmenForderung = New System.Windows.Forms.DateTimePicker()
        Me.BtnAdresseEinnahmen = New System.Windows.Forms.Button()
        Me.TxtEinnahmenAnmerkungen = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenRueckstand = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenEingang = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenForderung = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenAdresse = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.PanAusgabe = New System.Windows.Forms.Panel()
        Me.CboWaehrungAusgaben = New System.Windows.Forms.ComboBox()
        Me.lblJahr_Ausgaben = New System.Windows.Forms.Label()
        Me.lblSummeAusgaben = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.BtnAdresseAusgabe = New System.Windows.Forms.Button()
        Me.DtpAusgabeForderung = New System.Windows.Forms.DateTimePicker()
        Me.DtpAusgabeZahlungsausgang = New System.Windows.Forms.DateTimePicker()
        Me.TxtAusgabeAdresse = New System.Windows.Forms.TextBox()
        Me.TxtAusgabeVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.TxtAusgabeAnmerkungen = New System.Windows.Forms.TextBox()
        Me.TxtAusgabeGezahlteVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.TxtAusgabeRueckstandVerbindlichkeiten = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LvAusgaben = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanStammdaten.SuspendLayout()
        Me.VSTab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanBerichte.SuspendLayout()
        Me.PanZaehler.SuspendLayout()
        Me.PanUebersicht.SuspendLayout()
        Me.PanAnschaffung.SuspendLayout()
        Me.PanEinnahmen.SuspendLayout()
        Me.PanAusgabe.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SplitContainer1.MinimumSize = New System.Drawing.Size(0, 90)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbFehler)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtSuchen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblTitel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.SuchenRefresh)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboJahr)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label47)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LvFahrzeuge)
        Me.SplitContainer1.Panel1MinSize = 70
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanStammdaten)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanBerichte)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanZaehler)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanUebersicht)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanAnschaffung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanEinnahmen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanAusgabe)
        Me.SplitContainer1.Size = New System.Drawing.Size(1554, 864)
        Me.SplitContainer1.SplitterDistance = 142
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 85
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        Me.lbFehler.ItemHeight = 20
        Me.lbFehler.Location = New System.Drawing.Point(604, 8)
        Me.lbFehler.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lbFehler.Name = "lbFehler"
        Me.lbFehler.Size = New System.Drawing.Size(178, 144)
        Me.lbFehler.TabIndex = 86
        Me.lbFehler.Visible = False
        '
        'txtSuchen
        '
        Me.txtSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuchen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSuchen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuchen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.txtSuchen.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtSuchen.Location = New System.Drawing.Point(784, 8)
        Me.txtSuchen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtSuchen.Name = "txtSuchen"
        Me.HelpProvider1.SetShowHelp(Me.txtSuchen, True)
        Me.txtSuchen.Size = New System.Drawing.Size(394, 33)
        Me.txtSuchen.TabIndex = 109
        Me.txtSuchen.Tag = "Suchen"
        Me.txtSuchen.Visible = False
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.Font = New System.Drawing.Font("Segoe UI Light", 22.0!)
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitel.Location = New System.Drawing.Point(0, 0)
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(413, 60)
        Me.lblTitel.TabIndex = 107
        Me.lblTitel.Text = "Fuhrpark-Verwaltung"
        '
        'SuchenRefresh
        '
        Me.SuchenRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SuchenRefresh.BackColor = System.Drawing.Color.Transparent
        Me.SuchenRefresh.Image = My.Resources.Resources._16refresh
        Me.SuchenRefresh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SuchenRefresh.Location = New System.Drawing.Point(1509, 6)
        Me.SuchenRefresh.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SuchenRefresh.Name = "SuchenRefresh"
        Me.SuchenRefresh.Size = New System.Drawing.Size(36, 37)
        Me.SuchenRefresh.TabIndex = 85
        Me.SuchenRefresh.UseVisualStyleBackColor = False
        Me.SuchenRefresh.Visible = False
        '
        'cboJahr
        '
        Me.cboJahr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboJahr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboJahr.ForeColor = System.Drawing.Color.Yellow
        Me.cboJahr.FormattingEnabled = True
        Me.cboJahr.Location = New System.Drawing.Point(1329, 8)
        Me.cboJahr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboJahr.Name = "cboJahr"
        Me.cboJahr.Size = New System.Drawing.Size(180, 28)
        Me.cboJahr.TabIndex = 3
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(1182, 15)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(147, 20)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "Berechnungen für "
        '
        'LvFahrzeuge
        '
        Me.LvFahrzeuge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvFahrzeuge.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvFahrzeuge.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LvFahrzeuge.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LvFahrzeuge.ForeColor = System.Drawing.Color.Yellow
        Me.LvFahrzeuge.FormattingEnabled = True
        Me.LvFahrzeuge.ItemHeight = 29
        Me.LvFahrzeuge.Location = New System.Drawing.Point(0, 69)
        Me.LvFahrzeuge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LvFahrzeuge.Name = "LvFahrzeuge"
        Me.LvFahrzeuge.Size = New System.Drawing.Size(1554, 73)
        Me.LvFahrzeuge.TabIndex = 2
        '
        'PanStammdaten
        '
        Me.PanStammdaten.Controls.Add(Me.VSTab1)
        Me.PanStammdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanStammdaten.Location = New System.Drawing.Point(0, 0)
        Me.PanStammdaten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanStammdaten.Name = "PanStammdaten"
        Me.PanStammdaten.Size = New System.Drawing.Size(1554, 716)
        Me.PanStammdaten.TabIndex = 79
        '
        'VSTab1
        '
        Me.VSTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VSTab1.Controls.Add(Me.TabPage1)
        Me.VSTab1.Location = New System.Drawing.Point(0, 0)
        Me.VSTab1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.VSTab1.Name = "VSTab1"
        Me.VSTab1.SelectedIndex = 0
        Me.VSTab1.Size = New System.Drawing.Size(1554, 716)
        Me.VSTab1.TabIndex = 64
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.LblPfad)
        Me.TabPage1.Controls.Add(Me.LvProtokoll)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.BtnDokumentAnsehen)
        Me.TabPage1.Controls.Add(Me.BtnDokumentSave)
        Me.TabPage1.Controls.Add(Me.BtnLink)
        Me.TabPage1.Controls.Add(Me.TxtBeschreibung)
        Me.TabPage1.Controls.Add(Me.TxtLink)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtTitel)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.lblWaehrungStammdaten)
        Me.TabPage1.Controls.Add(Me.cboWaehrungStammdaten)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtBemerkung)
        Me.TabPage1.Controls.Add(Me.btnAdresse)
        Me.TabPage1.Controls.Add(Me.txtArtFahrzeug)
        Me.TabPage1.Controls.Add(Me.dtpKaufdaum)
        Me.TabPage1.Controls.Add(Me.txtNameFahrzeug)
        Me.TabPage1.Controls.Add(Me.txtHaendler)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtKaufsumme)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtProvision)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtGesamteKaufsumme)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage1.Size = New System.Drawing.Size(1549, 688)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Fahrzeug"
        '
        'LblPfad
        '
        Me.LblPfad.AutoSize = True
        Me.LblPfad.BackColor = System.Drawing.Color.Transparent
        Me.LblPfad.ForeColor = System.Drawing.Color.White
        Me.LblPfad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblPfad.Location = New System.Drawing.Point(984, 285)
        Me.LblPfad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPfad.Name = "LblPfad"
        Me.HelpProvider1.SetShowHelp(Me.LblPfad, True)
        Me.LblPfad.Size = New System.Drawing.Size(25, 20)
        Me.LblPfad.TabIndex = 158
        Me.LblPfad.Text = "c:\"
        Me.LblPfad.Visible = False
        '
        'LvProtokoll
        '
        Me.LvProtokoll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.HideSelection = False
        Me.LvProtokoll.Location = New System.Drawing.Point(444, 406)
        Me.LvProtokoll.Name = "LvProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.LvProtokoll, True)
        Me.LvProtokoll.Size = New System.Drawing.Size(753, 88)
        Me.LvProtokoll.TabIndex = 157
        Me.LvProtokoll.UseCompatibleStateImageBehavior = False
        Me.LvProtokoll.View = System.Windows.Forms.View.Details
        Me.LvProtokoll.Visible = False
        '
        'ChZeile
        '
        Me.ChZeile.Text = "Zeile"
        Me.ChZeile.Width = 68
        '
        'ChCode
        '
        Me.ChCode.DisplayIndex = 2
        Me.ChCode.Text = "Code"
        Me.ChCode.Width = 83
        '
        'ChProtokoll
        '
        Me.ChProtokoll.DisplayIndex = 1
        Me.ChProtokoll.Text = "Protokoll"
        Me.ChProtokoll.Width = 500
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(862, 34)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(152, 29)
        Me.Label5.TabIndex = 156
        Me.Label5.Text = "Dokumente:"
        '
        'BtnDokumentAnsehen
        '
        Me.BtnDokumentAnsehen.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentAnsehen.Image = My.Resources.Resources.iaAnalysis
        Me.BtnDokumentAnsehen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnDokumentAnsehen.Location = New System.Drawing.Point(867, 284)
        Me.BtnDokumentAnsehen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnDokumentAnsehen.Name = "BtnDokumentAnsehen"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentAnsehen, True)
        Me.BtnDokumentAnsehen.Size = New System.Drawing.Size(61, 53)
        Me.BtnDokumentAnsehen.TabIndex = 155
        Me.BtnDokumentAnsehen.UseVisualStyleBackColor = False
        Me.BtnDokumentAnsehen.Visible = False
        '
        'BtnDokumentSave
        '
        Me.BtnDokumentSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentSave.Image = My.Resources.Resources.Vista_Diskette
        Me.BtnDokumentSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDokumentSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnDokumentSave.Location = New System.Drawing.Point(1138, 285)
        Me.BtnDokumentSave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnDokumentSave.Name = "BtnDokumentSave"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentSave, True)
        Me.BtnDokumentSave.Size = New System.Drawing.Size(140, 53)
        Me.BtnDokumentSave.TabIndex = 107
        Me.BtnDokumentSave.Text = "speichern"
        Me.BtnDokumentSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDokumentSave.UseVisualStyleBackColor = False
        '
        'BtnLink
        '
        Me.BtnLink.BackColor = System.Drawing.Color.Transparent
        Me.BtnLink.Location = New System.Drawing.Point(1238, 231)
        Me.BtnLink.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnLink.Name = "BtnLink"
        Me.HelpProvider1.SetShowHelp(Me.BtnLink, True)
        Me.BtnLink.Size = New System.Drawing.Size(39, 37)
        Me.BtnLink.TabIndex = 106
        Me.BtnLink.TabStop = False
        Me.BtnLink.Text = "..."
        Me.BtnLink.UseVisualStyleBackColor = False
        '
        'TxtBeschreibung
        '
        Me.TxtBeschreibung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBeschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TxtBeschreibung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeschreibung.Location = New System.Drawing.Point(988, 126)
        Me.TxtBeschreibung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBeschreibung.MaxLength = 255
        Me.TxtBeschreibung.Multiline = True
        Me.TxtBeschreibung.Name = "TxtBeschreibung"
        Me.TxtBeschreibung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.HelpProvider1.SetShowHelp(Me.TxtBeschreibung, True)
        Me.TxtBeschreibung.Size = New System.Drawing.Size(289, 100)
        Me.TxtBeschreibung.TabIndex = 105
        '
        'TxtLink
        '
        Me.TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TxtLink.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLink.Location = New System.Drawing.Point(989, 231)
        Me.TxtLink.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtLink.MaxLength = 255
        Me.TxtLink.Name = "TxtLink"
        Me.HelpProvider1.SetShowHelp(Me.TxtLink, True)
        Me.TxtLink.Size = New System.Drawing.Size(244, 35)
        Me.TxtLink.TabIndex = 104
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(862, 241)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(38, 20)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Link"
        '
        'TxtTitel
        '
        Me.TxtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TxtTitel.ForeColor = System.Drawing.Color.Yellow
        Me.TxtTitel.Location = New System.Drawing.Point(988, 76)
        Me.TxtTitel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTitel.MaxLength = 100
        Me.TxtTitel.Name = "TxtTitel"
        Me.HelpProvider1.SetShowHelp(Me.TxtTitel, True)
        Me.TxtTitel.Size = New System.Drawing.Size(289, 35)
        Me.TxtTitel.TabIndex = 102
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(862, 78)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(112, 20)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Dokumenttitel"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(862, 121)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(107, 20)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "Beschreibung"
        '
        'cboWaehrungStammdaten
        '
        Me.cboWaehrungStammdaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWaehrungStammdaten.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboWaehrungStammdaten.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.cboWaehrungStammdaten.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungStammdaten.FormattingEnabled = True
        Me.cboWaehrungStammdaten.Location = New System.Drawing.Point(530, 126)
        Me.cboWaehrungStammdaten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboWaehrungStammdaten.MaxLength = 15
        Me.cboWaehrungStammdaten.Name = "cboWaehrungStammdaten"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungStammdaten, True)
        Me.cboWaehrungStammdaten.Size = New System.Drawing.Size(120, 34)
        Me.cboWaehrungStammdaten.TabIndex = 99
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(14, 371)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(246, 20)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Bemerkungen"
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBemerkung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBemerkung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBemerkung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtBemerkung.ForeColor = System.Drawing.Color.Yellow
        Me.txtBemerkung.Location = New System.Drawing.Point(266, 365)
        Me.txtBemerkung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(1273, 300)
        Me.txtBemerkung.TabIndex = 0
        Me.txtBemerkung.Text = ""
        '
        'btnAdresse
        '
        Me.btnAdresse.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresse.Location = New System.Drawing.Point(756, 77)
        Me.btnAdresse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAdresse.Name = "btnAdresse"
        Me.btnAdresse.Size = New System.Drawing.Size(38, 38)
        Me.btnAdresse.TabIndex = 19
        Me.btnAdresse.Text = "A"
        Me.btnAdresse.UseVisualStyleBackColor = False
        '
        'txtArtFahrzeug
        '
        Me.txtArtFahrzeug.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtArtFahrzeug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArtFahrzeug.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtArtFahrzeug.ForeColor = System.Drawing.Color.Yellow
        Me.txtArtFahrzeug.Location = New System.Drawing.Point(264, 274)
        Me.txtArtFahrzeug.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtArtFahrzeug.Name = "txtArtFahrzeug"
        Me.txtArtFahrzeug.Size = New System.Drawing.Size(491, 35)
        Me.txtArtFahrzeug.TabIndex = 8
        '
        'dtpKaufdaum
        '
        Me.dtpKaufdaum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.dtpKaufdaum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpKaufdaum.Location = New System.Drawing.Point(267, 320)
        Me.dtpKaufdaum.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtpKaufdaum.Name = "dtpKaufdaum"
        Me.dtpKaufdaum.Size = New System.Drawing.Size(163, 35)
        Me.dtpKaufdaum.TabIndex = 6
        '
        'txtNameFahrzeug
        '
        Me.txtNameFahrzeug.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNameFahrzeug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameFahrzeug.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtNameFahrzeug.Location = New System.Drawing.Point(264, 25)
        Me.txtNameFahrzeug.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNameFahrzeug.MaxLength = 120
        Me.txtNameFahrzeug.Name = "txtNameFahrzeug"
        Me.txtNameFahrzeug.Size = New System.Drawing.Size(491, 35)
        Me.txtNameFahrzeug.TabIndex = 0
        '
        'txtHaendler
        '
        Me.txtHaendler.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtHaendler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaendler.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtHaendler.ForeColor = System.Drawing.Color.Yellow
        Me.txtHaendler.Location = New System.Drawing.Point(264, 77)
        Me.txtHaendler.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHaendler.MaxLength = 120
        Me.txtHaendler.Name = "txtHaendler"
        Me.txtHaendler.Size = New System.Drawing.Size(491, 35)
        Me.txtHaendler.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = False
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(14, 320)
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(247, 20)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Kaufdatum"
        '
        'Label14
        '
        Me.Label14.AutoSize = False
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(14, 129)
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(244, 20)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Kaufsumme"
        '
        'lblWaehrungStammdaten
        '
        Me.lblWaehrungStammdaten.AutoSize = True
        Me.lblWaehrungStammdaten.BackColor = System.Drawing.Color.Transparent
        Me.lblWaehrungStammdaten.ForeColor = System.Drawing.Color.White
        Me.lblWaehrungStammdaten.Location = New System.Drawing.Point(442, 129)
        Me.lblWaehrungStammdaten.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWaehrungStammdaten.Name = "lblWaehrungStammdaten"
        Me.lblWaehrungStammdaten.Size = New System.Drawing.Size(71, 20)
        Me.lblWaehrungStammdaten.Text = "Währung"
        '
        'Label10
        '
        Me.Label10.AutoSize = False
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(12, 77)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(246, 20)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Händler"
        '
        'txtKaufsumme
        '
        Me.txtKaufsumme.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKaufsumme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKaufsumme.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtKaufsumme.ForeColor = System.Drawing.Color.Yellow
        Me.txtKaufsumme.Location = New System.Drawing.Point(264, 126)
        Me.txtKaufsumme.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtKaufsumme.Name = "txtKaufsumme"
        Me.txtKaufsumme.Size = New System.Drawing.Size(166, 35)
        Me.txtKaufsumme.TabIndex = 0
        Me.txtKaufsumme.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(12, 174)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(246, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Provision"
        '
        'Label9
        '
        Me.Label9.AutoSize = False
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(12, 25)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(246, 20)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Name des Fahrzeuges"
        '
        'txtProvision
        '
        Me.txtProvision.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtProvision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProvision.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtProvision.ForeColor = System.Drawing.Color.Yellow
        Me.txtProvision.Location = New System.Drawing.Point(264, 174)
        Me.txtProvision.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtProvision.Name = "txtProvision"
        Me.txtProvision.Size = New System.Drawing.Size(166, 35)
        Me.txtProvision.TabIndex = 1
        Me.txtProvision.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = False
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(12, 274)
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(246, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Art d. Fahrzeugs"
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(12, 223)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(246, 20)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "gesamte Kaufsumme"
        '
        'txtGesamteKaufsumme
        '
        Me.txtGesamteKaufsumme.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtGesamteKaufsumme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGesamteKaufsumme.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtGesamteKaufsumme.ForeColor = System.Drawing.Color.Yellow
        Me.txtGesamteKaufsumme.Location = New System.Drawing.Point(264, 223)
        Me.txtGesamteKaufsumme.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtGesamteKaufsumme.Name = "txtGesamteKaufsumme"
        Me.txtGesamteKaufsumme.Size = New System.Drawing.Size(166, 35)
        Me.txtGesamteKaufsumme.TabIndex = 2
        Me.txtGesamteKaufsumme.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanBerichte
        '
        Me.PanBerichte.Controls.Add(Me.TextBe)
        Me.PanBerichte.Controls.Add(Me.DTPickerBe1)
        Me.PanBerichte.Controls.Add(Me.RichTextBoxBe)
        Me.PanBerichte.Controls.Add(Me.Label59)
        Me.PanBerichte.Controls.Add(Me.Label58)
        Me.PanBerichte.Controls.Add(Me.Label57)
        Me.PanBerichte.Controls.Add(Me.LvBerichte)
        Me.PanBerichte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanBerichte.Location = New System.Drawing.Point(0, 0)
        Me.PanBerichte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanBerichte.Name = "PanBerichte"
        Me.PanBerichte.Size = New System.Drawing.Size(1554, 716)
        Me.PanBerichte.TabIndex = 77
        Me.PanBerichte.Visible = False
        '
        'TextBe
        '
        Me.TextBe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBe.Location = New System.Drawing.Point(120, 462)
        Me.TextBe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBe.MaxLength = 40
        Me.TextBe.Name = "TextBe"
        Me.TextBe.Size = New System.Drawing.Size(515, 26)
        Me.TextBe.TabIndex = 0
        '
        'DTPickerBe1
        '
        Me.DTPickerBe1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DTPickerBe1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickerBe1.Location = New System.Drawing.Point(732, 462)
        Me.DTPickerBe1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DTPickerBe1.Name = "DTPickerBe1"
        Me.DTPickerBe1.Size = New System.Drawing.Size(178, 26)
        Me.DTPickerBe1.TabIndex = 1
        '
        'RichTextBoxBe
        '
        Me.RichTextBoxBe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBoxBe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RichTextBoxBe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBoxBe.ForeColor = System.Drawing.Color.Yellow
        Me.RichTextBoxBe.Location = New System.Drawing.Point(120, 499)
        Me.RichTextBoxBe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RichTextBoxBe.Name = "RichTextBoxBe"
        Me.RichTextBoxBe.Size = New System.Drawing.Size(1422, 199)
        Me.RichTextBoxBe.TabIndex = 2
        Me.RichTextBoxBe.Text = ""
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(24, 499)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(59, 20)
        Me.Label59.TabIndex = 66
        Me.Label59.Text = "Bericht"
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(648, 462)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(57, 20)
        Me.Label58.TabIndex = 65
        Me.Label58.Text = "Datum"
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(24, 462)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(58, 20)
        Me.Label57.TabIndex = 64
        Me.Label57.Text = "Betreff"
        '
        'LvBerichte
        '
        Me.LvBerichte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvBerichte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvBerichte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvBerichte.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LvBerichte.ForeColor = System.Drawing.Color.Yellow
        Me.LvBerichte.FullRowSelect = True
        Me.LvBerichte.HideSelection = False
        Me.LvBerichte.Location = New System.Drawing.Point(0, 5)
        Me.LvBerichte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LvBerichte.Name = "LvBerichte"
        Me.LvBerichte.Size = New System.Drawing.Size(1556, 444)
        Me.LvBerichte.TabIndex = 63
        Me.LvBerichte.UseCompatibleStateImageBehavior = False
        Me.LvBerichte.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Betreff"
        Me.ColumnHeader2.Width = 410
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Datum"
        Me.ColumnHeader3.Width = 162
        '
        'PanZaehler
        '
        Me.PanZaehler.Controls.Add(Me.DtpZaehlerDatumAblesung)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerAnmerkungen)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerStandNeu)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerNummer)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerStandAlt)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerEinheit)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerBeschreibung)
        Me.PanZaehler.Controls.Add(Me.Label86)
        Me.PanZaehler.Controls.Add(Me.Label81)
        Me.PanZaehler.Controls.Add(Me.Label84)
        Me.PanZaehler.Controls.Add(Me.Label82)
        Me.PanZaehler.Controls.Add(Me.Label83)
        Me.PanZaehler.Controls.Add(Me.Label85)
        Me.PanZaehler.Controls.Add(Me.Label87)
        Me.PanZaehler.Controls.Add(Me.LvZaehler)
        Me.PanZaehler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanZaehler.Location = New System.Drawing.Point(0, 0)
        Me.PanZaehler.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanZaehler.Name = "PanZaehler"
        Me.PanZaehler.Size = New System.Drawing.Size(1554, 716)
        Me.PanZaehler.TabIndex = 3
        Me.PanZaehler.Visible = False
        '
        'DtpZaehlerDatumAblesung
        '
        Me.DtpZaehlerDatumAblesung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpZaehlerDatumAblesung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpZaehlerDatumAblesung.Location = New System.Drawing.Point(168, 565)
        Me.DtpZaehlerDatumAblesung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DtpZaehlerDatumAblesung.Name = "DtpZaehlerDatumAblesung"
        Me.DtpZaehlerDatumAblesung.Size = New System.Drawing.Size(154, 26)
        Me.DtpZaehlerDatumAblesung.TabIndex = 1
        '
        'TxtZaehlerAnmerkungen
        '
        Me.TxtZaehlerAnmerkungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtZaehlerAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerAnmerkungen.Location = New System.Drawing.Point(168, 679)
        Me.TxtZaehlerAnmerkungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtZaehlerAnmerkungen.Name = "TxtZaehlerAnmerkungen"
        Me.TxtZaehlerAnmerkungen.Size = New System.Drawing.Size(563, 26)
        Me.TxtZaehlerAnmerkungen.TabIndex = 6
        '
        'TxtZaehlerStandNeu
        '
        Me.TxtZaehlerStandNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtZaehlerStandNeu.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerStandNeu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerStandNeu.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerStandNeu.Location = New System.Drawing.Point(168, 639)
        Me.TxtZaehlerStandNeu.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtZaehlerStandNeu.Name = "TxtZaehlerStandNeu"
        Me.TxtZaehlerStandNeu.Size = New System.Drawing.Size(149, 26)
        Me.TxtZaehlerStandNeu.TabIndex = 5
        Me.TxtZaehlerStandNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtZaehlerNummer
        '
        Me.TxtZaehlerNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtZaehlerNummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerNummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerNummer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerNummer.Location = New System.Drawing.Point(168, 602)
        Me.TxtZaehlerNummer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtZaehlerNummer.Name = "TxtZaehlerNummer"
        Me.TxtZaehlerNummer.Size = New System.Drawing.Size(311, 26)
        Me.TxtZaehlerNummer.TabIndex = 2
        '
        'TxtZaehlerStandAlt
        '
        Me.TxtZaehlerStandAlt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtZaehlerStandAlt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerStandAlt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerStandAlt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerStandAlt.Location = New System.Drawing.Point(576, 639)
        Me.TxtZaehlerStandAlt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtZaehlerStandAlt.Name = "TxtZaehlerStandAlt"
        Me.TxtZaehlerStandAlt.Size = New System.Drawing.Size(149, 26)
        Me.TxtZaehlerStandAlt.TabIndex = 4
        Me.TxtZaehlerStandAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtZaehlerStandAlt.Visible = False
        '
        'TxtZaehlerEinheit
        '
        Me.TxtZaehlerEinheit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtZaehlerEinheit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerEinheit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerEinheit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerEinheit.Location = New System.Drawing.Point(576, 602)
        Me.TxtZaehlerEinheit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtZaehlerEinheit.Name = "TxtZaehlerEinheit"
        Me.TxtZaehlerEinheit.Size = New System.Drawing.Size(149, 26)
        Me.TxtZaehlerEinheit.TabIndex = 3
        '
        'TxtZaehlerBeschreibung
        '
        Me.TxtZaehlerBeschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtZaehlerBeschreibung.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtZaehlerBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerBeschreibung.Location = New System.Drawing.Point(168, 528)
        Me.TxtZaehlerBeschreibung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtZaehlerBeschreibung.Name = "TxtZaehlerBeschreibung"
        Me.TxtZaehlerBeschreibung.Size = New System.Drawing.Size(563, 26)
        Me.TxtZaehlerBeschreibung.TabIndex = 0
        '
        'Label86
        '
        Me.Label86.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label86.AutoSize = True
        Me.Label86.ForeColor = System.Drawing.Color.White
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(516, 604)
        Me.Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(58, 20)
        Me.Label86.TabIndex = 69
        Me.Label86.Text = "Einheit"
        '
        'Label81
        '
        Me.Label81.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label81.AutoSize = True
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(12, 639)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(132, 20)
        Me.Label81.TabIndex = 68
        Me.Label81.Text = "Zählerstand NEU"
        '
        'Label84
        '
        Me.Label84.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label84.AutoSize = True
        Me.Label84.ForeColor = System.Drawing.Color.White
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(12, 679)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(109, 20)
        Me.Label84.TabIndex = 67
        Me.Label84.Text = "Anmerkungen"
        '
        'Label82
        '
        Me.Label82.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label82.AutoSize = True
        Me.Label82.ForeColor = System.Drawing.Color.White
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(420, 639)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(127, 20)
        Me.Label82.TabIndex = 66
        Me.Label82.Text = "Zählerstand ALT"
        Me.Label82.Visible = False
        '
        'Label83
        '
        Me.Label83.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label83.AutoSize = True
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(12, 602)
        Me.Label83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(119, 20)
        Me.Label83.TabIndex = 65
        Me.Label83.Text = "Zähler-Nummer"
        '
        'Label85
        '
        Me.Label85.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label85.AutoSize = True
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(12, 565)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(128, 20)
        Me.Label85.TabIndex = 64
        Me.Label85.Text = "Datum Ablesung"
        '
        'Label87
        '
        Me.Label87.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label87.AutoSize = True
        Me.Label87.ForeColor = System.Drawing.Color.White
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(12, 528)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(150, 20)
        Me.Label87.TabIndex = 63
        Me.Label87.Text = "Zählerbeschreibung"
        '
        'LvZaehler
        '
        Me.LvZaehler.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvZaehler.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvZaehler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvZaehler.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader34, Me.ColumnHeader35})
        Me.LvZaehler.ForeColor = System.Drawing.Color.Yellow
        Me.LvZaehler.FullRowSelect = True
        Me.LvZaehler.HideSelection = False
        Me.LvZaehler.Location = New System.Drawing.Point(0, 5)
        Me.LvZaehler.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LvZaehler.Name = "LvZaehler"
        Me.LvZaehler.Size = New System.Drawing.Size(1553, 510)
        Me.LvZaehler.TabIndex = 62
        Me.LvZaehler.UseCompatibleStateImageBehavior = False
        Me.LvZaehler.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Zählerbeschreibung"
        Me.ColumnHeader29.Width = 166
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Einheit"
        Me.ColumnHeader30.Width = 78
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Datum"
        Me.ColumnHeader31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader31.Width = 100
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Zähler-Nr."
        Me.ColumnHeader32.Width = 105
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Stand neu"
        Me.ColumnHeader34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader34.Width = 107
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Anmerkungen"
        Me.ColumnHeader35.Width = 376
        '
        'PanUebersicht
        '
        Me.PanUebersicht.Controls.Add(Me.Label12)
        Me.PanUebersicht.Controls.Add(Me.LblUebersichtUeberUnterdeckung)
        Me.PanUebersicht.Controls.Add(Me.LblUebersichtAusgabenGesamt)
        Me.PanUebersicht.Controls.Add(Me.LblUebersichtEinnahmenGesamt)
        Me.PanUebersicht.Controls.Add(Me.LblUebersichtEinnahmenJahr)
        Me.PanUebersicht.Controls.Add(Me.LblUebersichtAusgabenJahr)
        Me.PanUebersicht.Controls.Add(Me.LblUebersichtUeberUnterdeckungJahr)
        Me.PanUebersicht.Controls.Add(Me.Label50)
        Me.PanUebersicht.Controls.Add(Me.Label49)
        Me.PanUebersicht.Controls.Add(Me.Label48)
        Me.PanUebersicht.Controls.Add(Me.Label26)
        Me.PanUebersicht.Controls.Add(Me.Label45)
        Me.PanUebersicht.Controls.Add(Me.Label46)
        Me.PanUebersicht.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanUebersicht.Location = New System.Drawing.Point(0, 0)
        Me.PanUebersicht.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanUebersicht.Name = "PanUebersicht"
        Me.PanUebersicht.Size = New System.Drawing.Size(1554, 716)
        Me.PanUebersicht.TabIndex = 82
        Me.PanUebersicht.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(108, 246)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(195, 20)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "für ausgewähltes Jahr"
        '
        'LblUebersichtUeberUnterdeckung
        '
        Me.LblUebersichtUeberUnterdeckung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblUebersichtUeberUnterdeckung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUebersichtUeberUnterdeckung.ForeColor = System.Drawing.Color.Yellow
        Me.LblUebersichtUeberUnterdeckung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblUebersichtUeberUnterdeckung.Location = New System.Drawing.Point(420, 148)
        Me.LblUebersichtUeberUnterdeckung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblUebersichtUeberUnterdeckung.Name = "LblUebersichtUeberUnterdeckung"
        Me.LblUebersichtUeberUnterdeckung.Size = New System.Drawing.Size(149, 34)
        Me.LblUebersichtUeberUnterdeckung.TabIndex = 2
        Me.LblUebersichtUeberUnterdeckung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblUebersichtAusgabenGesamt
        '
        Me.LblUebersichtAusgabenGesamt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblUebersichtAusgabenGesamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUebersichtAusgabenGesamt.ForeColor = System.Drawing.Color.Yellow
        Me.LblUebersichtAusgabenGesamt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblUebersichtAusgabenGesamt.Location = New System.Drawing.Point(420, 111)
        Me.LblUebersichtAusgabenGesamt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblUebersichtAusgabenGesamt.Name = "LblUebersichtAusgabenGesamt"
        Me.LblUebersichtAusgabenGesamt.Size = New System.Drawing.Size(149, 34)
        Me.LblUebersichtAusgabenGesamt.TabIndex = 1
        Me.LblUebersichtAusgabenGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblUebersichtEinnahmenGesamt
        '
        Me.LblUebersichtEinnahmenGesamt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblUebersichtEinnahmenGesamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUebersichtEinnahmenGesamt.ForeColor = System.Drawing.Color.Yellow
        Me.LblUebersichtEinnahmenGesamt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblUebersichtEinnahmenGesamt.Location = New System.Drawing.Point(420, 74)
        Me.LblUebersichtEinnahmenGesamt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblUebersichtEinnahmenGesamt.Name = "LblUebersichtEinnahmenGesamt"
        Me.LblUebersichtEinnahmenGesamt.Size = New System.Drawing.Size(149, 34)
        Me.LblUebersichtEinnahmenGesamt.TabIndex = 0
        Me.LblUebersichtEinnahmenGesamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblUebersichtEinnahmenJahr
        '
        Me.LblUebersichtEinnahmenJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblUebersichtEinnahmenJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUebersichtEinnahmenJahr.ForeColor = System.Drawing.Color.Yellow
        Me.LblUebersichtEinnahmenJahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblUebersichtEinnahmenJahr.Location = New System.Drawing.Point(420, 295)
        Me.LblUebersichtEinnahmenJahr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblUebersichtEinnahmenJahr.Name = "LblUebersichtEinnahmenJahr"
        Me.LblUebersichtEinnahmenJahr.Size = New System.Drawing.Size(149, 34)
        Me.LblUebersichtEinnahmenJahr.TabIndex = 4
        Me.LblUebersichtEinnahmenJahr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblUebersichtAusgabenJahr
        '
        Me.LblUebersichtAusgabenJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblUebersichtAusgabenJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUebersichtAusgabenJahr.ForeColor = System.Drawing.Color.Yellow
        Me.LblUebersichtAusgabenJahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblUebersichtAusgabenJahr.Location = New System.Drawing.Point(420, 332)
        Me.LblUebersichtAusgabenJahr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblUebersichtAusgabenJahr.Name = "LblUebersichtAusgabenJahr"
        Me.LblUebersichtAusgabenJahr.Size = New System.Drawing.Size(149, 34)
        Me.LblUebersichtAusgabenJahr.TabIndex = 5
        Me.LblUebersichtAusgabenJahr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblUebersichtUeberUnterdeckungJahr
        '
        Me.LblUebersichtUeberUnterdeckungJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblUebersichtUeberUnterdeckungJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUebersichtUeberUnterdeckungJahr.ForeColor = System.Drawing.Color.Yellow
        Me.LblUebersichtUeberUnterdeckungJahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblUebersichtUeberUnterdeckungJahr.Location = New System.Drawing.Point(420, 369)
        Me.LblUebersichtUeberUnterdeckungJahr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblUebersichtUeberUnterdeckungJahr.Name = "LblUebersichtUeberUnterdeckungJahr"
        Me.LblUebersichtUeberUnterdeckungJahr.Size = New System.Drawing.Size(149, 34)
        Me.LblUebersichtUeberUnterdeckungJahr.TabIndex = 6
        Me.LblUebersichtUeberUnterdeckungJahr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(108, 369)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(197, 20)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "Über-/Unterdeckung / Jahr"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(108, 332)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(117, 20)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Ausgaben/Jahr"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(108, 295)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(125, 20)
        Me.Label48.TabIndex = 4
        Me.Label48.Text = "Einnahmen/Jahr"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(108, 74)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(147, 20)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Einnahmen gesamt"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(108, 111)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(139, 20)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Ausgaben gesamt"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(108, 148)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(154, 20)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Über-/Unterdeckung"
        '
        'PanAnschaffung
        '
        Me.PanAnschaffung.Controls.Add(Me.cboWaehrungAnschaffungen)
        Me.PanAnschaffung.Controls.Add(Me.lblJahr_Anschaffungen)
        Me.PanAnschaffung.Controls.Add(Me.lblSummeAnschaffungen)
        Me.PanAnschaffung.Controls.Add(Me.Label8)
        Me.PanAnschaffung.Controls.Add(Me.BtnAdresseAnschaffung)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungAdresse)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungVerbindlichkeit)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungGezahlteVerbindlichkeit)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungRueckstandVerbindlichkeit)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungAnmerkungen)
        Me.PanAnschaffung.Controls.Add(Me.DtpAnschaffungDatumForderung)
        Me.PanAnschaffung.Controls.Add(Me.DtpAnschaffungDatumZahlungsausgang)
        Me.PanAnschaffung.Controls.Add(Me.Label40)
        Me.PanAnschaffung.Controls.Add(Me.Label39)
        Me.PanAnschaffung.Controls.Add(Me.Label38)
        Me.PanAnschaffung.Controls.Add(Me.Label37)
        Me.PanAnschaffung.Controls.Add(Me.Label36)
        Me.PanAnschaffung.Controls.Add(Me.Label43)
        Me.PanAnschaffung.Controls.Add(Me.LvAnschaffungen)
        Me.PanAnschaffung.Controls.Add(Me.Label41)
        Me.PanAnschaffung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanAnschaffung.ForeColor = System.Drawing.Color.White
        Me.PanAnschaffung.Location = New System.Drawing.Point(0, 0)
        Me.PanAnschaffung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanAnschaffung.Name = "PanAnschaffung"
        Me.PanAnschaffung.Size = New System.Drawing.Size(1554, 716)
        Me.PanAnschaffung.TabIndex = 81
        Me.PanAnschaffung.Visible = False
        '
        'cboWaehrungAnschaffungen
        '
        Me.cboWaehrungAnschaffungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboWaehrungAnschaffungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWaehrungAnschaffungen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboWaehrungAnschaffungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboWaehrungAnschaffungen.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungAnschaffungen.FormattingEnabled = True
        Me.cboWaehrungAnschaffungen.Location = New System.Drawing.Point(376, 564)
        Me.cboWaehrungAnschaffungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboWaehrungAnschaffungen.MaxLength = 15
        Me.cboWaehrungAnschaffungen.Name = "cboWaehrungAnschaffungen"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungAnschaffungen, True)
        Me.cboWaehrungAnschaffungen.Size = New System.Drawing.Size(120, 28)
        Me.cboWaehrungAnschaffungen.TabIndex = 106
        '
        'lblJahr_Anschaffungen
        '
        Me.lblJahr_Anschaffungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblJahr_Anschaffungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblJahr_Anschaffungen.ForeColor = System.Drawing.Color.White
        Me.lblJahr_Anschaffungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblJahr_Anschaffungen.Location = New System.Drawing.Point(720, 459)
        Me.lblJahr_Anschaffungen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJahr_Anschaffungen.Name = "lblJahr_Anschaffungen"
        Me.lblJahr_Anschaffungen.Size = New System.Drawing.Size(150, 25)
        Me.lblJahr_Anschaffungen.TabIndex = 105
        Me.lblJahr_Anschaffungen.Text = "(2008)"
        Me.lblJahr_Anschaffungen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSummeAnschaffungen
        '
        Me.lblSummeAnschaffungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSummeAnschaffungen.ForeColor = System.Drawing.Color.White
        Me.lblSummeAnschaffungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSummeAnschaffungen.Location = New System.Drawing.Point(552, 459)
        Me.lblSummeAnschaffungen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSummeAnschaffungen.Name = "lblSummeAnschaffungen"
        Me.lblSummeAnschaffungen.Size = New System.Drawing.Size(150, 25)
        Me.lblSummeAnschaffungen.TabIndex = 101
        Me.lblSummeAnschaffungen.Text = "Summe"
        Me.lblSummeAnschaffungen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(312, 459)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(198, 25)
        Me.Label8.TabIndex = 99
        Me.Label8.Text = "Summe Anschaffungen"
        '
        'BtnAdresseAnschaffung
        '
        Me.BtnAdresseAnschaffung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdresseAnschaffung.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresseAnschaffung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnAdresseAnschaffung.Location = New System.Drawing.Point(756, 491)
        Me.BtnAdresseAnschaffung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnAdresseAnschaffung.Name = "BtnAdresseAnschaffung"
        Me.BtnAdresseAnschaffung.Size = New System.Drawing.Size(28, 31)
        Me.BtnAdresseAnschaffung.TabIndex = 98
        Me.BtnAdresseAnschaffung.Text = "A"
        Me.BtnAdresseAnschaffung.UseVisualStyleBackColor = False
        '
        'TxtAnschaffungAdresse
        '
        Me.TxtAnschaffungAdresse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAnschaffungAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAnschaffungAdresse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungAdresse.Location = New System.Drawing.Point(216, 491)
        Me.TxtAnschaffungAdresse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAnschaffungAdresse.Name = "TxtAnschaffungAdresse"
        Me.TxtAnschaffungAdresse.Size = New System.Drawing.Size(539, 26)
        Me.TxtAnschaffungAdresse.TabIndex = 0
        '
        'TxtAnschaffungVerbindlichkeit
        '
        Me.TxtAnschaffungVerbindlichkeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAnschaffungVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAnschaffungVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAnschaffungVerbindlichkeit.Location = New System.Drawing.Point(216, 565)
        Me.TxtAnschaffungVerbindlichkeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAnschaffungVerbindlichkeit.Name = "TxtAnschaffungVerbindlichkeit"
        Me.TxtAnschaffungVerbindlichkeit.Size = New System.Drawing.Size(149, 26)
        Me.TxtAnschaffungVerbindlichkeit.TabIndex = 3
        Me.TxtAnschaffungVerbindlichkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtAnschaffungGezahlteVerbindlichkeit
        '
        Me.TxtAnschaffungGezahlteVerbindlichkeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAnschaffungGezahlteVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAnschaffungGezahlteVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungGezahlteVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAnschaffungGezahlteVerbindlichkeit.Location = New System.Drawing.Point(960, 578)
        Me.TxtAnschaffungGezahlteVerbindlichkeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAnschaffungGezahlteVerbindlichkeit.Name = "TxtAnschaffungGezahlteVerbindlichkeit"
        Me.TxtAnschaffungGezahlteVerbindlichkeit.Size = New System.Drawing.Size(149, 26)
        Me.TxtAnschaffungGezahlteVerbindlichkeit.TabIndex = 4
        Me.TxtAnschaffungGezahlteVerbindlichkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAnschaffungGezahlteVerbindlichkeit.Visible = False
        '
        'TxtAnschaffungRueckstandVerbindlichkeit
        '
        Me.TxtAnschaffungRueckstandVerbindlichkeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAnschaffungRueckstandVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAnschaffungRueckstandVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungRueckstandVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAnschaffungRueckstandVerbindlichkeit.Location = New System.Drawing.Point(960, 639)
        Me.TxtAnschaffungRueckstandVerbindlichkeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAnschaffungRueckstandVerbindlichkeit.Name = "TxtAnschaffungRueckstandVerbindlichkeit"
        Me.TxtAnschaffungRueckstandVerbindlichkeit.Size = New System.Drawing.Size(149, 26)
        Me.TxtAnschaffungRueckstandVerbindlichkeit.TabIndex = 5
        Me.TxtAnschaffungRueckstandVerbindlichkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAnschaffungRueckstandVerbindlichkeit.Visible = False
        '
        'TxtAnschaffungAnmerkungen
        '
        Me.TxtAnschaffungAnmerkungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAnschaffungAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAnschaffungAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAnschaffungAnmerkungen.Location = New System.Drawing.Point(216, 602)
        Me.TxtAnschaffungAnmerkungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAnschaffungAnmerkungen.Multiline = True
        Me.TxtAnschaffungAnmerkungen.Name = "TxtAnschaffungAnmerkungen"
        Me.TxtAnschaffungAnmerkungen.Size = New System.Drawing.Size(539, 105)
        Me.TxtAnschaffungAnmerkungen.TabIndex = 6
        '
        'DtpAnschaffungDatumForderung
        '
        Me.DtpAnschaffungDatumForderung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpAnschaffungDatumForderung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAnschaffungDatumForderung.Location = New System.Drawing.Point(216, 528)
        Me.DtpAnschaffungDatumForderung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DtpAnschaffungDatumForderung.Name = "DtpAnschaffungDatumForderung"
        Me.DtpAnschaffungDatumForderung.Size = New System.Drawing.Size(154, 26)
        Me.DtpAnschaffungDatumForderung.TabIndex = 1
        '
        'DtpAnschaffungDatumZahlungsausgang
        '
        Me.DtpAnschaffungDatumZahlungsausgang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpAnschaffungDatumZahlungsausgang.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAnschaffungDatumZahlungsausgang.Location = New System.Drawing.Point(960, 528)
        Me.DtpAnschaffungDatumZahlungsausgang.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DtpAnschaffungDatumZahlungsausgang.Name = "DtpAnschaffungDatumZahlungsausgang"
        Me.DtpAnschaffungDatumZahlungsausgang.Size = New System.Drawing.Size(154, 26)
        Me.DtpAnschaffungDatumZahlungsausgang.TabIndex = 2
        Me.DtpAnschaffungDatumZahlungsausgang.Visible = False
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(12, 570)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(112, 20)
        Me.Label40.TabIndex = 90
        Me.Label40.Text = "Verbindlichkeit"
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(12, 602)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(109, 20)
        Me.Label39.TabIndex = 89
        Me.Label39.Text = "Anmerkungen"
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(12, 528)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(135, 20)
        Me.Label38.TabIndex = 88
        Me.Label38.Text = "Datum Forderung"
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(804, 528)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(150, 49)
        Me.Label37.TabIndex = 87
        Me.Label37.Text = "Datum Zahlungsausgang"
        Me.Label37.Visible = False
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(12, 491)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(68, 20)
        Me.Label36.TabIndex = 86
        Me.Label36.Text = "Adresse"
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(804, 639)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(150, 49)
        Me.Label43.TabIndex = 85
        Me.Label43.Text = "Rückstand Verbindlichkeit"
        Me.Label43.Visible = False
        '
        'LvAnschaffungen
        '
        Me.LvAnschaffungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvAnschaffungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAnschaffungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader24, Me.ColumnHeader27})
        Me.LvAnschaffungen.ForeColor = System.Drawing.Color.Yellow
        Me.LvAnschaffungen.FullRowSelect = True
        Me.LvAnschaffungen.HideSelection = False
        Me.LvAnschaffungen.Location = New System.Drawing.Point(0, 5)
        Me.LvAnschaffungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LvAnschaffungen.Name = "LvAnschaffungen"
        Me.LvAnschaffungen.Size = New System.Drawing.Size(1555, 448)
        Me.LvAnschaffungen.TabIndex = 84
        Me.LvAnschaffungen.UseCompatibleStateImageBehavior = False
        Me.LvAnschaffungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Anschaffung"
        Me.ColumnHeader21.Width = 177
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Ford.Datum"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader22.Width = 147
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Verbindlichkeit"
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader24.Width = 168
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Anmerkungen"
        Me.ColumnHeader27.Width = 300
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(804, 578)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(150, 49)
        Me.Label41.TabIndex = 83
        Me.Label41.Text = "gezahlte Verbindlichkeit"
        Me.Label41.Visible = False
        '
        'PanEinnahmen
        '
        Me.PanEinnahmen.Controls.Add(Me.CboWaehrungEinnahmen)
        Me.PanEinnahmen.Controls.Add(Me.lblJahr_Einnahmen)
        Me.PanEinnahmen.Controls.Add(Me.lblSummeEinnahmen)
        Me.PanEinnahmen.Controls.Add(Me.Label88)
        Me.PanEinnahmen.Controls.Add(Me.LvEinnahmen)
        Me.PanEinnahmen.Controls.Add(Me.DtpEinnahmenZahlungseingang)
        Me.PanEinnahmen.Controls.Add(Me.DtpEinnahmenForderung)
        Me.PanEinnahmen.Controls.Add(Me.BtnAdresseEinnahmen)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenAnmerkungen)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenRueckstand)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenEingang)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenForderung)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenAdresse)
        Me.PanEinnahmen.Controls.Add(Me.Label35)
        Me.PanEinnahmen.Controls.Add(Me.Label34)
        Me.PanEinnahmen.Controls.Add(Me.Label33)
        Me.PanEinnahmen.Controls.Add(Me.Label32)
        Me.PanEinnahmen.Controls.Add(Me.Label29)
        Me.PanEinnahmen.Controls.Add(Me.Label31)
        Me.PanEinnahmen.Controls.Add(Me.Label30)
        Me.PanEinnahmen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanEinnahmen.ForeColor = System.Drawing.Color.White
        Me.PanEinnahmen.Location = New System.Drawing.Point(0, 0)
        Me.PanEinnahmen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanEinnahmen.Name = "PanEinnahmen"
        Me.PanEinnahmen.Size = New System.Drawing.Size(1554, 716)
        Me.PanEinnahmen.TabIndex = 0
        Me.PanEinnahmen.Visible = False
        '
        'CboWaehrungEinnahmen
        '
        Me.CboWaehrungEinnahmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CboWaehrungEinnahmen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboWaehrungEinnahmen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CboWaehrungEinnahmen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CboWaehrungEinnahmen.ForeColor = System.Drawing.Color.Yellow
        Me.CboWaehrungEinnahmen.FormattingEnabled = True
        Me.CboWaehrungEinnahmen.Location = New System.Drawing.Point(379, 541)
        Me.CboWaehrungEinnahmen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboWaehrungEinnahmen.MaxLength = 15
        Me.CboWaehrungEinnahmen.Name = "CboWaehrungEinnahmen"
        Me.HelpProvider1.SetShowHelp(Me.CboWaehrungEinnahmen, True)
        Me.CboWaehrungEinnahmen.Size = New System.Drawing.Size(120, 28)
        Me.CboWaehrungEinnahmen.TabIndex = 107
        '
        'lblJahr_Einnahmen
        '
        Me.lblJahr_Einnahmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblJahr_Einnahmen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblJahr_Einnahmen.ForeColor = System.Drawing.Color.White
        Me.lblJahr_Einnahmen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblJahr_Einnahmen.Location = New System.Drawing.Point(684, 435)
        Me.lblJahr_Einnahmen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJahr_Einnahmen.Name = "lblJahr_Einnahmen"
        Me.lblJahr_Einnahmen.Size = New System.Drawing.Size(150, 25)
        Me.lblJahr_Einnahmen.TabIndex = 105
        Me.lblJahr_Einnahmen.Text = "(2008)"
        Me.lblJahr_Einnahmen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSummeEinnahmen
        '
        Me.lblSummeEinnahmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSummeEinnahmen.ForeColor = System.Drawing.Color.White
        Me.lblSummeEinnahmen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSummeEinnahmen.Location = New System.Drawing.Point(516, 435)
        Me.lblSummeEinnahmen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSummeEinnahmen.Name = "lblSummeEinnahmen"
        Me.lblSummeEinnahmen.Size = New System.Drawing.Size(150, 25)
        Me.lblSummeEinnahmen.TabIndex = 103
        Me.lblSummeEinnahmen.Text = "Summe"
        Me.lblSummeEinnahmen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label88
        '
        Me.Label88.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(348, 435)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(166, 25)
        Me.Label88.TabIndex = 102
        Me.Label88.Text = "Summe Einnahmen"
        '
        'LvEinnahmen
        '
        Me.LvEinnahmen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvEinnahmen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvEinnahmen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvEinnahmen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader11})
        Me.LvEinnahmen.ForeColor = System.Drawing.Color.Yellow
        Me.LvEinnahmen.FullRowSelect = True
        Me.LvEinnahmen.HideSelection = False
        Me.LvEinnahmen.Location = New System.Drawing.Point(0, 5)
        Me.LvEinnahmen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LvEinnahmen.Name = "LvEinnahmen"
        Me.LvEinnahmen.Size = New System.Drawing.Size(1556, 424)
        Me.LvEinnahmen.TabIndex = 98
        Me.LvEinnahmen.UseCompatibleStateImageBehavior = False
        Me.LvEinnahmen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Kunde"
        Me.ColumnHeader5.Width = 247
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Ford.Datum"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 129
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Forderung"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 122
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Anmerkungen"
        Me.ColumnHeader11.Width = 392
        '
        'DtpEinnahmenZahlungseingang
        '
        Me.DtpEinnahmenZahlungseingang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpEinnahmenZahlungseingang.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpEinnahmenZahlungseingang.Location = New System.Drawing.Point(828, 491)
        Me.DtpEinnahmenZahlungseingang.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DtpEinnahmenZahlungseingang.Name = "DtpEinnahmenZahlungseingang"
        Me.DtpEinnahmenZahlungseingang.Size = New System.Drawing.Size(166, 26)
        Me.DtpEinnahmenZahlungseingang.TabIndex = 2
        Me.DtpEinnahmenZahlungseingang.Visible = False
        '
        'DtpEinnahmenForderung
        '
        Me.DtpEinnahmenForderung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpEinnahmenForderung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpEinnahmenForderung.Location = New System.Drawing.Point(204, 504)
        Me.DtpEinnahmenForderung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DtpEinnahmenForderung.Name = "DtpEinnahmenForderung"
        Me.DtpEinnahmenForderung.Size = New System.Drawing.Size(166, 26)
        Me.DtpEinnahmenForderung.TabIndex = 1
        '
        'BtnAdresseEinnahmen
        '
        Me.BtnAdresseEinnahmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdresseEinnahmen.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresseEinnahmen.ForeColor = System.Drawing.Color.Black
        Me.BtnAdresseEinnahmen.Location = New System.Drawing.Point(552, 467)
        Me.BtnAdresseEinnahmen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnAdresseEinnahmen.Name = "BtnAdresseEinnahmen"
        Me.BtnAdresseEinnahmen.Size = New System.Drawing.Size(36, 31)
        Me.BtnAdresseEinnahmen.TabIndex = 95
        Me.BtnAdresseEinnahmen.Text = "A"
        Me.BtnAdresseEinnahmen.UseVisualStyleBackColor = False
        '
        'TxtEinnahmenAnmerkungen
        '
        Me.TxtEinnahmenAnmerkungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtEinnahmenAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEinnahmenAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenAnmerkungen.Location = New System.Drawing.Point(204, 573)
        Me.TxtEinnahmenAnmerkungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEinnahmenAnmerkungen.Multiline = True
        Me.TxtEinnahmenAnmerkungen.Name = "TxtEinnahmenAnmerkungen"
        Me.TxtEinnahmenAnmerkungen.Size = New System.Drawing.Size(419, 122)
        Me.TxtEinnahmenAnmerkungen.TabIndex = 6
        '
        'TxtEinnahmenRueckstand
        '
        Me.TxtEinnahmenRueckstand.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtEinnahmenRueckstand.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEinnahmenRueckstand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenRueckstand.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenRueckstand.Location = New System.Drawing.Point(828, 570)
        Me.TxtEinnahmenRueckstand.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEinnahmenRueckstand.Name = "TxtEinnahmenRueckstand"
        Me.TxtEinnahmenRueckstand.Size = New System.Drawing.Size(167, 26)
        Me.TxtEinnahmenRueckstand.TabIndex = 5
        Me.TxtEinnahmenRueckstand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtEinnahmenRueckstand.Visible = False
        '
        'TxtEinnahmenEingang
        '
        Me.TxtEinnahmenEingang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtEinnahmenEingang.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEinnahmenEingang.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenEingang.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenEingang.Location = New System.Drawing.Point(828, 533)
        Me.TxtEinnahmenEingang.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEinnahmenEingang.Name = "TxtEinnahmenEingang"
        Me.TxtEinnahmenEingang.Size = New System.Drawing.Size(167, 26)
        Me.TxtEinnahmenEingang.TabIndex = 4
        Me.TxtEinnahmenEingang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtEinnahmenEingang.Visible = False
        '
        'TxtEinnahmenForderung
        '
        Me.TxtEinnahmenForderung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtEinnahmenForderung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEinnahmenForderung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenForderung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenForderung.Location = New System.Drawing.Point(204, 541)
        Me.TxtEinnahmenForderung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEinnahmenForderung.Name = "TxtEinnahmenForderung"
        Me.TxtEinnahmenForderung.Size = New System.Drawing.Size(167, 26)
        Me.TxtEinnahmenForderung.TabIndex = 3
        Me.TxtEinnahmenForderung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtEinnahmenAdresse
        '
        Me.TxtEinnahmenAdresse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtEinnahmenAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtEinnahmenAdresse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenAdresse.Location = New System.Drawing.Point(204, 467)
        Me.TxtEinnahmenAdresse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEinnahmenAdresse.Name = "TxtEinnahmenAdresse"
        Me.TxtEinnahmenAdresse.Size = New System.Drawing.Size(347, 26)
        Me.TxtEinnahmenAdresse.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(636, 570)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(86, 20)
        Me.Label35.TabIndex = 89
        Me.Label35.Text = "Rückstand"
        Me.Label35.Visible = False
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(636, 533)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(68, 20)
        Me.Label34.TabIndex = 88
        Me.Label34.Text = "Eingang"
        Me.Label34.Visible = False
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(12, 541)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(83, 20)
        Me.Label33.TabIndex = 87
        Me.Label33.Text = "Forderung"
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = False
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(12, 573)
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(186, 20)
        Me.Label32.TabIndex = 86
        Me.Label32.Text = "Anmerkungen"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(12, 467)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 20)
        Me.Label29.TabIndex = 83
        Me.Label29.Text = "Adresse"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(12, 504)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(135, 20)
        Me.Label31.TabIndex = 84
        Me.Label31.Text = "Datum Forderung"
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(636, 491)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(184, 20)
        Me.Label30.TabIndex = 85
        Me.Label30.Text = "Datum Zahlungseingang"
        Me.Label30.Visible = False
        '
        'PanAusgabe
        '
        Me.PanAusgabe.Controls.Add(Me.CboWaehrungAusgaben)
        Me.PanAusgabe.Controls.Add(Me.lblJahr_Ausgaben)
        Me.PanAusgabe.Controls.Add(Me.lblSummeAusgaben)
        Me.PanAusgabe.Controls.Add(Me.Label60)
        Me.PanAusgabe.Controls.Add(Me.BtnAdresseAusgabe)
        Me.PanAusgabe.Controls.Add(Me.DtpAusgabeForderung)
        Me.PanAusgabe.Controls.Add(Me.DtpAusgabeZahlungsausgang)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeAdresse)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeVerbindlichkeit)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeAnmerkungen)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeGezahlteVerbindlichkeit)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeRueckstandVerbindlichkeiten)
        Me.PanAusgabe.Controls.Add(Me.Label23)
        Me.PanAusgabe.Controls.Add(Me.Label24)
        Me.PanAusgabe.Controls.Add(Me.Label25)
        Me.PanAusgabe.Controls.Add(Me.Label19)
        Me.PanAusgabe.Controls.Add(Me.Label21)
        Me.PanAusgabe.Controls.Add(Me.Label20)
        Me.PanAusgabe.Controls.Add(Me.Label18)
        Me.PanAusgabe.Controls.Add(Me.LvAusgaben)
        Me.PanAusgabe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanAusgabe.Location = New System.Drawing.Point(0, 0)
        Me.PanAusgabe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanAusgabe.Name = "PanAusgabe"
        Me.PanAusgabe.Size = New System.Drawing.Size(1554, 716)
        Me.PanAusgabe.TabIndex = 78
        Me.PanAusgabe.Visible = False
        '
        'CboWaehrungAusgaben
        '
        Me.CboWaehrungAusgaben.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CboWaehrungAusgaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboWaehrungAusgaben.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CboWaehrungAusgaben.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CboWaehrungAusgaben.ForeColor = System.Drawing.Color.Yellow
        Me.CboWaehrungAusgaben.FormattingEnabled = True
        Me.CboWaehrungAusgaben.Location = New System.Drawing.Point(385, 600)
        Me.CboWaehrungAusgaben.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CboWaehrungAusgaben.MaxLength = 15
        Me.CboWaehrungAusgaben.Name = "CboWaehrungAusgaben"
        Me.HelpProvider1.SetShowHelp(Me.CboWaehrungAusgaben, True)
        Me.CboWaehrungAusgaben.Size = New System.Drawing.Size(120, 28)
        Me.CboWaehrungAusgaben.TabIndex = 107
        '
        'lblJahr_Ausgaben
        '
        Me.lblJahr_Ausgaben.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblJahr_Ausgaben.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblJahr_Ausgaben.ForeColor = System.Drawing.Color.White
        Me.lblJahr_Ausgaben.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblJahr_Ausgaben.Location = New System.Drawing.Point(696, 491)
        Me.lblJahr_Ausgaben.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJahr_Ausgaben.Name = "lblJahr_Ausgaben"
        Me.lblJahr_Ausgaben.Size = New System.Drawing.Size(150, 25)
        Me.lblJahr_Ausgaben.TabIndex = 104
        Me.lblJahr_Ausgaben.Text = "(2008)"
        Me.lblJahr_Ausgaben.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSummeAusgaben
        '
        Me.lblSummeAusgaben.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSummeAusgaben.ForeColor = System.Drawing.Color.White
        Me.lblSummeAusgaben.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSummeAusgaben.Location = New System.Drawing.Point(528, 491)
        Me.lblSummeAusgaben.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSummeAusgaben.Name = "lblSummeAusgaben"
        Me.lblSummeAusgaben.Size = New System.Drawing.Size(150, 25)
        Me.lblSummeAusgaben.TabIndex = 103
        Me.lblSummeAusgaben.Text = "Summe"
        Me.lblSummeAusgaben.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(372, 491)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(150, 25)
        Me.Label60.TabIndex = 102
        Me.Label60.Text = "Summe Ausgaben"
        '
        'BtnAdresseAusgabe
        '
        Me.BtnAdresseAusgabe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdresseAusgabe.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresseAusgabe.Location = New System.Drawing.Point(744, 528)
        Me.BtnAdresseAusgabe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnAdresseAusgabe.Name = "BtnAdresseAusgabe"
        Me.BtnAdresseAusgabe.Size = New System.Drawing.Size(24, 31)
        Me.BtnAdresseAusgabe.TabIndex = 79
        Me.BtnAdresseAusgabe.Text = "A"
        Me.BtnAdresseAusgabe.UseVisualStyleBackColor = False
        '
        'DtpAusgabeForderung
        '
        Me.DtpAusgabeForderung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpAusgabeForderung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAusgabeForderung.Location = New System.Drawing.Point(228, 565)
        Me.DtpAusgabeForderung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DtpAusgabeForderung.Name = "DtpAusgabeForderung"
        Me.DtpAusgabeForderung.Size = New System.Drawing.Size(154, 26)
        Me.DtpAusgabeForderung.TabIndex = 1
        '
        'DtpAusgabeZahlungsausgang
        '
        Me.DtpAusgabeZahlungsausgang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpAusgabeZahlungsausgang.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAusgabeZahlungsausgang.Location = New System.Drawing.Point(612, 565)
        Me.DtpAusgabeZahlungsausgang.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DtpAusgabeZahlungsausgang.Name = "DtpAusgabeZahlungsausgang"
        Me.DtpAusgabeZahlungsausgang.Size = New System.Drawing.Size(154, 26)
        Me.DtpAusgabeZahlungsausgang.TabIndex = 2
        Me.DtpAusgabeZahlungsausgang.Visible = False
        '
        'TxtAusgabeAdresse
        '
        Me.TxtAusgabeAdresse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAusgabeAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAusgabeAdresse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeAdresse.Location = New System.Drawing.Point(228, 528)
        Me.TxtAusgabeAdresse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAusgabeAdresse.Name = "TxtAusgabeAdresse"
        Me.TxtAusgabeAdresse.Size = New System.Drawing.Size(515, 26)
        Me.TxtAusgabeAdresse.TabIndex = 0
        '
        'TxtAusgabeVerbindlichkeit
        '
        Me.TxtAusgabeVerbindlichkeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAusgabeVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAusgabeVerbindlichkeit.Location = New System.Drawing.Point(228, 602)
        Me.TxtAusgabeVerbindlichkeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAusgabeVerbindlichkeit.Name = "TxtAusgabeVerbindlichkeit"
        Me.TxtAusgabeVerbindlichkeit.Size = New System.Drawing.Size(149, 26)
        Me.TxtAusgabeVerbindlichkeit.TabIndex = 3
        Me.TxtAusgabeVerbindlichkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtAusgabeAnmerkungen
        '
        Me.TxtAusgabeAnmerkungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAusgabeAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAusgabeAnmerkungen.Location = New System.Drawing.Point(228, 639)
        Me.TxtAusgabeAnmerkungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAusgabeAnmerkungen.Multiline = True
        Me.TxtAusgabeAnmerkungen.Name = "TxtAusgabeAnmerkungen"
        Me.TxtAusgabeAnmerkungen.Size = New System.Drawing.Size(539, 73)
        Me.TxtAusgabeAnmerkungen.TabIndex = 6
        '
        'TxtAusgabeGezahlteVerbindlichkeit
        '
        Me.TxtAusgabeGezahlteVerbindlichkeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAusgabeGezahlteVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeGezahlteVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeGezahlteVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAusgabeGezahlteVerbindlichkeit.Location = New System.Drawing.Point(948, 516)
        Me.TxtAusgabeGezahlteVerbindlichkeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAusgabeGezahlteVerbindlichkeit.Name = "TxtAusgabeGezahlteVerbindlichkeit"
        Me.TxtAusgabeGezahlteVerbindlichkeit.Size = New System.Drawing.Size(149, 26)
        Me.TxtAusgabeGezahlteVerbindlichkeit.TabIndex = 4
        Me.TxtAusgabeGezahlteVerbindlichkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAusgabeGezahlteVerbindlichkeit.Visible = False
        '
        'TxtAusgabeRueckstandVerbindlichkeiten
        '
        Me.TxtAusgabeRueckstandVerbindlichkeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAusgabeRueckstandVerbindlichkeiten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeRueckstandVerbindlichkeiten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeRueckstandVerbindlichkeiten.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAusgabeRueckstandVerbindlichkeiten.Location = New System.Drawing.Point(948, 565)
        Me.TxtAusgabeRueckstandVerbindlichkeiten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAusgabeRueckstandVerbindlichkeiten.Name = "TxtAusgabeRueckstandVerbindlichkeiten"
        Me.TxtAusgabeRueckstandVerbindlichkeiten.Size = New System.Drawing.Size(149, 26)
        Me.TxtAusgabeRueckstandVerbindlichkeiten.TabIndex = 5
        Me.TxtAusgabeRueckstandVerbindlichkeiten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAusgabeRueckstandVerbindlichkeiten.Visible = False
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(780, 516)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(150, 49)
        Me.Label23.TabIndex = 71
        Me.Label23.Text = "gezahlte Verbindlichkeit"
        Me.Label23.Visible = False
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(780, 565)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(150, 49)
        Me.Label24.TabIndex = 70
        Me.Label24.Text = "Rückstand Verbindlichkeit"
        Me.Label24.Visible = False
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = False
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(12, 639)
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(210, 20)
        Me.Label25.TabIndex = 69
        Me.Label25.Text = "Anmerkungen"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(444, 559)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 49)
        Me.Label19.TabIndex = 68
        Me.Label19.Text = "Datum Zahlungsausgang"
        Me.Label19.Visible = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(12, 602)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 20)
        Me.Label21.TabIndex = 67
        Me.Label21.Text = "Verbindlichkeit"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(12, 565)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(135, 20)
        Me.Label20.TabIndex = 66
        Me.Label20.Text = "Datum Forderung"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(12, 528)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 20)
        Me.Label18.TabIndex = 65
        Me.Label18.Text = "Adresse"
        '
        'LvAusgaben
        '
        Me.LvAusgaben.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvAusgaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAusgaben.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader16, Me.ColumnHeader19})
        Me.LvAusgaben.ForeColor = System.Drawing.Color.Yellow
        Me.LvAusgaben.FullRowSelect = True
        Me.LvAusgaben.HideSelection = False
        Me.LvAusgaben.Location = New System.Drawing.Point(0, 5)
        Me.LvAusgaben.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LvAusgaben.Name = "LvAusgaben"
        Me.LvAusgaben.Size = New System.Drawing.Size(1554, 472)
        Me.LvAusgaben.TabIndex = 64
        Me.LvAusgaben.UseCompatibleStateImageBehavior = False
        Me.LvAusgaben.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Ausgabe"
        Me.ColumnHeader13.Width = 158
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Ford.Datum"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader14.Width = 147
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Verbindlichkeit"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader16.Width = 168
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Anmerkungen"
        Me.ColumnHeader19.Width = 300
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "FIMAN.chm"
        '
        'Fahrzeug_Verwaltung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1554, 864)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Fahrzeug_Verwaltung"
        Me.Text = "Fuhrpark-Verwaltung"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanStammdaten.ResumeLayout(False)
        Me.VSTab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.PanBerichte.ResumeLayout(False)
        Me.PanBerichte.PerformLayout()
        Me.PanZaehler.ResumeLayout(False)
        Me.PanZaehler.PerformLayout()
        Me.PanUebersicht.ResumeLayout(False)
        Me.PanUebersicht.PerformLayout()
        Me.PanAnschaffung.ResumeLayout(False)
        Me.PanAnschaffung.PerformLayout()
        Me.PanEinnahmen.ResumeLayout(False)
        Me.PanEinnahmen.PerformLayout()
        Me.PanAusgabe.ResumeLayout(False)
        Me.PanAusgabe.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
