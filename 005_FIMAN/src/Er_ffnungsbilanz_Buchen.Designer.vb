Partial Class Eröffnungsbilanz_Buchen
    Inherits System.Windows.Forms.Form

    'Hinweis: die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Eröffnungsbilanz_Buchen))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.VSTab1_Fortgeschrittene = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblKontoHabenStand = New System.Windows.Forms.Label()
        Me.LblKontoSollStand = New System.Windows.Forms.Label()
        Me.LvLetzteBuchungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cboWaehrungFortgeschrittene = New System.Windows.Forms.ComboBox()
        Me.txtText3 = New System.Windows.Forms.TextBox()
        Me.QTabControl1 = New System.Windows.Forms.TabControl()
        Me.QTabPage4 = New System.Windows.Forms.TabPage()
        Me.btnHilfeKontenplanAnpassen = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.QTabPage3 = New System.Windows.Forms.TabPage()
        Me.btnHilfeBuchungenDurchfuehren = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.QTabPage2 = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnHilfeZwischenspeichern = New System.Windows.Forms.Button()
        Me.QTabPage1 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12a = New System.Windows.Forms.Label()
        Me.QTabPage5 = New System.Windows.Forms.TabPage()
        Me.btnHilfeBilanzgliederungAnpassen = New System.Windows.Forms.Button()
        Me.Label11a = New System.Windows.Forms.Label()
        Me.QTabPage6 = New System.Windows.Forms.TabPage()
        Me.btnHilfeEBKAbschliessen = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtText2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Command29 = New System.Windows.Forms.Button()
        Me.LblKontoHaben = New System.Windows.Forms.Label()
        Me.LblKontoSoll = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.label8 = New System.Windows.Forms.LinkLabel()
        Me.label7 = New System.Windows.Forms.LinkLabel()
        Me.label6 = New System.Windows.Forms.LinkLabel()
        Me.label5 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnKontoHabenFortgeschrittene = New System.Windows.Forms.Button()
        Me.btnKontoSollFortgeschrittene = New System.Windows.Forms.Button()
        Me.btnKalenderFortgeschrittene = New System.Windows.Forms.Button()
        Me.cboKontoHaben = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll = New System.Windows.Forms.ComboBox()
        Me.txtBeleg = New System.Windows.Forms.TextBox()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.Bezeichnung4 = New System.Windows.Forms.Label()
        Me.Bezeichnung3 = New System.Windows.Forms.Label()
        Me.Bezeichnung2 = New System.Windows.Forms.Label()
        Me.Bezeichnung1 = New System.Windows.Forms.Label()
        Me.Bezeichnung6 = New System.Windows.Forms.Label()
        Me.Bezeichnung5 = New System.Windows.Forms.Label()
        Me.VSTab2_Beginner = New System.Windows.Forms.Panel()
        Me.btnEBKFuerFortgeschritteneVerwenden = New System.Windows.Forms.Button()
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.cboWaehrungEinsteiger = New System.Windows.Forms.ComboBox()
        Me.btnWeiterWillkommen = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblTitelWillkommen = New System.Windows.Forms.Label()
        Me.Picture6 = New System.Windows.Forms.Panel()
        Me.btnWeiterVermoegensaufbau = New System.Windows.Forms.Button()
        Me.btnZurueckVermoegensaufbau = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label33a = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.dgvPassiva = New System.Windows.Forms.DataGridView()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvAktiva = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.btnWeiterBestandskonten = New System.Windows.Forms.Button()
        Me.btnZurueckBestandskonten = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.btnSummeUebernehmenSoll = New System.Windows.Forms.Button()
        Me.txtBetragBestandskonten = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.dgvBestandskonten = New System.Windows.Forms.DataGridView()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Picture5 = New System.Windows.Forms.Panel()
        Me.btnWeiterVerbindlichkeiten = New System.Windows.Forms.Button()
        Me.btnZurueckVerbindlichkeiten = New System.Windows.Forms.Button()
        Me.btnSummeUebernehmenHaben = New System.Windows.Forms.Button()
        Me.txtBetragVerbindlichkeiten = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dgvVerbindlichkeiten = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label22a = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanProtokol = New System.Windows.Forms.Panel()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.btnFertig = New System.Windows.Forms.Button()
        Me.LbEBKAktivitaeten = New System.Windows.Forms.ListBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.VSTab1_Fortgeschrittene.SuspendLayout()
        Me.QTabControl1.SuspendLayout()
        Me.QTabPage4.SuspendLayout()
        Me.QTabPage3.SuspendLayout()
        Me.QTabPage2.SuspendLayout()
        Me.QTabPage1.SuspendLayout()
        Me.QTabPage5.SuspendLayout()
        Me.QTabPage6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.VSTab2_Beginner.SuspendLayout()
        Me.Picture3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture6.SuspendLayout()
        CType(Me.dgvPassiva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAktiva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture4.SuspendLayout()
        CType(Me.dgvBestandskonten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture5.SuspendLayout()
        CType(Me.dgvVerbindlichkeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanProtokol.SuspendLayout()
        Me.SuspendLayout()
        '
        'VSTab1_Fortgeschrittene
        '
        Me.VSTab1_Fortgeschrittene.BackColor = System.Drawing.Color.Transparent
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Label9)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.LblKontoHabenStand)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.LblKontoSollStand)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.LvLetzteBuchungen)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.cboWaehrungFortgeschrittene)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.txtText3)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.QTabControl1)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Label18)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.txtText2)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Label12)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Check3)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Check2)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Check1)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Command29)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.LblKontoHaben)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.LblKontoSoll)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Label11)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.GroupBox1)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.btnKontoHabenFortgeschrittene)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.btnKontoSollFortgeschrittene)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.btnKalenderFortgeschrittene)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.cboKontoHaben)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.cboKontoSoll)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.txtBeleg)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.txtBetrag)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.txtText1)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.txtDatum)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Bezeichnung4)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Bezeichnung3)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Bezeichnung2)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Bezeichnung1)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Bezeichnung6)
        Me.VSTab1_Fortgeschrittene.Controls.Add(Me.Bezeichnung5)
        resources.ApplyResources(Me.VSTab1_Fortgeschrittene, "VSTab1_Fortgeschrittene")
        Me.VSTab1_Fortgeschrittene.Name = "VSTab1_Fortgeschrittene"
        Me.HelpProvider1.SetShowHelp(Me.VSTab1_Fortgeschrittene, CType(resources.GetObject("VSTab1_Fortgeschrittene.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'LblKontoHabenStand
        '
        Me.LblKontoHabenStand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblKontoHabenStand, "LblKontoHabenStand")
        Me.LblKontoHabenStand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblKontoHabenStand.Name = "LblKontoHabenStand"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoHabenStand, CType(resources.GetObject("LblKontoHabenStand.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LblKontoHabenStand, resources.GetString("LblKontoHabenStand.ToolTip"))
        '
        'LblKontoSollStand
        '
        Me.LblKontoSollStand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblKontoSollStand, "LblKontoSollStand")
        Me.LblKontoSollStand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblKontoSollStand.Name = "LblKontoSollStand"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoSollStand, CType(resources.GetObject("LblKontoSollStand.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LblKontoSollStand, resources.GetString("LblKontoSollStand.ToolTip"))
        '
        'LvLetzteBuchungen
        '
        resources.ApplyResources(Me.LvLetzteBuchungen, "LvLetzteBuchungen")
        Me.LvLetzteBuchungen.BackColor = System.Drawing.Color.Black
        Me.LvLetzteBuchungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.LvLetzteBuchungen.HideSelection = False
        Me.LvLetzteBuchungen.Name = "LvLetzteBuchungen"
        Me.LvLetzteBuchungen.UseCompatibleStateImageBehavior = False
        Me.LvLetzteBuchungen.View = System.Windows.Forms.View.Details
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
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'cboWaehrungFortgeschrittene
        '
        Me.cboWaehrungFortgeschrittene.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrungFortgeschrittene, "cboWaehrungFortgeschrittene")
        Me.cboWaehrungFortgeschrittene.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungFortgeschrittene.FormattingEnabled = True
        Me.cboWaehrungFortgeschrittene.Name = "cboWaehrungFortgeschrittene"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungFortgeschrittene, CType(resources.GetObject("cboWaehrungFortgeschrittene.ShowHelp"), Boolean))
        '
        'txtText3
        '
        Me.txtText3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtText3, "txtText3")
        Me.txtText3.ForeColor = System.Drawing.Color.Yellow
        Me.txtText3.Name = "txtText3"
        Me.HelpProvider1.SetShowHelp(Me.txtText3, CType(resources.GetObject("txtText3.ShowHelp"), Boolean))
        '
        'QTabControl1
        '
        resources.ApplyResources(Me.QTabControl1, "QTabControl1")
        Me.QTabControl1.Controls.Add(Me.QTabPage4)
        Me.QTabControl1.Controls.Add(Me.QTabPage3)
        Me.QTabControl1.Controls.Add(Me.QTabPage2)
        Me.QTabControl1.Controls.Add(Me.QTabPage1)
        Me.QTabControl1.Controls.Add(Me.QTabPage5)
        Me.QTabControl1.Controls.Add(Me.QTabPage6)
        Me.QTabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.QTabControl1.Name = "QTabControl1"
        Me.QTabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.QTabControl1, CType(resources.GetObject("QTabControl1.ShowHelp"), Boolean))
        '
        'QTabPage4
        '
        Me.QTabPage4.Controls.Add(Me.btnHilfeKontenplanAnpassen)
        Me.QTabPage4.Controls.Add(Me.Label17)
        resources.ApplyResources(Me.QTabPage4, "QTabPage4")
        Me.QTabPage4.Name = "QTabPage4"
        Me.HelpProvider1.SetShowHelp(Me.QTabPage4, CType(resources.GetObject("QTabPage4.ShowHelp"), Boolean))
        '
        'btnHilfeKontenplanAnpassen
        '
        Me.btnHilfeKontenplanAnpassen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHilfeKontenplanAnpassen, "btnHilfeKontenplanAnpassen")
        Me.btnHilfeKontenplanAnpassen.Name = "btnHilfeKontenplanAnpassen"
        Me.HelpProvider1.SetShowHelp(Me.btnHilfeKontenplanAnpassen, CType(resources.GetObject("btnHilfeKontenplanAnpassen.ShowHelp"), Boolean))
        Me.btnHilfeKontenplanAnpassen.UseVisualStyleBackColor = False
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'QTabPage3
        '
        Me.QTabPage3.Controls.Add(Me.btnHilfeBuchungenDurchfuehren)
        Me.QTabPage3.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.QTabPage3, "QTabPage3")
        Me.QTabPage3.Name = "QTabPage3"
        Me.HelpProvider1.SetShowHelp(Me.QTabPage3, CType(resources.GetObject("QTabPage3.ShowHelp"), Boolean))
        '
        'btnHilfeBuchungenDurchfuehren
        '
        Me.btnHilfeBuchungenDurchfuehren.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHilfeBuchungenDurchfuehren, "btnHilfeBuchungenDurchfuehren")
        Me.btnHilfeBuchungenDurchfuehren.Name = "btnHilfeBuchungenDurchfuehren"
        Me.HelpProvider1.SetShowHelp(Me.btnHilfeBuchungenDurchfuehren, CType(resources.GetObject("btnHilfeBuchungenDurchfuehren.ShowHelp"), Boolean))
        Me.btnHilfeBuchungenDurchfuehren.UseVisualStyleBackColor = False
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'QTabPage2
        '
        Me.QTabPage2.Controls.Add(Me.Label15)
        Me.QTabPage2.Controls.Add(Me.btnHilfeZwischenspeichern)
        resources.ApplyResources(Me.QTabPage2, "QTabPage2")
        Me.QTabPage2.Name = "QTabPage2"
        Me.HelpProvider1.SetShowHelp(Me.QTabPage2, CType(resources.GetObject("QTabPage2.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'btnHilfeZwischenspeichern
        '
        Me.btnHilfeZwischenspeichern.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHilfeZwischenspeichern, "btnHilfeZwischenspeichern")
        Me.btnHilfeZwischenspeichern.Name = "btnHilfeZwischenspeichern"
        Me.HelpProvider1.SetShowHelp(Me.btnHilfeZwischenspeichern, CType(resources.GetObject("btnHilfeZwischenspeichern.ShowHelp"), Boolean))
        Me.btnHilfeZwischenspeichern.UseVisualStyleBackColor = False
        '
        'QTabPage1
        '
        Me.QTabPage1.Controls.Add(Me.Label13)
        Me.QTabPage1.Controls.Add(Me.Label12a)
        resources.ApplyResources(Me.QTabPage1, "QTabPage1")
        Me.QTabPage1.Name = "QTabPage1"
        Me.HelpProvider1.SetShowHelp(Me.QTabPage1, CType(resources.GetObject("QTabPage1.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label12a
        '
        Me.Label12a.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label12a, "Label12a")
        Me.Label12a.Name = "Label12a"
        Me.HelpProvider1.SetShowHelp(Me.Label12a, CType(resources.GetObject("Label12a.ShowHelp"), Boolean))
        '
        'QTabPage5
        '
        Me.QTabPage5.Controls.Add(Me.btnHilfeBilanzgliederungAnpassen)
        Me.QTabPage5.Controls.Add(Me.Label11a)
        resources.ApplyResources(Me.QTabPage5, "QTabPage5")
        Me.QTabPage5.Name = "QTabPage5"
        Me.HelpProvider1.SetShowHelp(Me.QTabPage5, CType(resources.GetObject("QTabPage5.ShowHelp"), Boolean))
        '
        'btnHilfeBilanzgliederungAnpassen
        '
        Me.btnHilfeBilanzgliederungAnpassen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHilfeBilanzgliederungAnpassen, "btnHilfeBilanzgliederungAnpassen")
        Me.btnHilfeBilanzgliederungAnpassen.Name = "btnHilfeBilanzgliederungAnpassen"
        Me.HelpProvider1.SetShowHelp(Me.btnHilfeBilanzgliederungAnpassen, CType(resources.GetObject("btnHilfeBilanzgliederungAnpassen.ShowHelp"), Boolean))
        Me.btnHilfeBilanzgliederungAnpassen.UseVisualStyleBackColor = False
        '
        'Label11a
        '
        resources.ApplyResources(Me.Label11a, "Label11a")
        Me.Label11a.Name = "Label11a"
        Me.HelpProvider1.SetShowHelp(Me.Label11a, CType(resources.GetObject("Label11a.ShowHelp"), Boolean))
        '
        'QTabPage6
        '
        Me.QTabPage6.Controls.Add(Me.btnHilfeEBKAbschliessen)
        Me.QTabPage6.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.QTabPage6, "QTabPage6")
        Me.QTabPage6.Name = "QTabPage6"
        Me.HelpProvider1.SetShowHelp(Me.QTabPage6, CType(resources.GetObject("QTabPage6.ShowHelp"), Boolean))
        '
        'btnHilfeEBKAbschliessen
        '
        Me.btnHilfeEBKAbschliessen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHilfeEBKAbschliessen, "btnHilfeEBKAbschliessen")
        Me.btnHilfeEBKAbschliessen.Name = "btnHilfeEBKAbschliessen"
        Me.HelpProvider1.SetShowHelp(Me.btnHilfeEBKAbschliessen, CType(resources.GetObject("btnHilfeEBKAbschliessen.ShowHelp"), Boolean))
        Me.btnHilfeEBKAbschliessen.UseVisualStyleBackColor = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        '
        'txtText2
        '
        Me.txtText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtText2, "txtText2")
        Me.txtText2.ForeColor = System.Drawing.Color.Yellow
        Me.txtText2.Name = "txtText2"
        Me.HelpProvider1.SetShowHelp(Me.txtText2, CType(resources.GetObject("txtText2.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Yellow
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Check3
        '
        resources.ApplyResources(Me.Check3, "Check3")
        Me.Check3.Name = "Check3"
        Me.HelpProvider1.SetShowHelp(Me.Check3, CType(resources.GetObject("Check3.ShowHelp"), Boolean))
        Me.Check3.UseVisualStyleBackColor = True
        '
        'Check2
        '
        resources.ApplyResources(Me.Check2, "Check2")
        Me.Check2.Name = "Check2"
        Me.HelpProvider1.SetShowHelp(Me.Check2, CType(resources.GetObject("Check2.ShowHelp"), Boolean))
        Me.Check2.UseVisualStyleBackColor = True
        '
        'Check1
        '
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.Name = "Check1"
        Me.HelpProvider1.SetShowHelp(Me.Check1, CType(resources.GetObject("Check1.ShowHelp"), Boolean))
        Me.Check1.UseVisualStyleBackColor = True
        '
        'Command29
        '
        resources.ApplyResources(Me.Command29, "Command29")
        Me.Command29.BackColor = System.Drawing.Color.Transparent
        Me.Command29.Name = "Command29"
        Me.HelpProvider1.SetShowHelp(Me.Command29, CType(resources.GetObject("Command29.ShowHelp"), Boolean))
        Me.Command29.UseVisualStyleBackColor = False
        '
        'LblKontoHaben
        '
        Me.LblKontoHaben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblKontoHaben, "LblKontoHaben")
        Me.LblKontoHaben.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblKontoHaben.Name = "LblKontoHaben"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoHaben, CType(resources.GetObject("LblKontoHaben.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LblKontoHaben, resources.GetString("LblKontoHaben.ToolTip"))
        '
        'LblKontoSoll
        '
        Me.LblKontoSoll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblKontoSoll, "LblKontoSoll")
        Me.LblKontoSoll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblKontoSoll.Name = "LblKontoSoll"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoSoll, CType(resources.GetObject("LblKontoSoll.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LblKontoSoll, resources.GetString("LblKontoSoll.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.label8)
        Me.GroupBox1.Controls.Add(Me.label7)
        Me.GroupBox1.Controls.Add(Me.label6)
        Me.GroupBox1.Controls.Add(Me.label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        '
        'label8
        '
        Me.label8.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.label8, "label8")
        Me.label8.Name = "label8"
        Me.HelpProvider1.SetShowHelp(Me.label8, CType(resources.GetObject("label8.ShowHelp"), Boolean))
        Me.label8.TabStop = True
        '
        'label7
        '
        Me.label7.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.label7, "label7")
        Me.label7.Name = "label7"
        Me.HelpProvider1.SetShowHelp(Me.label7, CType(resources.GetObject("label7.ShowHelp"), Boolean))
        Me.label7.TabStop = True
        '
        'label6
        '
        Me.label6.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.label6, "label6")
        Me.label6.Name = "label6"
        Me.HelpProvider1.SetShowHelp(Me.label6, CType(resources.GetObject("label6.ShowHelp"), Boolean))
        Me.label6.TabStop = True
        '
        'label5
        '
        Me.label5.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.label5, "label5")
        Me.label5.Name = "label5"
        Me.HelpProvider1.SetShowHelp(Me.label5, CType(resources.GetObject("label5.ShowHelp"), Boolean))
        Me.label5.TabStop = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'btnKontoHabenFortgeschrittene
        '
        Me.btnKontoHabenFortgeschrittene.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnKontoHabenFortgeschrittene, "btnKontoHabenFortgeschrittene")
        Me.btnKontoHabenFortgeschrittene.Name = "btnKontoHabenFortgeschrittene"
        Me.HelpProvider1.SetShowHelp(Me.btnKontoHabenFortgeschrittene, CType(resources.GetObject("btnKontoHabenFortgeschrittene.ShowHelp"), Boolean))
        Me.btnKontoHabenFortgeschrittene.TabStop = False
        Me.btnKontoHabenFortgeschrittene.UseVisualStyleBackColor = False
        '
        'btnKontoSollFortgeschrittene
        '
        Me.btnKontoSollFortgeschrittene.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnKontoSollFortgeschrittene, "btnKontoSollFortgeschrittene")
        Me.btnKontoSollFortgeschrittene.Name = "btnKontoSollFortgeschrittene"
        Me.HelpProvider1.SetShowHelp(Me.btnKontoSollFortgeschrittene, CType(resources.GetObject("btnKontoSollFortgeschrittene.ShowHelp"), Boolean))
        Me.btnKontoSollFortgeschrittene.TabStop = False
        Me.btnKontoSollFortgeschrittene.UseVisualStyleBackColor = False
        '
        'btnKalenderFortgeschrittene
        '
        Me.btnKalenderFortgeschrittene.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnKalenderFortgeschrittene, "btnKalenderFortgeschrittene")
        Me.btnKalenderFortgeschrittene.Name = "btnKalenderFortgeschrittene"
        Me.HelpProvider1.SetShowHelp(Me.btnKalenderFortgeschrittene, CType(resources.GetObject("btnKalenderFortgeschrittene.ShowHelp"), Boolean))
        Me.btnKalenderFortgeschrittene.UseVisualStyleBackColor = False
        '
        'cboKontoHaben
        '
        Me.cboKontoHaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben, "cboKontoHaben")
        Me.cboKontoHaben.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben.FormattingEnabled = True
        Me.cboKontoHaben.Name = "cboKontoHaben"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben, CType(resources.GetObject("cboKontoHaben.ShowHelp"), Boolean))
        '
        'cboKontoSoll
        '
        Me.cboKontoSoll.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll, "cboKontoSoll")
        Me.cboKontoSoll.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll.FormattingEnabled = True
        Me.cboKontoSoll.Name = "cboKontoSoll"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll, CType(resources.GetObject("cboKontoSoll.ShowHelp"), Boolean))
        '
        'txtBeleg
        '
        Me.txtBeleg.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBeleg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBeleg, "txtBeleg")
        Me.txtBeleg.ForeColor = System.Drawing.Color.Yellow
        Me.txtBeleg.Name = "txtBeleg"
        Me.HelpProvider1.SetShowHelp(Me.txtBeleg, CType(resources.GetObject("txtBeleg.ShowHelp"), Boolean))
        '
        'txtBetrag
        '
        Me.txtBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetrag, "txtBetrag")
        Me.txtBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetrag.Name = "txtBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtBetrag, CType(resources.GetObject("txtBetrag.ShowHelp"), Boolean))
        '
        'txtText1
        '
        Me.txtText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtText1, "txtText1")
        Me.txtText1.ForeColor = System.Drawing.Color.Yellow
        Me.txtText1.Name = "txtText1"
        Me.HelpProvider1.SetShowHelp(Me.txtText1, CType(resources.GetObject("txtText1.ShowHelp"), Boolean))
        '
        'txtDatum
        '
        Me.txtDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDatum, "txtDatum")
        Me.txtDatum.ForeColor = System.Drawing.Color.Yellow
        Me.txtDatum.Name = "txtDatum"
        Me.HelpProvider1.SetShowHelp(Me.txtDatum, CType(resources.GetObject("txtDatum.ShowHelp"), Boolean))
        '
        'Bezeichnung4
        '
        resources.ApplyResources(Me.Bezeichnung4, "Bezeichnung4")
        Me.Bezeichnung4.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung4.Name = "Bezeichnung4"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung4, CType(resources.GetObject("Bezeichnung4.ShowHelp"), Boolean))
        '
        'Bezeichnung3
        '
        resources.ApplyResources(Me.Bezeichnung3, "Bezeichnung3")
        Me.Bezeichnung3.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung3.Name = "Bezeichnung3"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung3, CType(resources.GetObject("Bezeichnung3.ShowHelp"), Boolean))
        '
        'Bezeichnung2
        '
        resources.ApplyResources(Me.Bezeichnung2, "Bezeichnung2")
        Me.Bezeichnung2.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung2.Name = "Bezeichnung2"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung2, CType(resources.GetObject("Bezeichnung2.ShowHelp"), Boolean))
        '
        'Bezeichnung1
        '
        resources.ApplyResources(Me.Bezeichnung1, "Bezeichnung1")
        Me.Bezeichnung1.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung1.Name = "Bezeichnung1"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung1, CType(resources.GetObject("Bezeichnung1.ShowHelp"), Boolean))
        '
        'Bezeichnung6
        '
        resources.ApplyResources(Me.Bezeichnung6, "Bezeichnung6")
        Me.Bezeichnung6.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung6.Name = "Bezeichnung6"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung6, CType(resources.GetObject("Bezeichnung6.ShowHelp"), Boolean))
        '
        'Bezeichnung5
        '
        resources.ApplyResources(Me.Bezeichnung5, "Bezeichnung5")
        Me.Bezeichnung5.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung5.Name = "Bezeichnung5"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung5, CType(resources.GetObject("Bezeichnung5.ShowHelp"), Boolean))
        '
        'VSTab2_Beginner
        '
        Me.VSTab2_Beginner.BackColor = System.Drawing.Color.Transparent
        Me.VSTab2_Beginner.Controls.Add(Me.btnEBKFuerFortgeschritteneVerwenden)
        Me.VSTab2_Beginner.Controls.Add(Me.Picture3)
        Me.VSTab2_Beginner.Controls.Add(Me.Picture6)
        Me.VSTab2_Beginner.Controls.Add(Me.Picture4)
        Me.VSTab2_Beginner.Controls.Add(Me.Picture5)
        resources.ApplyResources(Me.VSTab2_Beginner, "VSTab2_Beginner")
        Me.VSTab2_Beginner.Name = "VSTab2_Beginner"
        Me.HelpProvider1.SetShowHelp(Me.VSTab2_Beginner, CType(resources.GetObject("VSTab2_Beginner.ShowHelp"), Boolean))
        '
        'btnEBKFuerFortgeschritteneVerwenden
        '
        resources.ApplyResources(Me.btnEBKFuerFortgeschritteneVerwenden, "btnEBKFuerFortgeschritteneVerwenden")
        Me.btnEBKFuerFortgeschritteneVerwenden.BackColor = System.Drawing.Color.Transparent
        Me.btnEBKFuerFortgeschritteneVerwenden.Name = "btnEBKFuerFortgeschritteneVerwenden"
        Me.HelpProvider1.SetShowHelp(Me.btnEBKFuerFortgeschritteneVerwenden, CType(resources.GetObject("btnEBKFuerFortgeschritteneVerwenden.ShowHelp"), Boolean))
        Me.btnEBKFuerFortgeschritteneVerwenden.UseVisualStyleBackColor = False
        '
        'Picture3
        '
        resources.ApplyResources(Me.Picture3, "Picture3")
        Me.Picture3.BackColor = System.Drawing.Color.Transparent
        Me.Picture3.Controls.Add(Me.cboWaehrungEinsteiger)
        Me.Picture3.Controls.Add(Me.btnWeiterWillkommen)
        Me.Picture3.Controls.Add(Me.PictureBox2)
        Me.Picture3.Controls.Add(Me.Label40)
        Me.Picture3.Controls.Add(Me.Label39)
        Me.Picture3.Controls.Add(Me.Label38)
        Me.Picture3.Controls.Add(Me.Label35)
        Me.Picture3.Controls.Add(Me.Label32)
        Me.Picture3.Controls.Add(Me.lblTitelWillkommen)
        Me.Picture3.Name = "Picture3"
        Me.HelpProvider1.SetShowHelp(Me.Picture3, CType(resources.GetObject("Picture3.ShowHelp"), Boolean))
        '
        'cboWaehrungEinsteiger
        '
        Me.cboWaehrungEinsteiger.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrungEinsteiger, "cboWaehrungEinsteiger")
        Me.cboWaehrungEinsteiger.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungEinsteiger.FormattingEnabled = True
        Me.cboWaehrungEinsteiger.Name = "cboWaehrungEinsteiger"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungEinsteiger, CType(resources.GetObject("cboWaehrungEinsteiger.ShowHelp"), Boolean))
        '
        'btnWeiterWillkommen
        '
        resources.ApplyResources(Me.btnWeiterWillkommen, "btnWeiterWillkommen")
        Me.btnWeiterWillkommen.BackColor = System.Drawing.Color.Transparent
        Me.btnWeiterWillkommen.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiterWillkommen.Name = "btnWeiterWillkommen"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiterWillkommen, CType(resources.GetObject("btnWeiterWillkommen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnWeiterWillkommen, resources.GetString("btnWeiterWillkommen.ToolTip"))
        Me.btnWeiterWillkommen.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Image = My.Resources.Resources._16info
        Me.PictureBox2.Name = "PictureBox2"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox2, CType(resources.GetObject("PictureBox2.ShowHelp"), Boolean))
        Me.PictureBox2.TabStop = False
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'lblTitelWillkommen
        '
        resources.ApplyResources(Me.lblTitelWillkommen, "lblTitelWillkommen")
        Me.lblTitelWillkommen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTitelWillkommen.Name = "lblTitelWillkommen"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelWillkommen, CType(resources.GetObject("lblTitelWillkommen.ShowHelp"), Boolean))
        '
        'Picture6
        '
        resources.ApplyResources(Me.Picture6, "Picture6")
        Me.Picture6.BackColor = System.Drawing.Color.Transparent
        Me.Picture6.Controls.Add(Me.btnWeiterVermoegensaufbau)
        Me.Picture6.Controls.Add(Me.btnZurueckVermoegensaufbau)
        Me.Picture6.Controls.Add(Me.Label36)
        Me.Picture6.Controls.Add(Me.Label34)
        Me.Picture6.Controls.Add(Me.Label33)
        Me.Picture6.Controls.Add(Me.Label33a)
        Me.Picture6.Controls.Add(Me.Label43)
        Me.Picture6.Controls.Add(Me.Label31)
        Me.Picture6.Controls.Add(Me.Label41)
        Me.Picture6.Controls.Add(Me.Label28)
        Me.Picture6.Controls.Add(Me.dgvPassiva)
        Me.Picture6.Controls.Add(Me.dgvAktiva)
        Me.Picture6.Controls.Add(Me.Label27)
        Me.Picture6.Controls.Add(Me.Label26)
        Me.Picture6.Controls.Add(Me.Label25)
        Me.Picture6.Name = "Picture6"
        Me.HelpProvider1.SetShowHelp(Me.Picture6, CType(resources.GetObject("Picture6.ShowHelp"), Boolean))
        '
        'btnWeiterVermoegensaufbau
        '
        resources.ApplyResources(Me.btnWeiterVermoegensaufbau, "btnWeiterVermoegensaufbau")
        Me.btnWeiterVermoegensaufbau.BackColor = System.Drawing.Color.Transparent
        Me.btnWeiterVermoegensaufbau.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnWeiterVermoegensaufbau.Name = "btnWeiterVermoegensaufbau"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiterVermoegensaufbau, CType(resources.GetObject("btnWeiterVermoegensaufbau.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnWeiterVermoegensaufbau, resources.GetString("btnWeiterVermoegensaufbau.ToolTip"))
        Me.btnWeiterVermoegensaufbau.UseVisualStyleBackColor = False
        '
        'btnZurueckVermoegensaufbau
        '
        resources.ApplyResources(Me.btnZurueckVermoegensaufbau, "btnZurueckVermoegensaufbau")
        Me.btnZurueckVermoegensaufbau.BackColor = System.Drawing.Color.Transparent
        Me.btnZurueckVermoegensaufbau.Image = My.Resources.Resources.Vista_links
        Me.btnZurueckVermoegensaufbau.Name = "btnZurueckVermoegensaufbau"
        Me.HelpProvider1.SetShowHelp(Me.btnZurueckVermoegensaufbau, CType(resources.GetObject("btnZurueckVermoegensaufbau.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnZurueckVermoegensaufbau, resources.GetString("btnZurueckVermoegensaufbau.ToolTip"))
        Me.btnZurueckVermoegensaufbau.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'Label33a
        '
        resources.ApplyResources(Me.Label33a, "Label33a")
        Me.Label33a.ForeColor = System.Drawing.Color.White
        Me.Label33a.Name = "Label33a"
        Me.HelpProvider1.SetShowHelp(Me.Label33a, CType(resources.GetObject("Label33a.ShowHelp"), Boolean))
        '
        'Label43
        '
        Me.Label43.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'Label41
        '
        Me.Label41.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        '
        'dgvPassiva
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvPassiva.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPassiva.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.dgvPassiva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPassiva.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column10, Me.Column11, Me.Column12})
        resources.ApplyResources(Me.dgvPassiva, "dgvPassiva")
        Me.dgvPassiva.Name = "dgvPassiva"
        Me.dgvPassiva.RowHeadersVisible = False
        Me.HelpProvider1.SetShowHelp(Me.dgvPassiva, CType(resources.GetObject("dgvPassiva.ShowHelp"), Boolean))
        '
        'Column10
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Column10, "Column10")
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Column11, "Column11")
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Column12, "Column12")
        Me.Column12.Name = "Column12"
        '
        'dgvAktiva
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvAktiva.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvAktiva.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.dgvAktiva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAktiva.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column8, Me.Column9})
        resources.ApplyResources(Me.dgvAktiva, "dgvAktiva")
        Me.dgvAktiva.Name = "dgvAktiva"
        Me.dgvAktiva.RowHeadersVisible = False
        Me.HelpProvider1.SetShowHelp(Me.dgvAktiva, CType(resources.GetObject("dgvAktiva.ShowHelp"), Boolean))
        '
        'Column7
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Column7, "Column7")
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Column8, "Column8")
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Column9, "Column9")
        Me.Column9.Name = "Column9"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Picture4
        '
        resources.ApplyResources(Me.Picture4, "Picture4")
        Me.Picture4.BackColor = System.Drawing.Color.Transparent
        Me.Picture4.Controls.Add(Me.btnWeiterBestandskonten)
        Me.Picture4.Controls.Add(Me.btnZurueckBestandskonten)
        Me.Picture4.Controls.Add(Me.Label47)
        Me.Picture4.Controls.Add(Me.btnSummeUebernehmenSoll)
        Me.Picture4.Controls.Add(Me.txtBetragBestandskonten)
        Me.Picture4.Controls.Add(Me.Label22)
        Me.Picture4.Controls.Add(Me.Label46)
        Me.Picture4.Controls.Add(Me.Label45)
        Me.Picture4.Controls.Add(Me.dgvBestandskonten)
        Me.Picture4.Controls.Add(Me.Label44)
        Me.Picture4.Controls.Add(Me.Label42)
        Me.Picture4.Name = "Picture4"
        Me.HelpProvider1.SetShowHelp(Me.Picture4, CType(resources.GetObject("Picture4.ShowHelp"), Boolean))
        '
        'btnWeiterBestandskonten
        '
        resources.ApplyResources(Me.btnWeiterBestandskonten, "btnWeiterBestandskonten")
        Me.btnWeiterBestandskonten.BackColor = System.Drawing.Color.Transparent
        Me.btnWeiterBestandskonten.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiterBestandskonten.Name = "btnWeiterBestandskonten"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiterBestandskonten, CType(resources.GetObject("btnWeiterBestandskonten.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnWeiterBestandskonten, resources.GetString("btnWeiterBestandskonten.ToolTip"))
        Me.btnWeiterBestandskonten.UseVisualStyleBackColor = False
        '
        'btnZurueckBestandskonten
        '
        resources.ApplyResources(Me.btnZurueckBestandskonten, "btnZurueckBestandskonten")
        Me.btnZurueckBestandskonten.BackColor = System.Drawing.Color.Transparent
        Me.btnZurueckBestandskonten.Image = My.Resources.Resources.Vista_links
        Me.btnZurueckBestandskonten.Name = "btnZurueckBestandskonten"
        Me.HelpProvider1.SetShowHelp(Me.btnZurueckBestandskonten, CType(resources.GetObject("btnZurueckBestandskonten.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnZurueckBestandskonten, resources.GetString("btnZurueckBestandskonten.ToolTip"))
        Me.btnZurueckBestandskonten.UseVisualStyleBackColor = False
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        '
        'btnSummeUebernehmenSoll
        '
        Me.btnSummeUebernehmenSoll.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnSummeUebernehmenSoll, "btnSummeUebernehmenSoll")
        Me.btnSummeUebernehmenSoll.Name = "btnSummeUebernehmenSoll"
        Me.HelpProvider1.SetShowHelp(Me.btnSummeUebernehmenSoll, CType(resources.GetObject("btnSummeUebernehmenSoll.ShowHelp"), Boolean))
        Me.btnSummeUebernehmenSoll.UseVisualStyleBackColor = False
        '
        'txtBetragBestandskonten
        '
        resources.ApplyResources(Me.txtBetragBestandskonten, "txtBetragBestandskonten")
        Me.txtBetragBestandskonten.Name = "txtBetragBestandskonten"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragBestandskonten, CType(resources.GetObject("txtBetragBestandskonten.ShowHelp"), Boolean))
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        '
        'dgvBestandskonten
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvBestandskonten.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvBestandskonten.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.dgvBestandskonten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBestandskonten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6})
        resources.ApplyResources(Me.dgvBestandskonten, "dgvBestandskonten")
        Me.dgvBestandskonten.Name = "dgvBestandskonten"
        Me.dgvBestandskonten.RowHeadersVisible = False
        Me.HelpProvider1.SetShowHelp(Me.dgvBestandskonten, CType(resources.GetObject("dgvBestandskonten.ShowHelp"), Boolean))
        '
        'Column4
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'Picture5
        '
        resources.ApplyResources(Me.Picture5, "Picture5")
        Me.Picture5.BackColor = System.Drawing.Color.Transparent
        Me.Picture5.Controls.Add(Me.btnWeiterVerbindlichkeiten)
        Me.Picture5.Controls.Add(Me.btnZurueckVerbindlichkeiten)
        Me.Picture5.Controls.Add(Me.btnSummeUebernehmenHaben)
        Me.Picture5.Controls.Add(Me.txtBetragVerbindlichkeiten)
        Me.Picture5.Controls.Add(Me.Label29)
        Me.Picture5.Controls.Add(Me.Label24)
        Me.Picture5.Controls.Add(Me.Label23)
        Me.Picture5.Controls.Add(Me.dgvVerbindlichkeiten)
        Me.Picture5.Controls.Add(Me.Label22a)
        Me.Picture5.Controls.Add(Me.Label21)
        Me.Picture5.Name = "Picture5"
        Me.HelpProvider1.SetShowHelp(Me.Picture5, CType(resources.GetObject("Picture5.ShowHelp"), Boolean))
        '
        'btnWeiterVerbindlichkeiten
        '
        resources.ApplyResources(Me.btnWeiterVerbindlichkeiten, "btnWeiterVerbindlichkeiten")
        Me.btnWeiterVerbindlichkeiten.BackColor = System.Drawing.Color.Transparent
        Me.btnWeiterVerbindlichkeiten.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiterVerbindlichkeiten.Name = "btnWeiterVerbindlichkeiten"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiterVerbindlichkeiten, CType(resources.GetObject("btnWeiterVerbindlichkeiten.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnWeiterVerbindlichkeiten, resources.GetString("btnWeiterVerbindlichkeiten.ToolTip"))
        Me.btnWeiterVerbindlichkeiten.UseVisualStyleBackColor = False
        '
        'btnZurueckVerbindlichkeiten
        '
        resources.ApplyResources(Me.btnZurueckVerbindlichkeiten, "btnZurueckVerbindlichkeiten")
        Me.btnZurueckVerbindlichkeiten.BackColor = System.Drawing.Color.Transparent
        Me.btnZurueckVerbindlichkeiten.Image = My.Resources.Resources.Vista_links
        Me.btnZurueckVerbindlichkeiten.Name = "btnZurueckVerbindlichkeiten"
        Me.HelpProvider1.SetShowHelp(Me.btnZurueckVerbindlichkeiten, CType(resources.GetObject("btnZurueckVerbindlichkeiten.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnZurueckVerbindlichkeiten, resources.GetString("btnZurueckVerbindlichkeiten.ToolTip"))
        Me.btnZurueckVerbindlichkeiten.UseVisualStyleBackColor = False
        '
        'btnSummeUebernehmenHaben
        '
        Me.btnSummeUebernehmenHaben.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnSummeUebernehmenHaben, "btnSummeUebernehmenHaben")
        Me.btnSummeUebernehmenHaben.Name = "btnSummeUebernehmenHaben"
        Me.HelpProvider1.SetShowHelp(Me.btnSummeUebernehmenHaben, CType(resources.GetObject("btnSummeUebernehmenHaben.ShowHelp"), Boolean))
        Me.btnSummeUebernehmenHaben.UseVisualStyleBackColor = False
        '
        'txtBetragVerbindlichkeiten
        '
        Me.txtBetragVerbindlichkeiten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragVerbindlichkeiten, "txtBetragVerbindlichkeiten")
        Me.txtBetragVerbindlichkeiten.Name = "txtBetragVerbindlichkeiten"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragVerbindlichkeiten, CType(resources.GetObject("txtBetragVerbindlichkeiten.ShowHelp"), Boolean))
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'dgvVerbindlichkeiten
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvVerbindlichkeiten.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvVerbindlichkeiten.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.dgvVerbindlichkeiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVerbindlichkeiten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        resources.ApplyResources(Me.dgvVerbindlichkeiten, "dgvVerbindlichkeiten")
        Me.dgvVerbindlichkeiten.Name = "dgvVerbindlichkeiten"
        Me.dgvVerbindlichkeiten.RowHeadersVisible = False
        Me.HelpProvider1.SetShowHelp(Me.dgvVerbindlichkeiten, CType(resources.GetObject("dgvVerbindlichkeiten.ShowHelp"), Boolean))
        '
        'Column1
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        '
        'Label22a
        '
        Me.Label22a.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label22a, "Label22a")
        Me.Label22a.Name = "Label22a"
        Me.HelpProvider1.SetShowHelp(Me.Label22a, CType(resources.GetObject("Label22a.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'PanProtokol
        '
        Me.PanProtokol.BackColor = System.Drawing.Color.Transparent
        Me.PanProtokol.Controls.Add(Me.Label72)
        Me.PanProtokol.Controls.Add(Me.btnFertig)
        Me.PanProtokol.Controls.Add(Me.LbEBKAktivitaeten)
        resources.ApplyResources(Me.PanProtokol, "PanProtokol")
        Me.PanProtokol.Name = "PanProtokol"
        Me.HelpProvider1.SetShowHelp(Me.PanProtokol, CType(resources.GetObject("PanProtokol.ShowHelp"), Boolean))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"), Boolean))
        '
        'btnFertig
        '
        resources.ApplyResources(Me.btnFertig, "btnFertig")
        Me.btnFertig.BackColor = System.Drawing.Color.Transparent
        Me.btnFertig.Image = My.Resources.Resources.Vista_rechts
        Me.btnFertig.Name = "btnFertig"
        Me.HelpProvider1.SetShowHelp(Me.btnFertig, CType(resources.GetObject("btnFertig.ShowHelp"), Boolean))
        Me.btnFertig.UseVisualStyleBackColor = False
        '
        'LbEBKAktivitaeten
        '
        resources.ApplyResources(Me.LbEBKAktivitaeten, "LbEBKAktivitaeten")
        Me.LbEBKAktivitaeten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbEBKAktivitaeten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbEBKAktivitaeten.ForeColor = System.Drawing.Color.White
        Me.LbEBKAktivitaeten.FormattingEnabled = True
        Me.LbEBKAktivitaeten.Name = "LbEBKAktivitaeten"
        Me.HelpProvider1.SetShowHelp(Me.LbEBKAktivitaeten, CType(resources.GetObject("LbEBKAktivitaeten.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Eröffnungsbilanz_Buchen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.VSTab1_Fortgeschrittene)
        Me.Controls.Add(Me.VSTab2_Beginner)
        Me.Controls.Add(Me.PanProtokol)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Eröffnungsbilanz_Buchen"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowIcon = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.VSTab1_Fortgeschrittene.ResumeLayout(False)
        Me.VSTab1_Fortgeschrittene.PerformLayout()
        Me.QTabControl1.ResumeLayout(False)
        Me.QTabPage4.ResumeLayout(False)
        Me.QTabPage4.PerformLayout()
        Me.QTabPage3.ResumeLayout(False)
        Me.QTabPage3.PerformLayout()
        Me.QTabPage2.ResumeLayout(False)
        Me.QTabPage1.ResumeLayout(False)
        Me.QTabPage5.ResumeLayout(False)
        Me.QTabPage6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.VSTab2_Beginner.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        Me.Picture3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture6.ResumeLayout(False)
        Me.Picture6.PerformLayout()
        CType(Me.dgvPassiva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAktiva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture4.ResumeLayout(False)
        Me.Picture4.PerformLayout()
        CType(Me.dgvBestandskonten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture5.ResumeLayout(False)
        Me.Picture5.PerformLayout()
        CType(Me.dgvVerbindlichkeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanProtokol.ResumeLayout(False)
        Me.PanProtokol.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
