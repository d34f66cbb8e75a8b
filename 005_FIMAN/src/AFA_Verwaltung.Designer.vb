<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFA_Verwaltung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AFA_Verwaltung))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LvAfa = New System.Windows.Forms.ListView()
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BtnAdresse = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtAdresseSchluessel = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBemerkungen = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboWaehrungEB = New System.Windows.Forms.ComboBox()
        Me.dtpDatumLetzteBuchung = New System.Windows.Forms.DateTimePicker()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.roCommand1 = New System.Windows.Forms.Button()
        Me.roCommand2 = New System.Windows.Forms.Button()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpTagAnschaffung = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LvAfaTabelle = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PicHinweisEBK = New System.Windows.Forms.PictureBox()
        Me.LblHinweisEBK = New System.Windows.Forms.Label()
        Me.LvAfaBuchungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.dtpBuchungsDatum = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cboKontoHaben = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll = New System.Windows.Forms.ComboBox()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.txtBeleg = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnBuchen = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtAFAInfo = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAFAGrenze = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PagSteuern = New System.Windows.Forms.TabPage()
        Me.CboSteuerrelevanzKategorie = New System.Windows.Forms.ComboBox()
        Me.ChkSteuerrelevanz = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbhkRestwertBuchung = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbMonatsGenaueAbschreibung = New System.Windows.Forms.RadioButton()
        Me.rbHalbJahresRegelung = New System.Windows.Forms.RadioButton()
        Me.rbGanzJahresAbschreibung = New System.Windows.Forms.RadioButton()
        Me.Label7a = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbDegressiv = New System.Windows.Forms.RadioButton()
        Me.rbLinear = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtObjekt = New System.Windows.Forms.TextBox()
        Me.txtAbschreibungsSatz = New System.Windows.Forms.TextBox()
        Me.txtAnschaffungswert = New System.Windows.Forms.TextBox()
        Me.txtLaufzeit = New System.Windows.Forms.TextBox()
        Me.txtAbschreibungsBetrag = New System.Windows.Forms.TextBox()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.prnListview = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuchenTextBox = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
        Me.PanForm = New System.Windows.Forms.Panel()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Picture4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PicHinweisEBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.PagSteuern.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PanForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LvAfa)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1.Panel1, CType(resources.GetObject("SplitContainer1.Panel1.ShowHelp"), Boolean))
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.LvProtokoll)
        Me.SplitContainer1.Panel2.Controls.Add(Me.BtnAdresse)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label17)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TxtAdresseSchluessel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtBemerkungen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboWaehrungEB)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dtpDatumLetzteBuchung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Picture4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dtpTagAnschaffung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbhkRestwertBuchung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7a)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtObjekt)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtAbschreibungsSatz)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtAnschaffungswert)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtLaufzeit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtAbschreibungsBetrag)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbFehler)
        Me.SplitContainer1.Panel2.ForeColor = System.Drawing.Color.White
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1.Panel2, CType(resources.GetObject("SplitContainer1.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1, CType(resources.GetObject("SplitContainer1.ShowHelp"), Boolean))
        '
        'LvAfa
        '
        Me.LvAfa.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAfa.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12})
        resources.ApplyResources(Me.LvAfa, "LvAfa")
        Me.LvAfa.ForeColor = System.Drawing.Color.Yellow
        Me.LvAfa.FullRowSelect = True
        Me.LvAfa.HideSelection = False
        Me.LvAfa.Name = "LvAfa"
        Me.HelpProvider1.SetShowHelp(Me.LvAfa, CType(resources.GetObject("LvAfa.ShowHelp"), Boolean))
        Me.LvAfa.ShowItemToolTips = True
        Me.LvAfa.UseCompatibleStateImageBehavior = False
        Me.LvAfa.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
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
        'BtnAdresse
        '
        Me.BtnAdresse.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresse.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.BtnAdresse, "BtnAdresse")
        Me.BtnAdresse.Name = "BtnAdresse"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse, CType(resources.GetObject("BtnAdresse.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel
        '
        Me.TxtAdresseSchluessel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAdresseSchluessel, "TxtAdresseSchluessel")
        Me.TxtAdresseSchluessel.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAdresseSchluessel.Name = "TxtAdresseSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel, CType(resources.GetObject("TxtAdresseSchluessel.ShowHelp"), Boolean))
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'txtBemerkungen
        '
        Me.txtBemerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBemerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBemerkungen, "txtBemerkungen")
        Me.txtBemerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.txtBemerkungen.Name = "txtBemerkungen"
        Me.HelpProvider1.SetShowHelp(Me.txtBemerkungen, CType(resources.GetObject("txtBemerkungen.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'cboWaehrungEB
        '
        Me.cboWaehrungEB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrungEB, "cboWaehrungEB")
        Me.cboWaehrungEB.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungEB.FormattingEnabled = True
        Me.cboWaehrungEB.Name = "cboWaehrungEB"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungEB, CType(resources.GetObject("cboWaehrungEB.ShowHelp"), Boolean))
        '
        'dtpDatumLetzteBuchung
        '
        resources.ApplyResources(Me.dtpDatumLetzteBuchung, "dtpDatumLetzteBuchung")
        Me.dtpDatumLetzteBuchung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatumLetzteBuchung.Name = "dtpDatumLetzteBuchung"
        Me.HelpProvider1.SetShowHelp(Me.dtpDatumLetzteBuchung, CType(resources.GetObject("dtpDatumLetzteBuchung.ShowHelp"), Boolean))
        '
        'Picture4
        '
        Me.Picture4.Controls.Add(Me.roCommand1)
        Me.Picture4.Controls.Add(Me.roCommand2)
        Me.Picture4.Controls.Add(Me.ListView2)
        Me.PanForm.Controls.Add(Me.Label15)
        resources.ApplyResources(Me.Picture4, "Picture4")
        Me.Picture4.Name = "Picture4"
        Me.HelpProvider1.SetShowHelp(Me.Picture4, CType(resources.GetObject("Picture4.ShowHelp"), Boolean))
        '
        'roCommand1
        '
        Me.roCommand1.BackColor = System.Drawing.Color.Transparent
        Me.roCommand1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.roCommand1.Image = My.Resources.Resources.i_buchen
        resources.ApplyResources(Me.roCommand1, "roCommand1")
        Me.roCommand1.Name = "roCommand1"
        Me.HelpProvider1.SetShowHelp(Me.roCommand1, CType(resources.GetObject("roCommand1.ShowHelp"), Boolean))
        '
        'roCommand2
        '
        Me.roCommand2.BackColor = System.Drawing.Color.Transparent
        Me.roCommand2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.roCommand2.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.roCommand2, "roCommand2")
        Me.roCommand2.Name = "roCommand2"
        Me.HelpProvider1.SetShowHelp(Me.roCommand2, CType(resources.GetObject("roCommand2.ShowHelp"), Boolean))
        '
        'ListView2
        '
        resources.ApplyResources(Me.ListView2, "ListView2")
        Me.ListView2.HideSelection = False
        Me.ListView2.Name = "ListView2"
        Me.HelpProvider1.SetShowHelp(Me.ListView2, CType(resources.GetObject("ListView2.ShowHelp"), Boolean))
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'dtpTagAnschaffung
        '
        resources.ApplyResources(Me.dtpTagAnschaffung, "dtpTagAnschaffung")
        Me.dtpTagAnschaffung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTagAnschaffung.Name = "dtpTagAnschaffung"
        Me.HelpProvider1.SetShowHelp(Me.dtpTagAnschaffung, CType(resources.GetObject("dtpTagAnschaffung.ShowHelp"), Boolean))
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.PagSteuern)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.LvAfaTabelle)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'LvAfaTabelle
        '
        Me.LvAfaTabelle.BackColor = System.Drawing.Color.Black
        Me.LvAfaTabelle.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        resources.ApplyResources(Me.LvAfaTabelle, "LvAfaTabelle")
        Me.LvAfaTabelle.HideSelection = False
        Me.LvAfaTabelle.Name = "LvAfaTabelle"
        Me.HelpProvider1.SetShowHelp(Me.LvAfaTabelle, CType(resources.GetObject("LvAfaTabelle.ShowHelp"), Boolean))
        Me.LvAfaTabelle.UseCompatibleStateImageBehavior = False
        Me.LvAfaTabelle.View = System.Windows.Forms.View.Details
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
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.PicHinweisEBK)
        Me.TabPage2.Controls.Add(Me.LblHinweisEBK)
        Me.TabPage2.Controls.Add(Me.LvAfaBuchungen)
        Me.TabPage2.Controls.Add(Me.dtpBuchungsDatum)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.cboKontoHaben)
        Me.TabPage2.Controls.Add(Me.cboKontoSoll)
        Me.TabPage2.Controls.Add(Me.txtBetrag)
        Me.TabPage2.Controls.Add(Me.txtBeleg)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.btnBuchen)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        '
        'PicHinweisEBK
        '
        Me.PicHinweisEBK.Image = My.Resources.Resources.grSchild2
        resources.ApplyResources(Me.PicHinweisEBK, "PicHinweisEBK")
        Me.PicHinweisEBK.Name = "PicHinweisEBK"
        Me.HelpProvider1.SetShowHelp(Me.PicHinweisEBK, CType(resources.GetObject("PicHinweisEBK.ShowHelp"), Boolean))
        Me.PicHinweisEBK.TabStop = False
        '
        'LblHinweisEBK
        '
        resources.ApplyResources(Me.LblHinweisEBK, "LblHinweisEBK")
        Me.LblHinweisEBK.Name = "LblHinweisEBK"
        Me.HelpProvider1.SetShowHelp(Me.LblHinweisEBK, CType(resources.GetObject("LblHinweisEBK.ShowHelp"), Boolean))
        '
        'LvAfaBuchungen
        '
        resources.ApplyResources(Me.LvAfaBuchungen, "LvAfaBuchungen")
        Me.LvAfaBuchungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAfaBuchungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader25, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24})
        Me.LvAfaBuchungen.ForeColor = System.Drawing.Color.Yellow
        Me.LvAfaBuchungen.FullRowSelect = True
        Me.LvAfaBuchungen.HideSelection = False
        Me.LvAfaBuchungen.Name = "LvAfaBuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LvAfaBuchungen, CType(resources.GetObject("LvAfaBuchungen.ShowHelp"), Boolean))
        Me.LvAfaBuchungen.ShowItemToolTips = True
        Me.LvAfaBuchungen.UseCompatibleStateImageBehavior = False
        Me.LvAfaBuchungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'ColumnHeader15
        '
        resources.ApplyResources(Me.ColumnHeader15, "ColumnHeader15")
        '
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'ColumnHeader25
        '
        resources.ApplyResources(Me.ColumnHeader25, "ColumnHeader25")
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'ColumnHeader19
        '
        resources.ApplyResources(Me.ColumnHeader19, "ColumnHeader19")
        '
        'ColumnHeader20
        '
        resources.ApplyResources(Me.ColumnHeader20, "ColumnHeader20")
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
        'dtpBuchungsDatum
        '
        resources.ApplyResources(Me.dtpBuchungsDatum, "dtpBuchungsDatum")
        Me.dtpBuchungsDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBuchungsDatum.Name = "dtpBuchungsDatum"
        Me.HelpProvider1.SetShowHelp(Me.dtpBuchungsDatum, CType(resources.GetObject("dtpBuchungsDatum.ShowHelp"), Boolean))
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.Button1.Image = My.Resources.Resources._16kontenpl
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.HelpProvider1.SetShowHelp(Me.Button1, CType(resources.GetObject("Button1.ShowHelp"), Boolean))
        Me.Button1.TabStop = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.None
        Me.Button4.Image = My.Resources.Resources._16kontenpl
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.HelpProvider1.SetShowHelp(Me.Button4, CType(resources.GetObject("Button4.ShowHelp"), Boolean))
        Me.Button4.TabStop = False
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
        'txtBetrag
        '
        Me.txtBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetrag, "txtBetrag")
        Me.txtBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetrag.Name = "txtBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtBetrag, CType(resources.GetObject("txtBetrag.ShowHelp"), Boolean))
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
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'btnBuchen
        '
        Me.btnBuchen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnBuchen, "btnBuchen")
        Me.btnBuchen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnBuchen.Image = My.Resources.Resources.i_buchen
        Me.btnBuchen.Name = "btnBuchen"
        Me.HelpProvider1.SetShowHelp(Me.btnBuchen, CType(resources.GetObject("btnBuchen.ShowHelp"), Boolean))
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.txtAFAInfo)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.txtAFAGrenze)
        Me.TabPage3.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
        '
        'txtAFAInfo
        '
        Me.txtAFAInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAFAInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAFAInfo, "txtAFAInfo")
        Me.txtAFAInfo.ForeColor = System.Drawing.Color.Yellow
        Me.txtAFAInfo.Name = "txtAFAInfo"
        Me.HelpProvider1.SetShowHelp(Me.txtAFAInfo, CType(resources.GetObject("txtAFAInfo.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'txtAFAGrenze
        '
        Me.txtAFAGrenze.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAFAGrenze.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAFAGrenze, "txtAFAGrenze")
        Me.txtAFAGrenze.ForeColor = System.Drawing.Color.Yellow
        Me.txtAFAGrenze.Name = "txtAFAGrenze"
        Me.HelpProvider1.SetShowHelp(Me.txtAFAGrenze, CType(resources.GetObject("txtAFAGrenze.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'PagSteuern
        '
        Me.PagSteuern.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.PagSteuern.Controls.Add(Me.CboSteuerrelevanzKategorie)
        Me.PagSteuern.Controls.Add(Me.ChkSteuerrelevanz)
        resources.ApplyResources(Me.PagSteuern, "PagSteuern")
        Me.PagSteuern.Name = "PagSteuern"
        '
        'CboSteuerrelevanzKategorie
        '
        resources.ApplyResources(Me.CboSteuerrelevanzKategorie, "CboSteuerrelevanzKategorie")
        Me.CboSteuerrelevanzKategorie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboSteuerrelevanzKategorie.ForeColor = System.Drawing.Color.Yellow
        Me.CboSteuerrelevanzKategorie.FormattingEnabled = True
        Me.CboSteuerrelevanzKategorie.Name = "CboSteuerrelevanzKategorie"
        Me.HelpProvider1.SetShowHelp(Me.CboSteuerrelevanzKategorie, CType(resources.GetObject("CboSteuerrelevanzKategorie.ShowHelp"), Boolean))
        '
        'ChkSteuerrelevanz
        '
        resources.ApplyResources(Me.ChkSteuerrelevanz, "ChkSteuerrelevanz")
        Me.ChkSteuerrelevanz.BackColor = System.Drawing.Color.Transparent
        Me.ChkSteuerrelevanz.ForeColor = System.Drawing.Color.White
        Me.ChkSteuerrelevanz.Name = "ChkSteuerrelevanz"
        Me.HelpProvider1.SetShowHelp(Me.ChkSteuerrelevanz, CType(resources.GetObject("ChkSteuerrelevanz.ShowHelp"), Boolean))
        Me.ChkSteuerrelevanz.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'cbhkRestwertBuchung
        '
        resources.ApplyResources(Me.cbhkRestwertBuchung, "cbhkRestwertBuchung")
        Me.cbhkRestwertBuchung.ForeColor = System.Drawing.Color.White
        Me.cbhkRestwertBuchung.Name = "cbhkRestwertBuchung"
        Me.HelpProvider1.SetShowHelp(Me.cbhkRestwertBuchung, CType(resources.GetObject("cbhkRestwertBuchung.ShowHelp"), Boolean))
        Me.cbhkRestwertBuchung.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbMonatsGenaueAbschreibung)
        Me.Panel2.Controls.Add(Me.rbHalbJahresRegelung)
        Me.Panel2.Controls.Add(Me.rbGanzJahresAbschreibung)
        Me.Panel2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'rbMonatsGenaueAbschreibung
        '
        resources.ApplyResources(Me.rbMonatsGenaueAbschreibung, "rbMonatsGenaueAbschreibung")
        Me.rbMonatsGenaueAbschreibung.Name = "rbMonatsGenaueAbschreibung"
        Me.HelpProvider1.SetShowHelp(Me.rbMonatsGenaueAbschreibung, CType(resources.GetObject("rbMonatsGenaueAbschreibung.ShowHelp"), Boolean))
        Me.rbMonatsGenaueAbschreibung.UseVisualStyleBackColor = True
        '
        'rbHalbJahresRegelung
        '
        resources.ApplyResources(Me.rbHalbJahresRegelung, "rbHalbJahresRegelung")
        Me.rbHalbJahresRegelung.Name = "rbHalbJahresRegelung"
        Me.HelpProvider1.SetShowHelp(Me.rbHalbJahresRegelung, CType(resources.GetObject("rbHalbJahresRegelung.ShowHelp"), Boolean))
        Me.rbHalbJahresRegelung.UseVisualStyleBackColor = True
        '
        'rbGanzJahresAbschreibung
        '
        resources.ApplyResources(Me.rbGanzJahresAbschreibung, "rbGanzJahresAbschreibung")
        Me.rbGanzJahresAbschreibung.Checked = True
        Me.rbGanzJahresAbschreibung.Name = "rbGanzJahresAbschreibung"
        Me.HelpProvider1.SetShowHelp(Me.rbGanzJahresAbschreibung, CType(resources.GetObject("rbGanzJahresAbschreibung.ShowHelp"), Boolean))
        Me.rbGanzJahresAbschreibung.TabStop = True
        Me.rbGanzJahresAbschreibung.UseVisualStyleBackColor = True
        '
        'Label7a
        '
        Me.Label7a.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label7a, "Label7a")
        Me.Label7a.Name = "Label7a"
        Me.HelpProvider1.SetShowHelp(Me.Label7a, CType(resources.GetObject("Label7a.ShowHelp"), Boolean))
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbDegressiv)
        Me.Panel1.Controls.Add(Me.rbLinear)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'rbDegressiv
        '
        resources.ApplyResources(Me.rbDegressiv, "rbDegressiv")
        Me.rbDegressiv.Name = "rbDegressiv"
        Me.HelpProvider1.SetShowHelp(Me.rbDegressiv, CType(resources.GetObject("rbDegressiv.ShowHelp"), Boolean))
        Me.rbDegressiv.UseVisualStyleBackColor = True
        '
        'rbLinear
        '
        resources.ApplyResources(Me.rbLinear, "rbLinear")
        Me.rbLinear.Checked = True
        Me.rbLinear.Name = "rbLinear"
        Me.HelpProvider1.SetShowHelp(Me.rbLinear, CType(resources.GetObject("rbLinear.ShowHelp"), Boolean))
        Me.rbLinear.TabStop = True
        Me.rbLinear.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'txtObjekt
        '
        Me.txtObjekt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtObjekt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtObjekt, "txtObjekt")
        Me.txtObjekt.Name = "txtObjekt"
        Me.HelpProvider1.SetShowHelp(Me.txtObjekt, CType(resources.GetObject("txtObjekt.ShowHelp"), Boolean))
        '
        'txtAbschreibungsSatz
        '
        Me.txtAbschreibungsSatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAbschreibungsSatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAbschreibungsSatz, "txtAbschreibungsSatz")
        Me.txtAbschreibungsSatz.ForeColor = System.Drawing.Color.Yellow
        Me.txtAbschreibungsSatz.Name = "txtAbschreibungsSatz"
        Me.HelpProvider1.SetShowHelp(Me.txtAbschreibungsSatz, CType(resources.GetObject("txtAbschreibungsSatz.ShowHelp"), Boolean))
        '
        'txtAnschaffungswert
        '
        Me.txtAnschaffungswert.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAnschaffungswert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAnschaffungswert, "txtAnschaffungswert")
        Me.txtAnschaffungswert.ForeColor = System.Drawing.Color.Yellow
        Me.txtAnschaffungswert.Name = "txtAnschaffungswert"
        Me.HelpProvider1.SetShowHelp(Me.txtAnschaffungswert, CType(resources.GetObject("txtAnschaffungswert.ShowHelp"), Boolean))
        '
        'txtLaufzeit
        '
        Me.txtLaufzeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtLaufzeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLaufzeit, "txtLaufzeit")
        Me.txtLaufzeit.ForeColor = System.Drawing.Color.Yellow
        Me.txtLaufzeit.Name = "txtLaufzeit"
        Me.HelpProvider1.SetShowHelp(Me.txtLaufzeit, CType(resources.GetObject("txtLaufzeit.ShowHelp"), Boolean))
        '
        'txtAbschreibungsBetrag
        '
        Me.txtAbschreibungsBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAbschreibungsBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAbschreibungsBetrag, "txtAbschreibungsBetrag")
        Me.txtAbschreibungsBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.txtAbschreibungsBetrag.Name = "txtAbschreibungsBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtAbschreibungsBetrag, CType(resources.GetObject("txtAbschreibungsBetrag.ShowHelp"), Boolean))
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        Me.HelpProvider1.SetShowHelp(Me.lbFehler, CType(resources.GetObject("lbFehler.ShowHelp"), Boolean))
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator1, Me.ToolStripButton6})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ToolStrip1, CType(resources.GetObject("ToolStrip1.ShowHelp"), Boolean))
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources._16hinzufuegen
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources._16aendern
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources._16loeschen
        resources.ApplyResources(Me.ToolStripButton3, "ToolStripButton3")
        Me.ToolStripButton3.Name = "ToolStripButton3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources._16new
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        Me.ToolStripButton4.Name = "ToolStripButton4"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources._16drucken
        resources.ApplyResources(Me.ToolStripButton5, "ToolStripButton5")
        Me.ToolStripButton5.Name = "ToolStripButton5"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = My.Resources.Resources._16kontenpl
        resources.ApplyResources(Me.ToolStripButton6, "ToolStripButton6")
        Me.ToolStripButton6.Name = "ToolStripButton6"
        '
        'prnListview
        '
        Me.prnListview.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.prnListview.HideSelection = False
        resources.ApplyResources(Me.prnListview, "prnListview")
        Me.prnListview.Name = "prnListview"
        Me.HelpProvider1.SetShowHelp(Me.prnListview, CType(resources.GetObject("prnListview.ShowHelp"), Boolean))
        Me.prnListview.UseCompatibleStateImageBehavior = False
        Me.prnListview.View = System.Windows.Forms.View.Details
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
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'SuchenTextBox
        '
        resources.ApplyResources(Me.SuchenTextBox, "SuchenTextBox")
        Me.SuchenTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuchenTextBox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SuchenTextBox.Name = "SuchenTextBox"
        Me.HelpProvider1.SetShowHelp(Me.SuchenTextBox, CType(resources.GetObject("SuchenTextBox.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'btnSuchenLoeschen
        '
        resources.ApplyResources(Me.btnSuchenLoeschen, "btnSuchenLoeschen")
        Me.btnSuchenLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnSuchenLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSuchenLoeschen.Image = My.Resources.Resources._16Undo
        Me.btnSuchenLoeschen.Name = "btnSuchenLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnSuchenLoeschen, CType(resources.GetObject("btnSuchenLoeschen.ShowHelp"), Boolean))
        '
        'PanForm
        '
        Me.PanForm.Controls.Add(Me.btnSuchenLoeschen)
        Me.PanForm.Controls.Add(Me.SuchenTextBox)
        Me.PanForm.Controls.Add(Me.SplitContainer1)
        Me.PanForm.Controls.Add(Me.prnListview)
        resources.ApplyResources(Me.PanForm, "PanForm")
        Me.PanForm.Name = "PanForm"
        Me.HelpProvider1.SetShowHelp(Me.PanForm, CType(resources.GetObject("PanForm.ShowHelp"), Boolean))
        '
        'AFA_Verwaltung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.PanForm)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "AFA_Verwaltung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Picture4.ResumeLayout(False)
        Me.Picture4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PicHinweisEBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.PagSteuern.ResumeLayout(False)
        Me.PagSteuern.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanForm.ResumeLayout(False)
        Me.PanForm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7a As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtObjekt As System.Windows.Forms.TextBox
    Friend WithEvents txtAnschaffungswert As System.Windows.Forms.TextBox
    Friend WithEvents txtAbschreibungsBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtLaufzeit As System.Windows.Forms.TextBox
    Friend WithEvents txtAbschreibungsSatz As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbDegressiv As System.Windows.Forms.RadioButton
    Friend WithEvents rbLinear As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbMonatsGenaueAbschreibung As System.Windows.Forms.RadioButton
    Friend WithEvents rbHalbJahresRegelung As System.Windows.Forms.RadioButton
    Friend WithEvents rbGanzJahresAbschreibung As System.Windows.Forms.RadioButton
    Friend WithEvents cbhkRestwertBuchung As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtBeleg As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnBuchen As System.Windows.Forms.Button
    Friend WithEvents cboKontoHaben As System.Windows.Forms.ComboBox
    Friend WithEvents cboKontoSoll As System.Windows.Forms.ComboBox
    Friend WithEvents Picture4 As System.Windows.Forms.Panel
    Friend WithEvents roCommand1 As System.Windows.Forms.Button
    Friend WithEvents roCommand2 As System.Windows.Forms.Button
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtpTagAnschaffung As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents prnListview As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents dtpBuchungsDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SuchenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dtpDatumLetzteBuchung As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtAFAInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAFAGrenze As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSuchenLoeschen As System.Windows.Forms.Button
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents cboWaehrungEB As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBemerkungen As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtAdresseSchluessel As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdresse As System.Windows.Forms.Button
    Friend WithEvents PanForm As System.Windows.Forms.Panel
    Friend WithEvents LvAfa As System.Windows.Forms.ListView
    Friend WithEvents LvAfaTabelle As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LvAfaBuchungen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblHinweisEBK As System.Windows.Forms.Label
    Friend WithEvents PicHinweisEBK As System.Windows.Forms.PictureBox
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
    Friend WithEvents PagSteuern As System.Windows.Forms.TabPage
    Friend WithEvents CboSteuerrelevanzKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents ChkSteuerrelevanz As System.Windows.Forms.CheckBox
End Class
