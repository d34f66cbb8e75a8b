Partial Class EinkommensSteuer_Berechnung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EinkommensSteuer_Berechnung))
        Me.PanVermietungVerpachtung = New System.Windows.Forms.Panel()
        Me.lblTitelVermietung = New System.Windows.Forms.Label()
        Me.Text42 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label3a = New System.Windows.Forms.Label()
        Me.roCommand4 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Combo7 = New System.Windows.Forms.ComboBox()
        Me.TilgungsArt1 = New System.Windows.Forms.RadioButton()
        Me.TilgungsArt0 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.AltAFA2 = New System.Windows.Forms.TextBox()
        Me.AltBis2 = New System.Windows.Forms.TextBox()
        Me.AltVon2 = New System.Windows.Forms.TextBox()
        Me.AltAFA1 = New System.Windows.Forms.TextBox()
        Me.AltBis1 = New System.Windows.Forms.TextBox()
        Me.AltVon1 = New System.Windows.Forms.TextBox()
        Me.AltAFA0 = New System.Windows.Forms.TextBox()
        Me.AltBis0 = New System.Windows.Forms.TextBox()
        Me.AltVon0 = New System.Windows.Forms.TextBox()
        Me.NeuAFA2 = New System.Windows.Forms.TextBox()
        Me.NeuBis2 = New System.Windows.Forms.TextBox()
        Me.NeuVon2 = New System.Windows.Forms.TextBox()
        Me.NeuAFA1 = New System.Windows.Forms.TextBox()
        Me.NeuBis1 = New System.Windows.Forms.TextBox()
        Me.NeuVon1 = New System.Windows.Forms.TextBox()
        Me.NeuAFA0 = New System.Windows.Forms.TextBox()
        Me.NeuBis0 = New System.Windows.Forms.TextBox()
        Me.NeuVon0 = New System.Windows.Forms.TextBox()
        Me.LabelAltAFA = New System.Windows.Forms.Label()
        Me.LabelAltJahrbis = New System.Windows.Forms.Label()
        Me.LabelAltJahrvon = New System.Windows.Forms.Label()
        Me.LabelNeuAFA = New System.Windows.Forms.Label()
        Me.LabelNeuJahrbis = New System.Windows.Forms.Label()
        Me.LabelNeuJahrvon = New System.Windows.Forms.Label()
        Me.AFABauArt1 = New System.Windows.Forms.RadioButton()
        Me.AFABauArt0 = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Combo11 = New System.Windows.Forms.ComboBox()
        Me.JahreAuflisten = New System.Windows.Forms.ComboBox()
        Me.Text51 = New System.Windows.Forms.TextBox()
        Me.Splitting_JaNein1 = New System.Windows.Forms.RadioButton()
        Me.Splitting_JaNein0 = New System.Windows.Forms.RadioButton()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Text48 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Text50 = New System.Windows.Forms.TextBox()
        Me.Combo8 = New System.Windows.Forms.ComboBox()
        Me.Combo10 = New System.Windows.Forms.ComboBox()
        Me.Combo9 = New System.Windows.Forms.ComboBox()
        Me.Text45 = New System.Windows.Forms.TextBox()
        Me.Text47 = New System.Windows.Forms.TextBox()
        Me.Text49 = New System.Windows.Forms.TextBox()
        Me.Text44 = New System.Windows.Forms.TextBox()
        Me.Text46 = New System.Windows.Forms.TextBox()
        Me.Text43 = New System.Windows.Forms.TextBox()
        Me.Text41 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.PanLohnsteuer = New System.Windows.Forms.Panel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.roCommand3 = New System.Windows.Forms.Button()
        Me.Command30 = New System.Windows.Forms.Button()
        Me.roCommand1 = New System.Windows.Forms.Button()
        Me.roCommand2 = New System.Windows.Forms.Button()
        Me.BtnBerechnen = New System.Windows.Forms.Button()
        Me.Combo6 = New System.Windows.Forms.ComboBox()
        Me.sevCheck6 = New System.Windows.Forms.CheckBox()
        Me.sevCheck5 = New System.Windows.Forms.CheckBox()
        Me.sevCheck4 = New System.Windows.Forms.CheckBox()
        Me.sevCheck3 = New System.Windows.Forms.CheckBox()
        Me.sevCheck2 = New System.Windows.Forms.CheckBox()
        Me.sevCheck1 = New System.Windows.Forms.CheckBox()
        Me.Combo5 = New System.Windows.Forms.ComboBox()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.sevOption11 = New System.Windows.Forms.RadioButton()
        Me.sevOption10 = New System.Windows.Forms.RadioButton()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.Text15 = New System.Windows.Forms.TextBox()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.Text38 = New System.Windows.Forms.TextBox()
        Me.Text17 = New System.Windows.Forms.TextBox()
        Me.Text18 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Text20 = New System.Windows.Forms.TextBox()
        Me.Text24 = New System.Windows.Forms.TextBox()
        Me.Text37 = New System.Windows.Forms.TextBox()
        Me.Text36 = New System.Windows.Forms.TextBox()
        Me.Text19 = New System.Windows.Forms.TextBox()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PanZinseszinsrechnungMonatl = New System.Windows.Forms.Panel()
        Me.lblTitelMonatlZinseszinsrechnung = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.SSCommand2 = New System.Windows.Forms.Button()
        Me.List1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.Text21 = New System.Windows.Forms.TextBox()
        Me.Text22 = New System.Windows.Forms.TextBox()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PanZinseszinsrechnung = New System.Windows.Forms.Panel()
        Me.lblTitelZinsenzinsrechnung = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.SSCommand1 = New System.Windows.Forms.Button()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanKFZNutzung = New System.Windows.Forms.Panel()
        Me.lblTitelKFZNutzung = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Text35 = New System.Windows.Forms.TextBox()
        Me.Text34 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.PanEinkommenssteuerSplitting = New System.Windows.Forms.Panel()
        Me.lblTitelProgressionstabelle = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.BtnSteuerBerechnen = New System.Windows.Forms.Button()
        Me.TxtEinkommensSteuerEinkommen = New System.Windows.Forms.TextBox()
        Me.CboJahreEinkommensSteuer = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanAnnuitaetenDarlehen = New System.Windows.Forms.Panel()
        Me.lblTitelAnnuitaetenDarlehen = New System.Windows.Forms.Label()
        Me.SSCommand4 = New System.Windows.Forms.Button()
        Me.List2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Text28 = New System.Windows.Forms.TextBox()
        Me.Text27 = New System.Windows.Forms.TextBox()
        Me.Text40 = New System.Windows.Forms.TextBox()
        Me.Text39 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Text26 = New System.Windows.Forms.TextBox()
        Me.Text23 = New System.Windows.Forms.TextBox()
        Me.Text25 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.PanEffektivzins = New System.Windows.Forms.Panel()
        Me.lblTitelEffektivzins = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.SSCommand5 = New System.Windows.Forms.Button()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Text32 = New System.Windows.Forms.TextBox()
        Me.Text31 = New System.Windows.Forms.TextBox()
        Me.Text33 = New System.Windows.Forms.TextBox()
        Me.Text30 = New System.Windows.Forms.TextBox()
        Me.Text29 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.PanInfo = New System.Windows.Forms.Panel()
        Me.lblTitelEinleitung = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.BtnHilfe = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.BtnLohnsteuer = New System.Windows.Forms.RibbonButton()
        Me.BtnEinkommenssteuer = New System.Windows.Forms.RibbonButton()
        Me.BtnKFZNutzung = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab3 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.BtnZinseszins = New System.Windows.Forms.RibbonButton()
        Me.BtnRatenzahlung = New System.Windows.Forms.RibbonButton()
        Me.BtnEffektivzins = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab4 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel5 = New System.Windows.Forms.RibbonPanel()
        Me.BtnAnnuitaeten = New System.Windows.Forms.RibbonButton()
        Me.BtnVermietungVerpachtung = New System.Windows.Forms.RibbonButton()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.PanVermietungVerpachtung.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.TabPage3.SuspendLayout
        Me.PanLohnsteuer.SuspendLayout
        Me.PanZinseszinsrechnungMonatl.SuspendLayout
        Me.PanZinseszinsrechnung.SuspendLayout
        Me.PanKFZNutzung.SuspendLayout
        Me.PanEinkommenssteuerSplitting.SuspendLayout
        Me.PanAnnuitaetenDarlehen.SuspendLayout
        Me.PanEffektivzins.SuspendLayout
        Me.PanInfo.SuspendLayout
        Me.SuspendLayout
        '
        'PanVermietungVerpachtung
        '
        resources.ApplyResources(Me.PanVermietungVerpachtung, "PanVermietungVerpachtung")
        Me.PanVermietungVerpachtung.BackColor = System.Drawing.Color.Transparent
        Me.PanVermietungVerpachtung.Controls.Add(Me.lblTitelVermietung)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text42)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label57)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label3a)
        Me.PanVermietungVerpachtung.Controls.Add(Me.roCommand4)
        Me.PanVermietungVerpachtung.Controls.Add(Me.TabControl1)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label87)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text50)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Combo8)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Combo10)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Combo9)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text45)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text47)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text49)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text44)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text46)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text43)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Text41)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label99)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label101)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label91)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label89)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label95)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label96)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label88)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label90)
        Me.TabPage1.Controls.Add(Me.Label86)
        Me.PanVermietungVerpachtung.Controls.Add(Me.Label85)
        Me.PanVermietungVerpachtung.ForeColor = System.Drawing.Color.White
        Me.PanVermietungVerpachtung.Name = "PanVermietungVerpachtung"
        Me.HelpProvider1.SetShowHelp(Me.PanVermietungVerpachtung, CType(resources.GetObject("PanVermietungVerpachtung.ShowHelp"),Boolean))
        '
        'lblTitelVermietung
        '
        resources.ApplyResources(Me.lblTitelVermietung, "lblTitelVermietung")
        Me.lblTitelVermietung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelVermietung.Name = "lblTitelVermietung"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelVermietung, CType(resources.GetObject("lblTitelVermietung.ShowHelp"),Boolean))
        '
        'Text42
        '
        resources.ApplyResources(Me.Text42, "Text42")
        Me.Text42.Name = "Text42"
        Me.HelpProvider1.SetShowHelp(Me.Text42, CType(resources.GetObject("Text42.ShowHelp"),Boolean))
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"),Boolean))
        '
        'Label3a
        '
        resources.ApplyResources(Me.Label3a, "Label3a")
        Me.Label3a.Name = "Label3a"
        Me.HelpProvider1.SetShowHelp(Me.Label3a, CType(resources.GetObject("Label3a.ShowHelp"),Boolean))
        '
        'roCommand4
        '
        resources.ApplyResources(Me.roCommand4, "roCommand4")
        Me.roCommand4.BackColor = System.Drawing.Color.Transparent
        Me.roCommand4.ForeColor = System.Drawing.Color.White
        Me.roCommand4.Image = My.Resources.Resources.i_berech
        Me.roCommand4.Name = "roCommand4"
        Me.HelpProvider1.SetShowHelp(Me.roCommand4, CType(resources.GetObject("roCommand4.ShowHelp"),Boolean))
        Me.roCommand4.UseVisualStyleBackColor = false
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"),Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TabPage1.Controls.Add(Me.Combo7)
        Me.TabPage1.Controls.Add(Me.TilgungsArt1)
        Me.TabPage1.Controls.Add(Me.TilgungsArt0)
        Me.TabPage1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"),Boolean))
        '
        'Combo7
        '
        Me.Combo7.FormattingEnabled = true
        resources.ApplyResources(Me.Combo7, "Combo7")
        Me.Combo7.Name = "Combo7"
        Me.HelpProvider1.SetShowHelp(Me.Combo7, CType(resources.GetObject("Combo7.ShowHelp"),Boolean))
        '
        'TilgungsArt1
        '
        resources.ApplyResources(Me.TilgungsArt1, "TilgungsArt1")
        Me.TilgungsArt1.Name = "TilgungsArt1"
        Me.HelpProvider1.SetShowHelp(Me.TilgungsArt1, CType(resources.GetObject("TilgungsArt1.ShowHelp"),Boolean))
        Me.TilgungsArt1.TabStop = true
        Me.TilgungsArt1.UseVisualStyleBackColor = true
        '
        'TilgungsArt0
        '
        resources.ApplyResources(Me.TilgungsArt0, "TilgungsArt0")
        Me.TilgungsArt0.Name = "TilgungsArt0"
        Me.HelpProvider1.SetShowHelp(Me.TilgungsArt0, CType(resources.GetObject("TilgungsArt0.ShowHelp"),Boolean))
        Me.TilgungsArt0.TabStop = true
        Me.TilgungsArt0.UseVisualStyleBackColor = true
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TabPage2.Controls.Add(Me.AltAFA2)
        Me.TabPage2.Controls.Add(Me.AltBis2)
        Me.TabPage2.Controls.Add(Me.AltVon2)
        Me.TabPage2.Controls.Add(Me.AltAFA1)
        Me.TabPage2.Controls.Add(Me.AltBis1)
        Me.TabPage2.Controls.Add(Me.AltVon1)
        Me.TabPage2.Controls.Add(Me.AltAFA0)
        Me.TabPage2.Controls.Add(Me.AltBis0)
        Me.TabPage2.Controls.Add(Me.AltVon0)
        Me.TabPage2.Controls.Add(Me.NeuAFA2)
        Me.TabPage2.Controls.Add(Me.NeuBis2)
        Me.TabPage2.Controls.Add(Me.NeuVon2)
        Me.TabPage2.Controls.Add(Me.NeuAFA1)
        Me.TabPage2.Controls.Add(Me.NeuBis1)
        Me.TabPage2.Controls.Add(Me.NeuVon1)
        Me.TabPage2.Controls.Add(Me.NeuAFA0)
        Me.TabPage2.Controls.Add(Me.NeuBis0)
        Me.TabPage2.Controls.Add(Me.NeuVon0)
        Me.TabPage2.Controls.Add(Me.LabelAltAFA)
        Me.TabPage2.Controls.Add(Me.LabelAltJahrbis)
        Me.TabPage2.Controls.Add(Me.LabelAltJahrvon)
        Me.TabPage2.Controls.Add(Me.LabelNeuAFA)
        Me.TabPage2.Controls.Add(Me.LabelNeuJahrbis)
        Me.TabPage2.Controls.Add(Me.LabelNeuJahrvon)
        Me.TabPage2.Controls.Add(Me.AFABauArt1)
        Me.TabPage2.Controls.Add(Me.AFABauArt0)
        Me.TabPage2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"),Boolean))
        '
        'AltAFA2
        '
        resources.ApplyResources(Me.AltAFA2, "AltAFA2")
        Me.AltAFA2.Name = "AltAFA2"
        Me.HelpProvider1.SetShowHelp(Me.AltAFA2, CType(resources.GetObject("AltAFA2.ShowHelp"),Boolean))
        '
        'AltBis2
        '
        resources.ApplyResources(Me.AltBis2, "AltBis2")
        Me.AltBis2.Name = "AltBis2"
        Me.HelpProvider1.SetShowHelp(Me.AltBis2, CType(resources.GetObject("AltBis2.ShowHelp"),Boolean))
        '
        'AltVon2
        '
        resources.ApplyResources(Me.AltVon2, "AltVon2")
        Me.AltVon2.Name = "AltVon2"
        Me.HelpProvider1.SetShowHelp(Me.AltVon2, CType(resources.GetObject("AltVon2.ShowHelp"),Boolean))
        '
        'AltAFA1
        '
        resources.ApplyResources(Me.AltAFA1, "AltAFA1")
        Me.AltAFA1.Name = "AltAFA1"
        Me.HelpProvider1.SetShowHelp(Me.AltAFA1, CType(resources.GetObject("AltAFA1.ShowHelp"),Boolean))
        '
        'AltBis1
        '
        resources.ApplyResources(Me.AltBis1, "AltBis1")
        Me.AltBis1.Name = "AltBis1"
        Me.HelpProvider1.SetShowHelp(Me.AltBis1, CType(resources.GetObject("AltBis1.ShowHelp"),Boolean))
        '
        'AltVon1
        '
        resources.ApplyResources(Me.AltVon1, "AltVon1")
        Me.AltVon1.Name = "AltVon1"
        Me.HelpProvider1.SetShowHelp(Me.AltVon1, CType(resources.GetObject("AltVon1.ShowHelp"),Boolean))
        '
        'AltAFA0
        '
        resources.ApplyResources(Me.AltAFA0, "AltAFA0")
        Me.AltAFA0.Name = "AltAFA0"
        Me.HelpProvider1.SetShowHelp(Me.AltAFA0, CType(resources.GetObject("AltAFA0.ShowHelp"),Boolean))
        '
        'AltBis0
        '
        resources.ApplyResources(Me.AltBis0, "AltBis0")
        Me.AltBis0.Name = "AltBis0"
        Me.HelpProvider1.SetShowHelp(Me.AltBis0, CType(resources.GetObject("AltBis0.ShowHelp"),Boolean))
        '
        'AltVon0
        '
        resources.ApplyResources(Me.AltVon0, "AltVon0")
        Me.AltVon0.Name = "AltVon0"
        Me.HelpProvider1.SetShowHelp(Me.AltVon0, CType(resources.GetObject("AltVon0.ShowHelp"),Boolean))
        '
        'NeuAFA2
        '
        resources.ApplyResources(Me.NeuAFA2, "NeuAFA2")
        Me.NeuAFA2.Name = "NeuAFA2"
        Me.HelpProvider1.SetShowHelp(Me.NeuAFA2, CType(resources.GetObject("NeuAFA2.ShowHelp"),Boolean))
        '
        'NeuBis2
        '
        resources.ApplyResources(Me.NeuBis2, "NeuBis2")
        Me.NeuBis2.Name = "NeuBis2"
        Me.HelpProvider1.SetShowHelp(Me.NeuBis2, CType(resources.GetObject("NeuBis2.ShowHelp"),Boolean))
        '
        'NeuVon2
        '
        resources.ApplyResources(Me.NeuVon2, "NeuVon2")
        Me.NeuVon2.Name = "NeuVon2"
        Me.HelpProvider1.SetShowHelp(Me.NeuVon2, CType(resources.GetObject("NeuVon2.ShowHelp"),Boolean))
        '
        'NeuAFA1
        '
        resources.ApplyResources(Me.NeuAFA1, "NeuAFA1")
        Me.NeuAFA1.Name = "NeuAFA1"
        Me.HelpProvider1.SetShowHelp(Me.NeuAFA1, CType(resources.GetObject("NeuAFA1.ShowHelp"),Boolean))
        '
        'NeuBis1
        '
        resources.ApplyResources(Me.NeuBis1, "NeuBis1")
        Me.NeuBis1.Name = "NeuBis1"
        Me.HelpProvider1.SetShowHelp(Me.NeuBis1, CType(resources.GetObject("NeuBis1.ShowHelp"),Boolean))
        '
        'NeuVon1
        '
        resources.ApplyResources(Me.NeuVon1, "NeuVon1")
        Me.NeuVon1.Name = "NeuVon1"
        Me.HelpProvider1.SetShowHelp(Me.NeuVon1, CType(resources.GetObject("NeuVon1.ShowHelp"),Boolean))
        '
        'NeuAFA0
        '
        resources.ApplyResources(Me.NeuAFA0, "NeuAFA0")
        Me.NeuAFA0.Name = "NeuAFA0"
        Me.HelpProvider1.SetShowHelp(Me.NeuAFA0, CType(resources.GetObject("NeuAFA0.ShowHelp"),Boolean))
        '
        'NeuBis0
        '
        resources.ApplyResources(Me.NeuBis0, "NeuBis0")
        Me.NeuBis0.Name = "NeuBis0"
        Me.HelpProvider1.SetShowHelp(Me.NeuBis0, CType(resources.GetObject("NeuBis0.ShowHelp"),Boolean))
        '
        'NeuVon0
        '
        resources.ApplyResources(Me.NeuVon0, "NeuVon0")
        Me.NeuVon0.Name = "NeuVon0"
        Me.HelpProvider1.SetShowHelp(Me.NeuVon0, CType(resources.GetObject("NeuVon0.ShowHelp"),Boolean))
        '
        'LabelAltAFA
        '
        resources.ApplyResources(Me.LabelAltAFA, "LabelAltAFA")
        Me.LabelAltAFA.Name = "LabelAltAFA"
        Me.HelpProvider1.SetShowHelp(Me.LabelAltAFA, CType(resources.GetObject("LabelAltAFA.ShowHelp"),Boolean))
        '
        'LabelAltJahrbis
        '
        resources.ApplyResources(Me.LabelAltJahrbis, "LabelAltJahrbis")
        Me.LabelAltJahrbis.Name = "LabelAltJahrbis"
        Me.HelpProvider1.SetShowHelp(Me.LabelAltJahrbis, CType(resources.GetObject("LabelAltJahrbis.ShowHelp"),Boolean))
        '
        'LabelAltJahrvon
        '
        resources.ApplyResources(Me.LabelAltJahrvon, "LabelAltJahrvon")
        Me.LabelAltJahrvon.Name = "LabelAltJahrvon"
        Me.HelpProvider1.SetShowHelp(Me.LabelAltJahrvon, CType(resources.GetObject("LabelAltJahrvon.ShowHelp"),Boolean))
        '
        'LabelNeuAFA
        '
        resources.ApplyResources(Me.LabelNeuAFA, "LabelNeuAFA")
        Me.LabelNeuAFA.Name = "LabelNeuAFA"
        Me.HelpProvider1.SetShowHelp(Me.LabelNeuAFA, CType(resources.GetObject("LabelNeuAFA.ShowHelp"),Boolean))
        '
        'LabelNeuJahrbis
        '
        resources.ApplyResources(Me.LabelNeuJahrbis, "LabelNeuJahrbis")
        Me.LabelNeuJahrbis.Name = "LabelNeuJahrbis"
        Me.HelpProvider1.SetShowHelp(Me.LabelNeuJahrbis, CType(resources.GetObject("LabelNeuJahrbis.ShowHelp"),Boolean))
        '
        'LabelNeuJahrvon
        '
        resources.ApplyResources(Me.LabelNeuJahrvon, "LabelNeuJahrvon")
        Me.LabelNeuJahrvon.Name = "LabelNeuJahrvon"
        Me.HelpProvider1.SetShowHelp(Me.LabelNeuJahrvon, CType(resources.GetObject("LabelNeuJahrvon.ShowHelp"),Boolean))
        '
        'AFABauArt1
        '
        resources.ApplyResources(Me.AFABauArt1, "AFABauArt1")
        Me.AFABauArt1.Name = "AFABauArt1"
        Me.HelpProvider1.SetShowHelp(Me.AFABauArt1, CType(resources.GetObject("AFABauArt1.ShowHelp"),Boolean))
        Me.AFABauArt1.TabStop = true
        Me.AFABauArt1.UseVisualStyleBackColor = true
        '
        'AFABauArt0
        '
        resources.ApplyResources(Me.AFABauArt0, "AFABauArt0")
        Me.AFABauArt0.Name = "AFABauArt0"
        Me.HelpProvider1.SetShowHelp(Me.AFABauArt0, CType(resources.GetObject("AFABauArt0.ShowHelp"),Boolean))
        Me.AFABauArt0.TabStop = true
        Me.AFABauArt0.UseVisualStyleBackColor = true
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TabPage3.Controls.Add(Me.Combo11)
        Me.TabPage3.Controls.Add(Me.JahreAuflisten)
        Me.TabPage3.Controls.Add(Me.Text51)
        Me.TabPage3.Controls.Add(Me.Splitting_JaNein1)
        Me.TabPage3.Controls.Add(Me.Splitting_JaNein0)
        Me.TabPage3.Controls.Add(Me.Label92)
        Me.TabPage3.Controls.Add(Me.Label98)
        Me.TabPage3.Controls.Add(Me.Label97)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.Label100)
        Me.TabPage3.Controls.Add(Me.Text48)
        Me.TabPage3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"),Boolean))
        '
        'Combo11
        '
        resources.ApplyResources(Me.Combo11, "Combo11")
        Me.Combo11.FormattingEnabled = true
        Me.Combo11.Name = "Combo11"
        Me.HelpProvider1.SetShowHelp(Me.Combo11, CType(resources.GetObject("Combo11.ShowHelp"),Boolean))
        '
        'JahreAuflisten
        '
        resources.ApplyResources(Me.JahreAuflisten, "JahreAuflisten")
        Me.JahreAuflisten.FormattingEnabled = true
        Me.JahreAuflisten.Name = "JahreAuflisten"
        Me.HelpProvider1.SetShowHelp(Me.JahreAuflisten, CType(resources.GetObject("JahreAuflisten.ShowHelp"),Boolean))
        '
        'Text51
        '
        resources.ApplyResources(Me.Text51, "Text51")
        Me.Text51.Name = "Text51"
        Me.HelpProvider1.SetShowHelp(Me.Text51, CType(resources.GetObject("Text51.ShowHelp"),Boolean))
        '
        'Splitting_JaNein1
        '
        resources.ApplyResources(Me.Splitting_JaNein1, "Splitting_JaNein1")
        Me.Splitting_JaNein1.Name = "Splitting_JaNein1"
        Me.HelpProvider1.SetShowHelp(Me.Splitting_JaNein1, CType(resources.GetObject("Splitting_JaNein1.ShowHelp"),Boolean))
        Me.Splitting_JaNein1.TabStop = true
        Me.Splitting_JaNein1.UseVisualStyleBackColor = true
        '
        'Splitting_JaNein0
        '
        resources.ApplyResources(Me.Splitting_JaNein0, "Splitting_JaNein0")
        Me.Splitting_JaNein0.Name = "Splitting_JaNein0"
        Me.HelpProvider1.SetShowHelp(Me.Splitting_JaNein0, CType(resources.GetObject("Splitting_JaNein0.ShowHelp"),Boolean))
        Me.Splitting_JaNein0.TabStop = true
        Me.Splitting_JaNein0.UseVisualStyleBackColor = true
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        Me.HelpProvider1.SetShowHelp(Me.Label92, CType(resources.GetObject("Label92.ShowHelp"),Boolean))
        '
        'Label98
        '
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.Name = "Label98"
        Me.HelpProvider1.SetShowHelp(Me.Label98, CType(resources.GetObject("Label98.ShowHelp"),Boolean))
        '
        'Label97
        '
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        Me.HelpProvider1.SetShowHelp(Me.Label97, CType(resources.GetObject("Label97.ShowHelp"),Boolean))
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        Me.HelpProvider1.SetShowHelp(Me.Label94, CType(resources.GetObject("Label94.ShowHelp"),Boolean))
        '
        'Label100
        '
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.Name = "Label100"
        Me.HelpProvider1.SetShowHelp(Me.Label100, CType(resources.GetObject("Label100.ShowHelp"),Boolean))
        '
        'Text48
        '
        resources.ApplyResources(Me.Text48, "Text48")
        Me.Text48.Name = "Text48"
        Me.HelpProvider1.SetShowHelp(Me.Text48, CType(resources.GetObject("Text48.ShowHelp"),Boolean))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        Me.HelpProvider1.SetShowHelp(Me.Label87, CType(resources.GetObject("Label87.ShowHelp"),Boolean))
        '
        'Text50
        '
        resources.ApplyResources(Me.Text50, "Text50")
        Me.Text50.Name = "Text50"
        Me.HelpProvider1.SetShowHelp(Me.Text50, CType(resources.GetObject("Text50.ShowHelp"),Boolean))
        '
        'Combo8
        '
        Me.Combo8.FormattingEnabled = true
        resources.ApplyResources(Me.Combo8, "Combo8")
        Me.Combo8.Name = "Combo8"
        Me.HelpProvider1.SetShowHelp(Me.Combo8, CType(resources.GetObject("Combo8.ShowHelp"),Boolean))
        '
        'Combo10
        '
        Me.Combo10.FormattingEnabled = true
        resources.ApplyResources(Me.Combo10, "Combo10")
        Me.Combo10.Name = "Combo10"
        Me.HelpProvider1.SetShowHelp(Me.Combo10, CType(resources.GetObject("Combo10.ShowHelp"),Boolean))
        '
        'Combo9
        '
        Me.Combo9.FormattingEnabled = true
        resources.ApplyResources(Me.Combo9, "Combo9")
        Me.Combo9.Name = "Combo9"
        Me.HelpProvider1.SetShowHelp(Me.Combo9, CType(resources.GetObject("Combo9.ShowHelp"),Boolean))
        '
        'Text45
        '
        resources.ApplyResources(Me.Text45, "Text45")
        Me.Text45.Name = "Text45"
        Me.HelpProvider1.SetShowHelp(Me.Text45, CType(resources.GetObject("Text45.ShowHelp"),Boolean))
        '
        'Text47
        '
        resources.ApplyResources(Me.Text47, "Text47")
        Me.Text47.Name = "Text47"
        Me.HelpProvider1.SetShowHelp(Me.Text47, CType(resources.GetObject("Text47.ShowHelp"),Boolean))
        '
        'Text49
        '
        resources.ApplyResources(Me.Text49, "Text49")
        Me.Text49.Name = "Text49"
        Me.HelpProvider1.SetShowHelp(Me.Text49, CType(resources.GetObject("Text49.ShowHelp"),Boolean))
        '
        'Text44
        '
        resources.ApplyResources(Me.Text44, "Text44")
        Me.Text44.Name = "Text44"
        Me.HelpProvider1.SetShowHelp(Me.Text44, CType(resources.GetObject("Text44.ShowHelp"),Boolean))
        '
        'Text46
        '
        resources.ApplyResources(Me.Text46, "Text46")
        Me.Text46.Name = "Text46"
        Me.HelpProvider1.SetShowHelp(Me.Text46, CType(resources.GetObject("Text46.ShowHelp"),Boolean))
        '
        'Text43
        '
        resources.ApplyResources(Me.Text43, "Text43")
        Me.Text43.Name = "Text43"
        Me.HelpProvider1.SetShowHelp(Me.Text43, CType(resources.GetObject("Text43.ShowHelp"),Boolean))
        '
        'Text41
        '
        resources.ApplyResources(Me.Text41, "Text41")
        Me.Text41.Name = "Text41"
        Me.HelpProvider1.SetShowHelp(Me.Text41, CType(resources.GetObject("Text41.ShowHelp"),Boolean))
        '
        'Label99
        '
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        Me.HelpProvider1.SetShowHelp(Me.Label99, CType(resources.GetObject("Label99.ShowHelp"),Boolean))
        '
        'Label101
        '
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.Name = "Label101"
        Me.HelpProvider1.SetShowHelp(Me.Label101, CType(resources.GetObject("Label101.ShowHelp"),Boolean))
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        Me.HelpProvider1.SetShowHelp(Me.Label91, CType(resources.GetObject("Label91.ShowHelp"),Boolean))
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        Me.HelpProvider1.SetShowHelp(Me.Label89, CType(resources.GetObject("Label89.ShowHelp"),Boolean))
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        Me.HelpProvider1.SetShowHelp(Me.Label95, CType(resources.GetObject("Label95.ShowHelp"),Boolean))
        '
        'Label96
        '
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
        Me.HelpProvider1.SetShowHelp(Me.Label96, CType(resources.GetObject("Label96.ShowHelp"),Boolean))
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        Me.HelpProvider1.SetShowHelp(Me.Label88, CType(resources.GetObject("Label88.ShowHelp"),Boolean))
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        Me.HelpProvider1.SetShowHelp(Me.Label90, CType(resources.GetObject("Label90.ShowHelp"),Boolean))
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        Me.HelpProvider1.SetShowHelp(Me.Label86, CType(resources.GetObject("Label86.ShowHelp"),Boolean))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        Me.HelpProvider1.SetShowHelp(Me.Label85, CType(resources.GetObject("Label85.ShowHelp"),Boolean))
        '
        'PanLohnsteuer
        '
        resources.ApplyResources(Me.PanLohnsteuer, "PanLohnsteuer")
        Me.PanLohnsteuer.BackColor = System.Drawing.Color.Transparent
        Me.PanLohnsteuer.Controls.Add(Me.Label58)
        Me.PanLohnsteuer.Controls.Add(Me.Label26)
        Me.PanLohnsteuer.Controls.Add(Me.roCommand3)
        Me.PanLohnsteuer.Controls.Add(Me.Command30)
        Me.PanLohnsteuer.Controls.Add(Me.roCommand1)
        Me.PanLohnsteuer.Controls.Add(Me.roCommand2)
        Me.PanLohnsteuer.Controls.Add(Me.BtnBerechnen)
        Me.PanLohnsteuer.Controls.Add(Me.Combo6)
        Me.PanLohnsteuer.Controls.Add(Me.sevCheck6)
        Me.PanLohnsteuer.Controls.Add(Me.sevCheck5)
        Me.PanLohnsteuer.Controls.Add(Me.sevCheck4)
        Me.PanLohnsteuer.Controls.Add(Me.sevCheck3)
        Me.PanLohnsteuer.Controls.Add(Me.sevCheck2)
        Me.PanLohnsteuer.Controls.Add(Me.sevCheck1)
        Me.PanLohnsteuer.Controls.Add(Me.Combo5)
        Me.PanLohnsteuer.Controls.Add(Me.Combo3)
        Me.PanLohnsteuer.Controls.Add(Me.Label77)
        Me.PanLohnsteuer.Controls.Add(Me.Label76)
        Me.PanLohnsteuer.Controls.Add(Me.Label27)
        Me.PanLohnsteuer.Controls.Add(Me.sevOption11)
        Me.PanLohnsteuer.Controls.Add(Me.sevOption10)
        Me.PanLohnsteuer.Controls.Add(Me.Text12)
        Me.PanLohnsteuer.Controls.Add(Me.Label30)
        Me.PanLohnsteuer.Controls.Add(Me.Label37)
        Me.PanLohnsteuer.Controls.Add(Me.Label39)
        Me.PanLohnsteuer.Controls.Add(Me.Label40)
        Me.PanLohnsteuer.Controls.Add(Me.Label41)
        Me.PanLohnsteuer.Controls.Add(Me.Label42)
        Me.PanLohnsteuer.Controls.Add(Me.Label43)
        Me.PanLohnsteuer.Controls.Add(Me.Label44)
        Me.PanLohnsteuer.Controls.Add(Me.Label31)
        Me.PanLohnsteuer.Controls.Add(Me.Text14)
        Me.PanLohnsteuer.Controls.Add(Me.Text15)
        Me.PanLohnsteuer.Controls.Add(Me.Text16)
        Me.PanLohnsteuer.Controls.Add(Me.Text38)
        Me.PanLohnsteuer.Controls.Add(Me.Text17)
        Me.PanLohnsteuer.Controls.Add(Me.Text18)
        Me.PanLohnsteuer.Controls.Add(Me.Label36)
        Me.PanLohnsteuer.Controls.Add(Me.Label33)
        Me.PanLohnsteuer.Controls.Add(Me.Label34)
        Me.PanLohnsteuer.Controls.Add(Me.Label35)
        Me.PanLohnsteuer.Controls.Add(Me.Label24)
        Me.PanLohnsteuer.Controls.Add(Me.Label25)
        Me.PanLohnsteuer.Controls.Add(Me.Label260)
        Me.PanLohnsteuer.Controls.Add(Me.Label261)
        Me.PanLohnsteuer.Controls.Add(Me.Combo2)
        Me.PanLohnsteuer.Controls.Add(Me.Combo1)
        Me.PanLohnsteuer.Controls.Add(Me.Text20)
        Me.PanLohnsteuer.Controls.Add(Me.Text24)
        Me.PanLohnsteuer.Controls.Add(Me.Text37)
        Me.PanLohnsteuer.Controls.Add(Me.Text36)
        Me.PanLohnsteuer.Controls.Add(Me.Text19)
        Me.PanLohnsteuer.Controls.Add(Me.Text13)
        Me.PanLohnsteuer.Controls.Add(Me.Label38)
        Me.PanLohnsteuer.Controls.Add(Me.Label45)
        Me.PanLohnsteuer.Controls.Add(Me.Label23)
        Me.PanLohnsteuer.Controls.Add(Me.Label79)
        Me.PanLohnsteuer.Controls.Add(Me.Label78)
        Me.PanLohnsteuer.Controls.Add(Me.Label32)
        Me.PanLohnsteuer.Controls.Add(Me.Label22)
        Me.PanLohnsteuer.ForeColor = System.Drawing.Color.White
        Me.PanLohnsteuer.Name = "PanLohnsteuer"
        Me.HelpProvider1.SetShowHelp(Me.PanLohnsteuer, CType(resources.GetObject("PanLohnsteuer.ShowHelp"),Boolean))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"),Boolean))
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"),Boolean))
        '
        'roCommand3
        '
        Me.roCommand3.BackColor = System.Drawing.Color.Transparent
        Me.roCommand3.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.roCommand3, "roCommand3")
        Me.roCommand3.Name = "roCommand3"
        Me.HelpProvider1.SetShowHelp(Me.roCommand3, CType(resources.GetObject("roCommand3.ShowHelp"),Boolean))
        Me.roCommand3.UseVisualStyleBackColor = false
        '
        'Command30
        '
        Me.Command30.BackColor = System.Drawing.Color.Transparent
        Me.Command30.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command30, "Command30")
        Me.Command30.Name = "Command30"
        Me.HelpProvider1.SetShowHelp(Me.Command30, CType(resources.GetObject("Command30.ShowHelp"),Boolean))
        Me.Command30.UseVisualStyleBackColor = false
        '
        'roCommand1
        '
        Me.roCommand1.BackColor = System.Drawing.Color.Transparent
        Me.roCommand1.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.roCommand1, "roCommand1")
        Me.roCommand1.Name = "roCommand1"
        Me.HelpProvider1.SetShowHelp(Me.roCommand1, CType(resources.GetObject("roCommand1.ShowHelp"),Boolean))
        Me.roCommand1.UseVisualStyleBackColor = false
        '
        'roCommand2
        '
        Me.roCommand2.BackColor = System.Drawing.Color.Transparent
        Me.roCommand2.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.roCommand2, "roCommand2")
        Me.roCommand2.Name = "roCommand2"
        Me.HelpProvider1.SetShowHelp(Me.roCommand2, CType(resources.GetObject("roCommand2.ShowHelp"),Boolean))
        Me.roCommand2.UseVisualStyleBackColor = false
        '
        'BtnBerechnen
        '
        resources.ApplyResources(Me.BtnBerechnen, "BtnBerechnen")
        Me.BtnBerechnen.BackColor = System.Drawing.Color.Transparent
        Me.BtnBerechnen.ForeColor = System.Drawing.Color.White
        Me.BtnBerechnen.Image = My.Resources.Resources.i_berech
        Me.BtnBerechnen.Name = "BtnBerechnen"
        Me.HelpProvider1.SetShowHelp(Me.BtnBerechnen, CType(resources.GetObject("BtnBerechnen.ShowHelp"),Boolean))
        Me.BtnBerechnen.UseVisualStyleBackColor = false
        '
        'Combo6
        '
        Me.Combo6.FormattingEnabled = true
        resources.ApplyResources(Me.Combo6, "Combo6")
        Me.Combo6.Name = "Combo6"
        Me.HelpProvider1.SetShowHelp(Me.Combo6, CType(resources.GetObject("Combo6.ShowHelp"),Boolean))
        '
        'sevCheck6
        '
        resources.ApplyResources(Me.sevCheck6, "sevCheck6")
        Me.sevCheck6.Name = "sevCheck6"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck6, CType(resources.GetObject("sevCheck6.ShowHelp"),Boolean))
        Me.sevCheck6.UseVisualStyleBackColor = true
        '
        'sevCheck5
        '
        resources.ApplyResources(Me.sevCheck5, "sevCheck5")
        Me.sevCheck5.Name = "sevCheck5"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck5, CType(resources.GetObject("sevCheck5.ShowHelp"),Boolean))
        Me.sevCheck5.UseVisualStyleBackColor = true
        '
        'sevCheck4
        '
        resources.ApplyResources(Me.sevCheck4, "sevCheck4")
        Me.sevCheck4.Name = "sevCheck4"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck4, CType(resources.GetObject("sevCheck4.ShowHelp"),Boolean))
        Me.sevCheck4.UseVisualStyleBackColor = true
        '
        'sevCheck3
        '
        resources.ApplyResources(Me.sevCheck3, "sevCheck3")
        Me.sevCheck3.Name = "sevCheck3"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck3, CType(resources.GetObject("sevCheck3.ShowHelp"),Boolean))
        Me.sevCheck3.UseVisualStyleBackColor = true
        '
        'sevCheck2
        '
        resources.ApplyResources(Me.sevCheck2, "sevCheck2")
        Me.sevCheck2.Name = "sevCheck2"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck2, CType(resources.GetObject("sevCheck2.ShowHelp"),Boolean))
        Me.sevCheck2.UseVisualStyleBackColor = true
        '
        'sevCheck1
        '
        resources.ApplyResources(Me.sevCheck1, "sevCheck1")
        Me.sevCheck1.Name = "sevCheck1"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck1, CType(resources.GetObject("sevCheck1.ShowHelp"),Boolean))
        Me.sevCheck1.UseVisualStyleBackColor = true
        '
        'Combo5
        '
        Me.Combo5.FormattingEnabled = true
        resources.ApplyResources(Me.Combo5, "Combo5")
        Me.Combo5.Name = "Combo5"
        Me.HelpProvider1.SetShowHelp(Me.Combo5, CType(resources.GetObject("Combo5.ShowHelp"),Boolean))
        '
        'Combo3
        '
        Me.Combo3.FormattingEnabled = true
        Me.Combo3.Items.AddRange(New Object() {resources.GetString("Combo3.Items"), resources.GetString("Combo3.Items1"), resources.GetString("Combo3.Items2"), resources.GetString("Combo3.Items3")})
        resources.ApplyResources(Me.Combo3, "Combo3")
        Me.Combo3.Name = "Combo3"
        Me.HelpProvider1.SetShowHelp(Me.Combo3, CType(resources.GetObject("Combo3.ShowHelp"),Boolean))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        Me.HelpProvider1.SetShowHelp(Me.Label77, CType(resources.GetObject("Label77.ShowHelp"),Boolean))
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        Me.HelpProvider1.SetShowHelp(Me.Label76, CType(resources.GetObject("Label76.ShowHelp"),Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"),Boolean))
        '
        'sevOption11
        '
        resources.ApplyResources(Me.sevOption11, "sevOption11")
        Me.sevOption11.Name = "sevOption11"
        Me.HelpProvider1.SetShowHelp(Me.sevOption11, CType(resources.GetObject("sevOption11.ShowHelp"),Boolean))
        Me.sevOption11.TabStop = true
        Me.sevOption11.UseVisualStyleBackColor = true
        '
        'sevOption10
        '
        resources.ApplyResources(Me.sevOption10, "sevOption10")
        Me.sevOption10.Name = "sevOption10"
        Me.HelpProvider1.SetShowHelp(Me.sevOption10, CType(resources.GetObject("sevOption10.ShowHelp"),Boolean))
        Me.sevOption10.TabStop = true
        Me.sevOption10.UseVisualStyleBackColor = true
        '
        'Text12
        '
        resources.ApplyResources(Me.Text12, "Text12")
        Me.Text12.Name = "Text12"
        Me.HelpProvider1.SetShowHelp(Me.Text12, CType(resources.GetObject("Text12.ShowHelp"),Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"),Boolean))
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"),Boolean))
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"),Boolean))
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"),Boolean))
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"),Boolean))
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"),Boolean))
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"),Boolean))
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"),Boolean))
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"),Boolean))
        '
        'Text14
        '
        resources.ApplyResources(Me.Text14, "Text14")
        Me.Text14.Name = "Text14"
        Me.HelpProvider1.SetShowHelp(Me.Text14, CType(resources.GetObject("Text14.ShowHelp"),Boolean))
        '
        'Text15
        '
        resources.ApplyResources(Me.Text15, "Text15")
        Me.Text15.Name = "Text15"
        Me.HelpProvider1.SetShowHelp(Me.Text15, CType(resources.GetObject("Text15.ShowHelp"),Boolean))
        '
        'Text16
        '
        resources.ApplyResources(Me.Text16, "Text16")
        Me.Text16.Name = "Text16"
        Me.HelpProvider1.SetShowHelp(Me.Text16, CType(resources.GetObject("Text16.ShowHelp"),Boolean))
        '
        'Text38
        '
        resources.ApplyResources(Me.Text38, "Text38")
        Me.Text38.Name = "Text38"
        Me.HelpProvider1.SetShowHelp(Me.Text38, CType(resources.GetObject("Text38.ShowHelp"),Boolean))
        '
        'Text17
        '
        resources.ApplyResources(Me.Text17, "Text17")
        Me.Text17.Name = "Text17"
        Me.HelpProvider1.SetShowHelp(Me.Text17, CType(resources.GetObject("Text17.ShowHelp"),Boolean))
        '
        'Text18
        '
        resources.ApplyResources(Me.Text18, "Text18")
        Me.Text18.Name = "Text18"
        Me.HelpProvider1.SetShowHelp(Me.Text18, CType(resources.GetObject("Text18.ShowHelp"),Boolean))
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"),Boolean))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"),Boolean))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"),Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"),Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"),Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"),Boolean))
        '
        'Label260
        '
        resources.ApplyResources(Me.Label260, "Label260")
        Me.Label260.Name = "Label260"
        Me.HelpProvider1.SetShowHelp(Me.Label260, CType(resources.GetObject("Label260.ShowHelp"),Boolean))
        '
        'Label261
        '
        resources.ApplyResources(Me.Label261, "Label261")
        Me.Label261.Name = "Label261"
        Me.HelpProvider1.SetShowHelp(Me.Label261, CType(resources.GetObject("Label261.ShowHelp"),Boolean))
        '
        'Combo2
        '
        Me.Combo2.FormattingEnabled = true
        resources.ApplyResources(Me.Combo2, "Combo2")
        Me.Combo2.Name = "Combo2"
        Me.HelpProvider1.SetShowHelp(Me.Combo2, CType(resources.GetObject("Combo2.ShowHelp"),Boolean))
        '
        'Combo1
        '
        Me.Combo1.FormattingEnabled = true
        Me.Combo1.Items.AddRange(New Object() {resources.GetString("Combo1.Items"), resources.GetString("Combo1.Items1"), resources.GetString("Combo1.Items2"), resources.GetString("Combo1.Items3"), resources.GetString("Combo1.Items4"), resources.GetString("Combo1.Items5")})
        resources.ApplyResources(Me.Combo1, "Combo1")
        Me.Combo1.Name = "Combo1"
        Me.HelpProvider1.SetShowHelp(Me.Combo1, CType(resources.GetObject("Combo1.ShowHelp"),Boolean))
        '
        'Text20
        '
        resources.ApplyResources(Me.Text20, "Text20")
        Me.Text20.Name = "Text20"
        Me.HelpProvider1.SetShowHelp(Me.Text20, CType(resources.GetObject("Text20.ShowHelp"),Boolean))
        '
        'Text24
        '
        resources.ApplyResources(Me.Text24, "Text24")
        Me.Text24.Name = "Text24"
        Me.HelpProvider1.SetShowHelp(Me.Text24, CType(resources.GetObject("Text24.ShowHelp"),Boolean))
        '
        'Text37
        '
        resources.ApplyResources(Me.Text37, "Text37")
        Me.Text37.Name = "Text37"
        Me.HelpProvider1.SetShowHelp(Me.Text37, CType(resources.GetObject("Text37.ShowHelp"),Boolean))
        '
        'Text36
        '
        resources.ApplyResources(Me.Text36, "Text36")
        Me.Text36.Name = "Text36"
        Me.HelpProvider1.SetShowHelp(Me.Text36, CType(resources.GetObject("Text36.ShowHelp"),Boolean))
        '
        'Text19
        '
        resources.ApplyResources(Me.Text19, "Text19")
        Me.Text19.Name = "Text19"
        Me.HelpProvider1.SetShowHelp(Me.Text19, CType(resources.GetObject("Text19.ShowHelp"),Boolean))
        '
        'Text13
        '
        resources.ApplyResources(Me.Text13, "Text13")
        Me.Text13.Name = "Text13"
        Me.HelpProvider1.SetShowHelp(Me.Text13, CType(resources.GetObject("Text13.ShowHelp"),Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"),Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"),Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"),Boolean))
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        Me.HelpProvider1.SetShowHelp(Me.Label79, CType(resources.GetObject("Label79.ShowHelp"),Boolean))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        Me.HelpProvider1.SetShowHelp(Me.Label78, CType(resources.GetObject("Label78.ShowHelp"),Boolean))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"),Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"),Boolean))
        '
        'PanZinseszinsrechnungMonatl
        '
        resources.ApplyResources(Me.PanZinseszinsrechnungMonatl, "PanZinseszinsrechnungMonatl")
        Me.PanZinseszinsrechnungMonatl.BackColor = System.Drawing.Color.Transparent
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.lblTitelMonatlZinseszinsrechnung)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Label55)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.SSCommand2)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.List1)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Label15)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Text7)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Text8)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Text21)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Text22)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Text9)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Text10)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Text11)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Label17)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Label46)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Label29)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Label18)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Label19)
        Me.PanZinseszinsrechnungMonatl.Controls.Add(Me.Label20)
        Me.PanZinseszinsrechnungMonatl.ForeColor = System.Drawing.Color.White
        Me.PanZinseszinsrechnungMonatl.Name = "PanZinseszinsrechnungMonatl"
        Me.HelpProvider1.SetShowHelp(Me.PanZinseszinsrechnungMonatl, CType(resources.GetObject("PanZinseszinsrechnungMonatl.ShowHelp"),Boolean))
        '
        'lblTitelMonatlZinseszinsrechnung
        '
        resources.ApplyResources(Me.lblTitelMonatlZinseszinsrechnung, "lblTitelMonatlZinseszinsrechnung")
        Me.lblTitelMonatlZinseszinsrechnung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelMonatlZinseszinsrechnung.Name = "lblTitelMonatlZinseszinsrechnung"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelMonatlZinseszinsrechnung, CType(resources.GetObject("lblTitelMonatlZinseszinsrechnung.ShowHelp"),Boolean))
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"),Boolean))
        '
        'SSCommand2
        '
        resources.ApplyResources(Me.SSCommand2, "SSCommand2")
        Me.SSCommand2.BackColor = System.Drawing.Color.Transparent
        Me.SSCommand2.ForeColor = System.Drawing.Color.White
        Me.SSCommand2.Image = My.Resources.Resources.i_berech
        Me.SSCommand2.Name = "SSCommand2"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand2, CType(resources.GetObject("SSCommand2.ShowHelp"),Boolean))
        Me.SSCommand2.UseVisualStyleBackColor = false
        '
        'List1
        '
        resources.ApplyResources(Me.List1, "List1")
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.List1.ForeColor = System.Drawing.Color.Yellow
        Me.List1.HideSelection = false
        Me.List1.Name = "List1"
        Me.HelpProvider1.SetShowHelp(Me.List1, CType(resources.GetObject("List1.ShowHelp"),Boolean))
        Me.List1.UseCompatibleStateImageBehavior = false
        Me.List1.View = System.Windows.Forms.View.Details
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
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"),Boolean))
        '
        'Text7
        '
        resources.ApplyResources(Me.Text7, "Text7")
        Me.Text7.Name = "Text7"
        Me.HelpProvider1.SetShowHelp(Me.Text7, CType(resources.GetObject("Text7.ShowHelp"),Boolean))
        '
        'Text8
        '
        resources.ApplyResources(Me.Text8, "Text8")
        Me.Text8.Name = "Text8"
        Me.HelpProvider1.SetShowHelp(Me.Text8, CType(resources.GetObject("Text8.ShowHelp"),Boolean))
        '
        'Text21
        '
        resources.ApplyResources(Me.Text21, "Text21")
        Me.Text21.Name = "Text21"
        Me.HelpProvider1.SetShowHelp(Me.Text21, CType(resources.GetObject("Text21.ShowHelp"),Boolean))
        '
        'Text22
        '
        resources.ApplyResources(Me.Text22, "Text22")
        Me.Text22.Name = "Text22"
        Me.HelpProvider1.SetShowHelp(Me.Text22, CType(resources.GetObject("Text22.ShowHelp"),Boolean))
        '
        'Text9
        '
        resources.ApplyResources(Me.Text9, "Text9")
        Me.Text9.Name = "Text9"
        Me.HelpProvider1.SetShowHelp(Me.Text9, CType(resources.GetObject("Text9.ShowHelp"),Boolean))
        '
        'Text10
        '
        resources.ApplyResources(Me.Text10, "Text10")
        Me.Text10.Name = "Text10"
        Me.HelpProvider1.SetShowHelp(Me.Text10, CType(resources.GetObject("Text10.ShowHelp"),Boolean))
        '
        'Text11
        '
        resources.ApplyResources(Me.Text11, "Text11")
        Me.Text11.Name = "Text11"
        Me.HelpProvider1.SetShowHelp(Me.Text11, CType(resources.GetObject("Text11.ShowHelp"),Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"),Boolean))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"),Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"),Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"),Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"),Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"),Boolean))
        '
        'PanZinseszinsrechnung
        '
        resources.ApplyResources(Me.PanZinseszinsrechnung, "PanZinseszinsrechnung")
        Me.PanZinseszinsrechnung.BackColor = System.Drawing.Color.Transparent
        Me.PanZinseszinsrechnung.Controls.Add(Me.lblTitelZinsenzinsrechnung)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Label47)
        Me.PanZinseszinsrechnung.Controls.Add(Me.SSCommand1)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Text5)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Text6)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Text4)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Text3)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Text2)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Label14)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Label16)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Label13)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Label12)
        Me.PanZinseszinsrechnung.Controls.Add(Me.Label11)
        Me.PanZinseszinsrechnung.ForeColor = System.Drawing.Color.White
        Me.PanZinseszinsrechnung.Name = "PanZinseszinsrechnung"
        Me.HelpProvider1.SetShowHelp(Me.PanZinseszinsrechnung, CType(resources.GetObject("PanZinseszinsrechnung.ShowHelp"),Boolean))
        '
        'lblTitelZinsenzinsrechnung
        '
        resources.ApplyResources(Me.lblTitelZinsenzinsrechnung, "lblTitelZinsenzinsrechnung")
        Me.lblTitelZinsenzinsrechnung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelZinsenzinsrechnung.Name = "lblTitelZinsenzinsrechnung"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelZinsenzinsrechnung, CType(resources.GetObject("lblTitelZinsenzinsrechnung.ShowHelp"),Boolean))
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"),Boolean))
        '
        'SSCommand1
        '
        resources.ApplyResources(Me.SSCommand1, "SSCommand1")
        Me.SSCommand1.BackColor = System.Drawing.Color.Transparent
        Me.SSCommand1.ForeColor = System.Drawing.Color.White
        Me.SSCommand1.Image = My.Resources.Resources.i_berech
        Me.SSCommand1.Name = "SSCommand1"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand1, CType(resources.GetObject("SSCommand1.ShowHelp"),Boolean))
        Me.SSCommand1.UseVisualStyleBackColor = false
        '
        'Text5
        '
        resources.ApplyResources(Me.Text5, "Text5")
        Me.Text5.Name = "Text5"
        Me.HelpProvider1.SetShowHelp(Me.Text5, CType(resources.GetObject("Text5.ShowHelp"),Boolean))
        '
        'Text6
        '
        resources.ApplyResources(Me.Text6, "Text6")
        Me.Text6.Name = "Text6"
        Me.HelpProvider1.SetShowHelp(Me.Text6, CType(resources.GetObject("Text6.ShowHelp"),Boolean))
        '
        'Text4
        '
        resources.ApplyResources(Me.Text4, "Text4")
        Me.Text4.Name = "Text4"
        Me.HelpProvider1.SetShowHelp(Me.Text4, CType(resources.GetObject("Text4.ShowHelp"),Boolean))
        '
        'Text3
        '
        resources.ApplyResources(Me.Text3, "Text3")
        Me.Text3.Name = "Text3"
        Me.HelpProvider1.SetShowHelp(Me.Text3, CType(resources.GetObject("Text3.ShowHelp"),Boolean))
        '
        'Text2
        '
        resources.ApplyResources(Me.Text2, "Text2")
        Me.Text2.Name = "Text2"
        Me.HelpProvider1.SetShowHelp(Me.Text2, CType(resources.GetObject("Text2.ShowHelp"),Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"),Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"),Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"),Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"),Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"),Boolean))
        '
        'PanKFZNutzung
        '
        resources.ApplyResources(Me.PanKFZNutzung, "PanKFZNutzung")
        Me.PanKFZNutzung.BackColor = System.Drawing.Color.Transparent
        Me.PanKFZNutzung.Controls.Add(Me.lblTitelKFZNutzung)
        Me.PanKFZNutzung.Controls.Add(Me.Command1)
        Me.PanKFZNutzung.Controls.Add(Me.Text35)
        Me.PanKFZNutzung.Controls.Add(Me.Text34)
        Me.PanKFZNutzung.Controls.Add(Me.Label72)
        Me.PanKFZNutzung.Controls.Add(Me.Label73)
        Me.PanKFZNutzung.Controls.Add(Me.Label71)
        Me.PanKFZNutzung.Controls.Add(Me.Label70)
        Me.PanKFZNutzung.Controls.Add(Me.Label68)
        Me.PanKFZNutzung.ForeColor = System.Drawing.Color.White
        Me.PanKFZNutzung.Name = "PanKFZNutzung"
        Me.HelpProvider1.SetShowHelp(Me.PanKFZNutzung, CType(resources.GetObject("PanKFZNutzung.ShowHelp"),Boolean))
        '
        'lblTitelKFZNutzung
        '
        resources.ApplyResources(Me.lblTitelKFZNutzung, "lblTitelKFZNutzung")
        Me.lblTitelKFZNutzung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelKFZNutzung.Name = "lblTitelKFZNutzung"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelKFZNutzung, CType(resources.GetObject("lblTitelKFZNutzung.ShowHelp"),Boolean))
        '
        'Command1
        '
        resources.ApplyResources(Me.Command1, "Command1")
        Me.Command1.BackColor = System.Drawing.Color.Transparent
        Me.Command1.ForeColor = System.Drawing.Color.White
        Me.Command1.Image = My.Resources.Resources.i_berech
        Me.Command1.Name = "Command1"
        Me.HelpProvider1.SetShowHelp(Me.Command1, CType(resources.GetObject("Command1.ShowHelp"),Boolean))
        Me.Command1.UseVisualStyleBackColor = false
        '
        'Text35
        '
        resources.ApplyResources(Me.Text35, "Text35")
        Me.Text35.Name = "Text35"
        Me.HelpProvider1.SetShowHelp(Me.Text35, CType(resources.GetObject("Text35.ShowHelp"),Boolean))
        '
        'Text34
        '
        resources.ApplyResources(Me.Text34, "Text34")
        Me.Text34.Name = "Text34"
        Me.HelpProvider1.SetShowHelp(Me.Text34, CType(resources.GetObject("Text34.ShowHelp"),Boolean))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"),Boolean))
        '
        'Label73
        '
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        Me.HelpProvider1.SetShowHelp(Me.Label73, CType(resources.GetObject("Label73.ShowHelp"),Boolean))
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        Me.HelpProvider1.SetShowHelp(Me.Label71, CType(resources.GetObject("Label71.ShowHelp"),Boolean))
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"),Boolean))
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        Me.HelpProvider1.SetShowHelp(Me.Label68, CType(resources.GetObject("Label68.ShowHelp"),Boolean))
        '
        'PanEinkommenssteuerSplitting
        '
        resources.ApplyResources(Me.PanEinkommenssteuerSplitting, "PanEinkommenssteuerSplitting")
        Me.PanEinkommenssteuerSplitting.BackColor = System.Drawing.Color.Transparent
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.lblTitelProgressionstabelle)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label56)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.BtnSteuerBerechnen)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.TxtEinkommensSteuerEinkommen)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.CboJahreEinkommensSteuer)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label28)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label8)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label9)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label5)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label6)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label4)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label3)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label2)
        Me.PanEinkommenssteuerSplitting.Controls.Add(Me.Label1)
        Me.PanEinkommenssteuerSplitting.ForeColor = System.Drawing.Color.White
        Me.PanEinkommenssteuerSplitting.Name = "PanEinkommenssteuerSplitting"
        Me.HelpProvider1.SetShowHelp(Me.PanEinkommenssteuerSplitting, CType(resources.GetObject("PanEinkommenssteuerSplitting.ShowHelp"),Boolean))
        '
        'lblTitelProgressionstabelle
        '
        resources.ApplyResources(Me.lblTitelProgressionstabelle, "lblTitelProgressionstabelle")
        Me.lblTitelProgressionstabelle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelProgressionstabelle.Name = "lblTitelProgressionstabelle"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelProgressionstabelle, CType(resources.GetObject("lblTitelProgressionstabelle.ShowHelp"),Boolean))
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"),Boolean))
        '
        'BtnSteuerBerechnen
        '
        resources.ApplyResources(Me.BtnSteuerBerechnen, "BtnSteuerBerechnen")
        Me.BtnSteuerBerechnen.BackColor = System.Drawing.Color.Transparent
        Me.BtnSteuerBerechnen.ForeColor = System.Drawing.Color.White
        Me.BtnSteuerBerechnen.Image = My.Resources.Resources.i_berech
        Me.BtnSteuerBerechnen.Name = "BtnSteuerBerechnen"
        Me.HelpProvider1.SetShowHelp(Me.BtnSteuerBerechnen, CType(resources.GetObject("BtnSteuerBerechnen.ShowHelp"),Boolean))
        Me.BtnSteuerBerechnen.UseVisualStyleBackColor = false
        '
        'TxtEinkommensSteuerEinkommen
        '
        resources.ApplyResources(Me.TxtEinkommensSteuerEinkommen, "TxtEinkommensSteuerEinkommen")
        Me.TxtEinkommensSteuerEinkommen.Name = "TxtEinkommensSteuerEinkommen"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkommensSteuerEinkommen, CType(resources.GetObject("TxtEinkommensSteuerEinkommen.ShowHelp"),Boolean))
        '
        'CboJahreEinkommensSteuer
        '
        resources.ApplyResources(Me.CboJahreEinkommensSteuer, "CboJahreEinkommensSteuer")
        Me.CboJahreEinkommensSteuer.FormattingEnabled = true
        Me.CboJahreEinkommensSteuer.Name = "CboJahreEinkommensSteuer"
        Me.HelpProvider1.SetShowHelp(Me.CboJahreEinkommensSteuer, CType(resources.GetObject("CboJahreEinkommensSteuer.ShowHelp"),Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"),Boolean))
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"),Boolean))
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"),Boolean))
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"),Boolean))
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"),Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"),Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"),Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"),Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"),Boolean))
        '
        'PanAnnuitaetenDarlehen
        '
        resources.ApplyResources(Me.PanAnnuitaetenDarlehen, "PanAnnuitaetenDarlehen")
        Me.PanAnnuitaetenDarlehen.BackColor = System.Drawing.Color.Transparent
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.lblTitelAnnuitaetenDarlehen)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.SSCommand4)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.List2)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Text28)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Text27)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Text40)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Text39)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Label83)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Label82)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Label53)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Label54)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Label81)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Text26)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Text23)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Text25)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Label52)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Label51)
        Me.PanAnnuitaetenDarlehen.Controls.Add(Me.Label50)
        Me.PanAnnuitaetenDarlehen.ForeColor = System.Drawing.Color.White
        Me.PanAnnuitaetenDarlehen.Name = "PanAnnuitaetenDarlehen"
        Me.HelpProvider1.SetShowHelp(Me.PanAnnuitaetenDarlehen, CType(resources.GetObject("PanAnnuitaetenDarlehen.ShowHelp"),Boolean))
        '
        'lblTitelAnnuitaetenDarlehen
        '
        resources.ApplyResources(Me.lblTitelAnnuitaetenDarlehen, "lblTitelAnnuitaetenDarlehen")
        Me.lblTitelAnnuitaetenDarlehen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelAnnuitaetenDarlehen.Name = "lblTitelAnnuitaetenDarlehen"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelAnnuitaetenDarlehen, CType(resources.GetObject("lblTitelAnnuitaetenDarlehen.ShowHelp"),Boolean))
        '
        'SSCommand4
        '
        resources.ApplyResources(Me.SSCommand4, "SSCommand4")
        Me.SSCommand4.BackColor = System.Drawing.Color.Transparent
        Me.SSCommand4.ForeColor = System.Drawing.Color.White
        Me.SSCommand4.Image = My.Resources.Resources.i_berech
        Me.SSCommand4.Name = "SSCommand4"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand4, CType(resources.GetObject("SSCommand4.ShowHelp"),Boolean))
        Me.SSCommand4.UseVisualStyleBackColor = false
        '
        'List2
        '
        resources.ApplyResources(Me.List2, "List2")
        Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.List2.ForeColor = System.Drawing.Color.Yellow
        Me.List2.HideSelection = false
        Me.List2.Name = "List2"
        Me.HelpProvider1.SetShowHelp(Me.List2, CType(resources.GetObject("List2.ShowHelp"),Boolean))
        Me.List2.UseCompatibleStateImageBehavior = false
        Me.List2.View = System.Windows.Forms.View.Details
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
        'Text28
        '
        resources.ApplyResources(Me.Text28, "Text28")
        Me.Text28.Name = "Text28"
        Me.HelpProvider1.SetShowHelp(Me.Text28, CType(resources.GetObject("Text28.ShowHelp"),Boolean))
        '
        'Text27
        '
        resources.ApplyResources(Me.Text27, "Text27")
        Me.Text27.Name = "Text27"
        Me.HelpProvider1.SetShowHelp(Me.Text27, CType(resources.GetObject("Text27.ShowHelp"),Boolean))
        '
        'Text40
        '
        resources.ApplyResources(Me.Text40, "Text40")
        Me.Text40.Name = "Text40"
        Me.HelpProvider1.SetShowHelp(Me.Text40, CType(resources.GetObject("Text40.ShowHelp"),Boolean))
        '
        'Text39
        '
        resources.ApplyResources(Me.Text39, "Text39")
        Me.Text39.Name = "Text39"
        Me.HelpProvider1.SetShowHelp(Me.Text39, CType(resources.GetObject("Text39.ShowHelp"),Boolean))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        Me.HelpProvider1.SetShowHelp(Me.Label83, CType(resources.GetObject("Label83.ShowHelp"),Boolean))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        Me.HelpProvider1.SetShowHelp(Me.Label82, CType(resources.GetObject("Label82.ShowHelp"),Boolean))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"),Boolean))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"),Boolean))
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        Me.HelpProvider1.SetShowHelp(Me.Label81, CType(resources.GetObject("Label81.ShowHelp"),Boolean))
        '
        'Text26
        '
        resources.ApplyResources(Me.Text26, "Text26")
        Me.Text26.Name = "Text26"
        Me.HelpProvider1.SetShowHelp(Me.Text26, CType(resources.GetObject("Text26.ShowHelp"),Boolean))
        '
        'Text23
        '
        resources.ApplyResources(Me.Text23, "Text23")
        Me.Text23.Name = "Text23"
        Me.HelpProvider1.SetShowHelp(Me.Text23, CType(resources.GetObject("Text23.ShowHelp"),Boolean))
        '
        'Text25
        '
        resources.ApplyResources(Me.Text25, "Text25")
        Me.Text25.Name = "Text25"
        Me.HelpProvider1.SetShowHelp(Me.Text25, CType(resources.GetObject("Text25.ShowHelp"),Boolean))
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"),Boolean))
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"),Boolean))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"),Boolean))
        '
        'PanEffektivzins
        '
        resources.ApplyResources(Me.PanEffektivzins, "PanEffektivzins")
        Me.PanEffektivzins.BackColor = System.Drawing.Color.Transparent
        Me.PanEffektivzins.Controls.Add(Me.lblTitelEffektivzins)
        Me.PanEffektivzins.Controls.Add(Me.Label49)
        Me.PanEffektivzins.Controls.Add(Me.Label48)
        Me.PanEffektivzins.Controls.Add(Me.SSCommand5)
        Me.PanEffektivzins.Controls.Add(Me.Label67)
        Me.PanEffektivzins.Controls.Add(Me.Label65)
        Me.PanEffektivzins.Controls.Add(Me.Text32)
        Me.PanEffektivzins.Controls.Add(Me.Text31)
        Me.PanEffektivzins.Controls.Add(Me.Text33)
        Me.PanEffektivzins.Controls.Add(Me.Text30)
        Me.PanEffektivzins.Controls.Add(Me.Text29)
        Me.PanEffektivzins.Controls.Add(Me.Label66)
        Me.PanEffektivzins.Controls.Add(Me.Label63)
        Me.PanEffektivzins.Controls.Add(Me.Label62)
        Me.PanEffektivzins.Controls.Add(Me.Label69)
        Me.PanEffektivzins.Controls.Add(Me.Label64)
        Me.PanEffektivzins.Controls.Add(Me.Label61)
        Me.PanEffektivzins.Controls.Add(Me.Label60)
        Me.PanEffektivzins.ForeColor = System.Drawing.Color.White
        Me.PanEffektivzins.Name = "PanEffektivzins"
        Me.HelpProvider1.SetShowHelp(Me.PanEffektivzins, CType(resources.GetObject("PanEffektivzins.ShowHelp"),Boolean))
        '
        'lblTitelEffektivzins
        '
        resources.ApplyResources(Me.lblTitelEffektivzins, "lblTitelEffektivzins")
        Me.lblTitelEffektivzins.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelEffektivzins.Name = "lblTitelEffektivzins"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelEffektivzins, CType(resources.GetObject("lblTitelEffektivzins.ShowHelp"),Boolean))
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"),Boolean))
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"),Boolean))
        '
        'SSCommand5
        '
        resources.ApplyResources(Me.SSCommand5, "SSCommand5")
        Me.SSCommand5.BackColor = System.Drawing.Color.Transparent
        Me.SSCommand5.ForeColor = System.Drawing.Color.White
        Me.SSCommand5.Image = My.Resources.Resources.i_berech
        Me.SSCommand5.Name = "SSCommand5"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand5, CType(resources.GetObject("SSCommand5.ShowHelp"),Boolean))
        Me.SSCommand5.UseVisualStyleBackColor = false
        '
        'Label67
        '
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"),Boolean))
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        Me.HelpProvider1.SetShowHelp(Me.Label65, CType(resources.GetObject("Label65.ShowHelp"),Boolean))
        '
        'Text32
        '
        resources.ApplyResources(Me.Text32, "Text32")
        Me.Text32.Name = "Text32"
        Me.HelpProvider1.SetShowHelp(Me.Text32, CType(resources.GetObject("Text32.ShowHelp"),Boolean))
        '
        'Text31
        '
        resources.ApplyResources(Me.Text31, "Text31")
        Me.Text31.Name = "Text31"
        Me.HelpProvider1.SetShowHelp(Me.Text31, CType(resources.GetObject("Text31.ShowHelp"),Boolean))
        '
        'Text33
        '
        resources.ApplyResources(Me.Text33, "Text33")
        Me.Text33.Name = "Text33"
        Me.HelpProvider1.SetShowHelp(Me.Text33, CType(resources.GetObject("Text33.ShowHelp"),Boolean))
        '
        'Text30
        '
        resources.ApplyResources(Me.Text30, "Text30")
        Me.Text30.Name = "Text30"
        Me.HelpProvider1.SetShowHelp(Me.Text30, CType(resources.GetObject("Text30.ShowHelp"),Boolean))
        '
        'Text29
        '
        resources.ApplyResources(Me.Text29, "Text29")
        Me.Text29.Name = "Text29"
        Me.HelpProvider1.SetShowHelp(Me.Text29, CType(resources.GetObject("Text29.ShowHelp"),Boolean))
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        Me.HelpProvider1.SetShowHelp(Me.Label66, CType(resources.GetObject("Label66.ShowHelp"),Boolean))
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        Me.HelpProvider1.SetShowHelp(Me.Label63, CType(resources.GetObject("Label63.ShowHelp"),Boolean))
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"),Boolean))
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        Me.HelpProvider1.SetShowHelp(Me.Label69, CType(resources.GetObject("Label69.ShowHelp"),Boolean))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        Me.HelpProvider1.SetShowHelp(Me.Label64, CType(resources.GetObject("Label64.ShowHelp"),Boolean))
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"),Boolean))
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"),Boolean))
        '
        'PanInfo
        '
        resources.ApplyResources(Me.PanInfo, "PanInfo")
        Me.PanInfo.BackColor = System.Drawing.Color.Transparent
        Me.PanInfo.Controls.Add(Me.lblTitelEinleitung)
        Me.PanInfo.Controls.Add(Me.Label80)
        Me.PanInfo.Controls.Add(Me.Label75)
        Me.PanInfo.ForeColor = System.Drawing.Color.White
        Me.PanInfo.Name = "PanInfo"
        Me.HelpProvider1.SetShowHelp(Me.PanInfo, CType(resources.GetObject("PanInfo.ShowHelp"),Boolean))
        '
        'lblTitelEinleitung
        '
        resources.ApplyResources(Me.lblTitelEinleitung, "lblTitelEinleitung")
        Me.lblTitelEinleitung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelEinleitung.Name = "lblTitelEinleitung"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelEinleitung, CType(resources.GetObject("lblTitelEinleitung.ShowHelp"),Boolean))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        Me.HelpProvider1.SetShowHelp(Me.Label80, CType(resources.GetObject("Label80.ShowHelp"),Boolean))
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        Me.HelpProvider1.SetShowHelp(Me.Label75, CType(resources.GetObject("Label75.ShowHelp"),Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = false
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = false
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        CType(Me.Ribbon1.OrbDropDown,System.Windows.Forms.RibbonOrbDropDown).BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"),System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"),System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"),Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = false
        Me.Ribbon1.QuickAcessToolbar.Visible = false
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9!)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab3)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab4)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Image = My.Resources.Resources.btnZurueck32
        Me.RibbonPanel1.Items.Add(Me.BtnModul)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = My.Resources.Resources.btnZurueck32
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Image = My.Resources.Resources.btnHilfe32
        Me.RibbonPanel2.Items.Add(Me.BtnHilfe)
        Me.RibbonPanel2.Items.Add(Me.RbAssistent)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'BtnHilfe
        '
        Me.BtnHilfe.Enabled = false
        Me.BtnHilfe.Image = My.Resources.Resources.btnHilfe48
        Me.BtnHilfe.SmallImage = My.Resources.Resources.btnHilfe32
        resources.ApplyResources(Me.BtnHilfe, "BtnHilfe")
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel3)
        resources.ApplyResources(Me.RibbonTab2, "RibbonTab2")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.BtnLohnsteuer)
        Me.RibbonPanel3.Items.Add(Me.BtnEinkommenssteuer)
        Me.RibbonPanel3.Items.Add(Me.BtnKFZNutzung)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        '
        'BtnLohnsteuer
        '
        Me.BtnLohnsteuer.Image = My.Resources.Resources.BtnPersonAdd48
        Me.BtnLohnsteuer.SmallImage = CType(resources.GetObject("BtnLohnsteuer.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnLohnsteuer, "BtnLohnsteuer")
        '
        'BtnEinkommenssteuer
        '
        Me.BtnEinkommenssteuer.Image = My.Resources.Resources.btnEinkommenssteuer48
        Me.BtnEinkommenssteuer.SmallImage = CType(resources.GetObject("BtnEinkommenssteuer.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnEinkommenssteuer, "BtnEinkommenssteuer")
        '
        'BtnKFZNutzung
        '
        Me.BtnKFZNutzung.Image = My.Resources.Resources.btnLKW
        Me.BtnKFZNutzung.SmallImage = CType(resources.GetObject("BtnKFZNutzung.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnKFZNutzung, "BtnKFZNutzung")
        '
        'RibbonTab3
        '
        Me.RibbonTab3.Panels.Add(Me.RibbonPanel4)
        resources.ApplyResources(Me.RibbonTab3, "RibbonTab3")
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Items.Add(Me.BtnZinseszins)
        Me.RibbonPanel4.Items.Add(Me.BtnRatenzahlung)
        Me.RibbonPanel4.Items.Add(Me.BtnEffektivzins)
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        '
        'BtnZinseszins
        '
        Me.BtnZinseszins.Image = CType(resources.GetObject("BtnZinseszins.Image"),System.Drawing.Image)
        Me.BtnZinseszins.SmallImage = CType(resources.GetObject("BtnZinseszins.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnZinseszins, "BtnZinseszins")
        '
        'BtnRatenzahlung
        '
        Me.BtnRatenzahlung.Image = CType(resources.GetObject("BtnRatenzahlung.Image"),System.Drawing.Image)
        Me.BtnRatenzahlung.SmallImage = CType(resources.GetObject("BtnRatenzahlung.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnRatenzahlung, "BtnRatenzahlung")
        '
        'BtnEffektivzins
        '
        Me.BtnEffektivzins.Image = CType(resources.GetObject("BtnEffektivzins.Image"),System.Drawing.Image)
        Me.BtnEffektivzins.SmallImage = CType(resources.GetObject("BtnEffektivzins.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnEffektivzins, "BtnEffektivzins")
        '
        'RibbonTab4
        '
        Me.RibbonTab4.Panels.Add(Me.RibbonPanel5)
        resources.ApplyResources(Me.RibbonTab4, "RibbonTab4")
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.Items.Add(Me.BtnAnnuitaeten)
        Me.RibbonPanel5.Items.Add(Me.BtnVermietungVerpachtung)
        resources.ApplyResources(Me.RibbonPanel5, "RibbonPanel5")
        '
        'BtnAnnuitaeten
        '
        Me.BtnAnnuitaeten.Image = CType(resources.GetObject("BtnAnnuitaeten.Image"),System.Drawing.Image)
        Me.BtnAnnuitaeten.SmallImage = CType(resources.GetObject("BtnAnnuitaeten.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnAnnuitaeten, "BtnAnnuitaeten")
        '
        'BtnVermietungVerpachtung
        '
        Me.BtnVermietungVerpachtung.Image = CType(resources.GetObject("BtnVermietungVerpachtung.Image"),System.Drawing.Image)
        Me.BtnVermietungVerpachtung.SmallImage = CType(resources.GetObject("BtnVermietungVerpachtung.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnVermietungVerpachtung, "BtnVermietungVerpachtung")
        '
        'RbAssistent
        '
        Me.RbAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.RbAssistent.SmallImage = My.Resources.Resources.i_Assistent32
        resources.ApplyResources(Me.RbAssistent, "RbAssistent")
        '
        'EinkommensSteuer_Berechnung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanLohnsteuer)
        Me.Controls.Add(Me.PanZinseszinsrechnung)
        Me.Controls.Add(Me.PanEffektivzins)
        Me.Controls.Add(Me.PanAnnuitaetenDarlehen)
        Me.Controls.Add(Me.PanZinseszinsrechnungMonatl)
        Me.Controls.Add(Me.PanEinkommenssteuerSplitting)
        Me.Controls.Add(Me.PanVermietungVerpachtung)
        Me.Controls.Add(Me.PanKFZNutzung)
        Me.Controls.Add(Me.PanInfo)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "EinkommensSteuer_Berechnung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"),Boolean))
        Me.PanVermietungVerpachtung.ResumeLayout(false)
        Me.PanVermietungVerpachtung.PerformLayout
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.TabPage3.PerformLayout
        Me.PanLohnsteuer.ResumeLayout(false)
        Me.PanLohnsteuer.PerformLayout
        Me.PanZinseszinsrechnungMonatl.ResumeLayout(false)
        Me.PanZinseszinsrechnungMonatl.PerformLayout
        Me.PanZinseszinsrechnung.ResumeLayout(false)
        Me.PanZinseszinsrechnung.PerformLayout
        Me.PanKFZNutzung.ResumeLayout(false)
        Me.PanKFZNutzung.PerformLayout
        Me.PanEinkommenssteuerSplitting.ResumeLayout(false)
        Me.PanEinkommenssteuerSplitting.PerformLayout
        Me.PanAnnuitaetenDarlehen.ResumeLayout(false)
        Me.PanAnnuitaetenDarlehen.PerformLayout
        Me.PanEffektivzins.ResumeLayout(false)
        Me.PanEffektivzins.PerformLayout
        Me.PanInfo.ResumeLayout(false)
        Me.PanInfo.PerformLayout
        Me.ResumeLayout(false)

End Sub
End Class
