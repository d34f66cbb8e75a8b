Partial Class Vorbuchungen_Verwalten
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Vorbuchungen_Verwalten))
        Me.TcVorbuchungen = New System.Windows.Forms.TabControl()
        Me.TpEinzelbuchungen = New System.Windows.Forms.TabPage()
        Me.TabAdresseDokument = New System.Windows.Forms.TabControl()
        Me.PagBuchungstyp = New System.Windows.Forms.TabPage()
        Me.Option10 = New System.Windows.Forms.RadioButton()
        Me.Option11 = New System.Windows.Forms.RadioButton()
        Me.Option12 = New System.Windows.Forms.RadioButton()
        Me.Option13 = New System.Windows.Forms.RadioButton()
        Me.PagDokument = New System.Windows.Forms.TabPage()
        Me.LblPfad = New System.Windows.Forms.Label()
        Me.BtnDokumentAnsehen = New System.Windows.Forms.Button()
        Me.BtnDokumentSave = New System.Windows.Forms.Button()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.TxtBeschreibung = New System.Windows.Forms.TextBox()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtTitel = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PagKostenverteilung = New System.Windows.Forms.TabPage()
        Me.CbAusgabeArt = New System.Windows.Forms.ComboBox()
        Me.CbObjekt = New System.Windows.Forms.ComboBox()
        Me.CbKostenart = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PagSteuern = New System.Windows.Forms.TabPage()
        Me.CboSteuerrelevanzKategorie = New System.Windows.Forms.ComboBox()
        Me.ChkSteuerrelevanz = New System.Windows.Forms.CheckBox()
        Me.LvVorbuchen = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CboKontoHabenAusgleich = New System.Windows.Forms.ComboBox()
        Me.CboKontoSollAusgleich = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnAdresse = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAdresseSchluessel = New System.Windows.Forms.TextBox()
        Me.cboWaehrungEB = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboKategorienHaben = New System.Windows.Forms.ComboBox()
        Me.cboKategorienSoll = New System.Windows.Forms.ComboBox()
        Me.labKontoHaben = New System.Windows.Forms.Label()
        Me.labKontoSoll = New System.Windows.Forms.Label()
        Me.txtText3 = New System.Windows.Forms.TextBox()
        Me.txtText2 = New System.Windows.Forms.TextBox()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.lbMehrwertsteuerTyp = New System.Windows.Forms.ListBox()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.CboKontoHabenErstellung = New System.Windows.Forms.ComboBox()
        Me.CboKontoSollErstellung = New System.Windows.Forms.ComboBox()
        Me.txtDatum = New System.Windows.Forms.Label()
        Me.txtBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.List1a = New System.Windows.Forms.ListBox()
        Me.TpDoppelbuchungen = New System.Windows.Forms.TabPage()
        Me.LblDifferenz = New System.Windows.Forms.Label()
        Me.LvDoppelVorbuchen = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnAdresseDoppelbuchung = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDoppelAdresseSchluessel = New System.Windows.Forms.TextBox()
        Me.cboWaehrungDB = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboKontoSoll5 = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll6 = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll7 = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll8 = New System.Windows.Forms.ComboBox()
        Me.cboKontoHaben5 = New System.Windows.Forms.ComboBox()
        Me.cboKontoHaben6 = New System.Windows.Forms.ComboBox()
        Me.cboKontoHaben7 = New System.Windows.Forms.ComboBox()
        Me.cboKontoHaben8 = New System.Windows.Forms.ComboBox()
        Me.txtBetragSoll5 = New System.Windows.Forms.TextBox()
        Me.txtBetragSoll6 = New System.Windows.Forms.TextBox()
        Me.txtBetragSoll7 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText38 = New System.Windows.Forms.TextBox()
        Me.txtBetragSoll8 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText37 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben5 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText36 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben6 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText35 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben7 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben8 = New System.Windows.Forms.TextBox()
        Me.cboKontoSoll1 = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll2 = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll3 = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll4 = New System.Windows.Forms.ComboBox()
        Me.cboKontoHaben1 = New System.Windows.Forms.ComboBox()
        Me.cboKontoHaben2 = New System.Windows.Forms.ComboBox()
        Me.cboKontoHaben3 = New System.Windows.Forms.ComboBox()
        Me.cboKontoHaben4 = New System.Windows.Forms.ComboBox()
        Me.txtBetragSoll1 = New System.Windows.Forms.TextBox()
        Me.txtBetragSoll2 = New System.Windows.Forms.TextBox()
        Me.txtBetragSoll3 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText34 = New System.Windows.Forms.TextBox()
        Me.txtBetragSoll4 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText33 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben1 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText32 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben2 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText31 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben3 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben4 = New System.Windows.Forms.TextBox()
        Me.Option1D3 = New System.Windows.Forms.RadioButton()
        Me.Option1D2 = New System.Windows.Forms.RadioButton()
        Me.Option1D1 = New System.Windows.Forms.RadioButton()
        Me.Option1D0 = New System.Windows.Forms.RadioButton()
        Me.Label21a = New System.Windows.Forms.Label()
        Me.txtDoppelText2 = New System.Windows.Forms.TextBox()
        Me.txtDoppelText1 = New System.Windows.Forms.TextBox()
        Me.Label20a = New System.Windows.Forms.Label()
        Me.lblSummeHaben = New System.Windows.Forms.Label()
        Me.lblSummeSoll = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDoppelDatum = New System.Windows.Forms.Label()
        Me.txtDoppelBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.List3a = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TcVorbuchungen.SuspendLayout()
        Me.TpEinzelbuchungen.SuspendLayout()
        Me.TabAdresseDokument.SuspendLayout()
        Me.PagBuchungstyp.SuspendLayout()
        Me.PagDokument.SuspendLayout()
        Me.PagKostenverteilung.SuspendLayout()
        Me.PagSteuern.SuspendLayout()
        Me.TpDoppelbuchungen.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TcVorbuchungen
        '
        Me.TcVorbuchungen.Controls.Add(Me.TpEinzelbuchungen)
        Me.TcVorbuchungen.Controls.Add(Me.TpDoppelbuchungen)
        resources.ApplyResources(Me.TcVorbuchungen, "TcVorbuchungen")
        Me.TcVorbuchungen.Name = "TcVorbuchungen"
        Me.TcVorbuchungen.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TcVorbuchungen, CType(resources.GetObject("TcVorbuchungen.ShowHelp"), Boolean))
        '
        'TpEinzelbuchungen
        '
        Me.TpEinzelbuchungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TpEinzelbuchungen.Controls.Add(Me.TabAdresseDokument)
        Me.TpEinzelbuchungen.Controls.Add(Me.LvVorbuchen)
        Me.TpEinzelbuchungen.Controls.Add(Me.CboKontoHabenAusgleich)
        Me.TpEinzelbuchungen.Controls.Add(Me.CboKontoSollAusgleich)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label21)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label20)
        Me.TpEinzelbuchungen.Controls.Add(Me.btnAdresse)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label18)
        Me.TpEinzelbuchungen.Controls.Add(Me.txtAdresseSchluessel)
        Me.TpEinzelbuchungen.Controls.Add(Me.cboWaehrungEB)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label12)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label11)
        Me.TpEinzelbuchungen.Controls.Add(Me.cboKategorienHaben)
        Me.TpEinzelbuchungen.Controls.Add(Me.cboKategorienSoll)
        Me.TpEinzelbuchungen.Controls.Add(Me.labKontoHaben)
        Me.TpEinzelbuchungen.Controls.Add(Me.labKontoSoll)
        Me.TpEinzelbuchungen.Controls.Add(Me.txtText3)
        Me.TpEinzelbuchungen.Controls.Add(Me.txtText2)
        Me.TpEinzelbuchungen.Controls.Add(Me.txtText1)
        Me.TpEinzelbuchungen.Controls.Add(Me.lbMehrwertsteuerTyp)
        Me.TpEinzelbuchungen.Controls.Add(Me.txtBetrag)
        Me.TpEinzelbuchungen.Controls.Add(Me.CboKontoHabenErstellung)
        Me.TpEinzelbuchungen.Controls.Add(Me.CboKontoSollErstellung)
        Me.TpEinzelbuchungen.Controls.Add(Me.txtDatum)
        Me.TpEinzelbuchungen.Controls.Add(Me.txtBezeichnung)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label7)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label6)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label5)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label4)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label3)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label2)
        Me.TpEinzelbuchungen.Controls.Add(Me.Label1)
        Me.TpEinzelbuchungen.Controls.Add(Me.List1a)
        Me.TpEinzelbuchungen.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TpEinzelbuchungen, "TpEinzelbuchungen")
        Me.TpEinzelbuchungen.Name = "TpEinzelbuchungen"
        Me.HelpProvider1.SetShowHelp(Me.TpEinzelbuchungen, CType(resources.GetObject("TpEinzelbuchungen.ShowHelp"), Boolean))
        '
        'TabAdresseDokument
        '
        resources.ApplyResources(Me.TabAdresseDokument, "TabAdresseDokument")
        Me.TabAdresseDokument.Controls.Add(Me.PagBuchungstyp)
        Me.TabAdresseDokument.Controls.Add(Me.PagDokument)
        Me.TabAdresseDokument.Controls.Add(Me.PagKostenverteilung)
        Me.TabAdresseDokument.Controls.Add(Me.PagSteuern)
        Me.TabAdresseDokument.Name = "TabAdresseDokument"
        Me.TabAdresseDokument.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabAdresseDokument, CType(resources.GetObject("TabAdresseDokument.ShowHelp"), Boolean))
        '
        'PagBuchungstyp
        '
        resources.ApplyResources(Me.PagBuchungstyp, "PagBuchungstyp")
        Me.PagBuchungstyp.BackColor = System.Drawing.Color.Gray
        Me.PagBuchungstyp.Controls.Add(Me.Option10)
        Me.PagBuchungstyp.Controls.Add(Me.Option11)
        Me.PagBuchungstyp.Controls.Add(Me.Option12)
        Me.PagBuchungstyp.Controls.Add(Me.Option13)
        Me.PagBuchungstyp.Name = "PagBuchungstyp"
        Me.HelpProvider1.SetShowHelp(Me.PagBuchungstyp, CType(resources.GetObject("PagBuchungstyp.ShowHelp"), Boolean))
        '
        'Option10
        '
        resources.ApplyResources(Me.Option10, "Option10")
        Me.Option10.Name = "Option10"
        Me.HelpProvider1.SetShowHelp(Me.Option10, CType(resources.GetObject("Option10.ShowHelp"), Boolean))
        Me.Option10.TabStop = True
        Me.Option10.UseVisualStyleBackColor = True
        '
        'Option11
        '
        resources.ApplyResources(Me.Option11, "Option11")
        Me.Option11.Name = "Option11"
        Me.HelpProvider1.SetShowHelp(Me.Option11, CType(resources.GetObject("Option11.ShowHelp"), Boolean))
        Me.Option11.TabStop = True
        Me.Option11.UseVisualStyleBackColor = True
        '
        'Option12
        '
        resources.ApplyResources(Me.Option12, "Option12")
        Me.Option12.Name = "Option12"
        Me.HelpProvider1.SetShowHelp(Me.Option12, CType(resources.GetObject("Option12.ShowHelp"), Boolean))
        Me.Option12.TabStop = True
        Me.Option12.UseVisualStyleBackColor = True
        '
        'Option13
        '
        resources.ApplyResources(Me.Option13, "Option13")
        Me.Option13.Name = "Option13"
        Me.HelpProvider1.SetShowHelp(Me.Option13, CType(resources.GetObject("Option13.ShowHelp"), Boolean))
        Me.Option13.TabStop = True
        Me.Option13.UseVisualStyleBackColor = True
        '
        'PagDokument
        '
        Me.PagDokument.BackColor = System.Drawing.Color.Gray
        Me.PagDokument.Controls.Add(Me.LblPfad)
        Me.PagDokument.Controls.Add(Me.BtnDokumentAnsehen)
        Me.PagDokument.Controls.Add(Me.BtnDokumentSave)
        Me.PagDokument.Controls.Add(Me.BtnLink)
        Me.PagDokument.Controls.Add(Me.TxtBeschreibung)
        Me.PagDokument.Controls.Add(Me.TxtLink)
        Me.PagDokument.Controls.Add(Me.Label25)
        Me.PagDokument.Controls.Add(Me.TxtTitel)
        Me.PagDokument.Controls.Add(Me.Label26)
        Me.PagDokument.Controls.Add(Me.Label27)
        resources.ApplyResources(Me.PagDokument, "PagDokument")
        Me.PagDokument.Name = "PagDokument"
        Me.HelpProvider1.SetShowHelp(Me.PagDokument, CType(resources.GetObject("PagDokument.ShowHelp"), Boolean))
        '
        'LblPfad
        '
        resources.ApplyResources(Me.LblPfad, "LblPfad")
        Me.LblPfad.BackColor = System.Drawing.Color.Transparent
        Me.LblPfad.ForeColor = System.Drawing.Color.White
        Me.LblPfad.Name = "LblPfad"
        Me.HelpProvider1.SetShowHelp(Me.LblPfad, CType(resources.GetObject("LblPfad.ShowHelp"), Boolean))
        '
        'BtnDokumentAnsehen
        '
        resources.ApplyResources(Me.BtnDokumentAnsehen, "BtnDokumentAnsehen")
        Me.BtnDokumentAnsehen.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentAnsehen.Image = Global.FIMAN.My.Resources.Resources.iaAnalysis
        Me.BtnDokumentAnsehen.Name = "BtnDokumentAnsehen"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentAnsehen, CType(resources.GetObject("BtnDokumentAnsehen.ShowHelp"), Boolean))
        Me.BtnDokumentAnsehen.UseVisualStyleBackColor = False
        '
        'BtnDokumentSave
        '
        resources.ApplyResources(Me.BtnDokumentSave, "BtnDokumentSave")
        Me.BtnDokumentSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentSave.ForeColor = System.Drawing.SystemColors.Desktop
        Me.BtnDokumentSave.Image = Global.FIMAN.My.Resources.Resources.Vista_Diskette
        Me.BtnDokumentSave.Name = "BtnDokumentSave"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentSave, CType(resources.GetObject("BtnDokumentSave.ShowHelp"), Boolean))
        Me.BtnDokumentSave.UseVisualStyleBackColor = False
        '
        'BtnLink
        '
        Me.BtnLink.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnLink, "BtnLink")
        Me.BtnLink.Name = "BtnLink"
        Me.HelpProvider1.SetShowHelp(Me.BtnLink, CType(resources.GetObject("BtnLink.ShowHelp"), Boolean))
        Me.BtnLink.TabStop = False
        Me.BtnLink.UseVisualStyleBackColor = False
        '
        'TxtBeschreibung
        '
        Me.TxtBeschreibung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBeschreibung, "TxtBeschreibung")
        Me.TxtBeschreibung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeschreibung.Name = "TxtBeschreibung"
        Me.HelpProvider1.SetShowHelp(Me.TxtBeschreibung, CType(resources.GetObject("TxtBeschreibung.ShowHelp"), Boolean))
        '
        'TxtLink
        '
        Me.TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtLink, "TxtLink")
        Me.TxtLink.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLink.Name = "TxtLink"
        Me.HelpProvider1.SetShowHelp(Me.TxtLink, CType(resources.GetObject("TxtLink.ShowHelp"), Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'TxtTitel
        '
        Me.TxtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTitel, "TxtTitel")
        Me.TxtTitel.ForeColor = System.Drawing.Color.Yellow
        Me.TxtTitel.Name = "TxtTitel"
        Me.HelpProvider1.SetShowHelp(Me.TxtTitel, CType(resources.GetObject("TxtTitel.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'PagKostenverteilung
        '
        Me.PagKostenverteilung.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagKostenverteilung.Controls.Add(Me.CbAusgabeArt)
        Me.PagKostenverteilung.Controls.Add(Me.CbObjekt)
        Me.PagKostenverteilung.Controls.Add(Me.CbKostenart)
        Me.PagKostenverteilung.Controls.Add(Me.Label23)
        Me.PagKostenverteilung.Controls.Add(Me.Label8)
        Me.PagKostenverteilung.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.PagKostenverteilung, "PagKostenverteilung")
        Me.PagKostenverteilung.Name = "PagKostenverteilung"
        '
        'CbAusgabeArt
        '
        resources.ApplyResources(Me.CbAusgabeArt, "CbAusgabeArt")
        Me.CbAusgabeArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbAusgabeArt.ForeColor = System.Drawing.Color.Yellow
        Me.CbAusgabeArt.FormattingEnabled = True
        Me.CbAusgabeArt.Name = "CbAusgabeArt"
        Me.HelpProvider1.SetShowHelp(Me.CbAusgabeArt, CType(resources.GetObject("CbAusgabeArt.ShowHelp"), Boolean))
        '
        'CbObjekt
        '
        resources.ApplyResources(Me.CbObjekt, "CbObjekt")
        Me.CbObjekt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbObjekt.ForeColor = System.Drawing.Color.Yellow
        Me.CbObjekt.FormattingEnabled = True
        Me.CbObjekt.Name = "CbObjekt"
        Me.HelpProvider1.SetShowHelp(Me.CbObjekt, CType(resources.GetObject("CbObjekt.ShowHelp"), Boolean))
        '
        'CbKostenart
        '
        resources.ApplyResources(Me.CbKostenart, "CbKostenart")
        Me.CbKostenart.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbKostenart.ForeColor = System.Drawing.Color.Yellow
        Me.CbKostenart.FormattingEnabled = True
        Me.CbKostenart.Name = "CbKostenart"
        Me.HelpProvider1.SetShowHelp(Me.CbKostenart, CType(resources.GetObject("CbKostenart.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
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
        'LvVorbuchen
        '
        resources.ApplyResources(Me.LvVorbuchen, "LvVorbuchen")
        Me.LvVorbuchen.BackColor = System.Drawing.Color.Black
        Me.LvVorbuchen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvVorbuchen.HideSelection = False
        Me.LvVorbuchen.Name = "LvVorbuchen"
        Me.LvVorbuchen.UseCompatibleStateImageBehavior = False
        Me.LvVorbuchen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'CboKontoHabenAusgleich
        '
        resources.ApplyResources(Me.CboKontoHabenAusgleich, "CboKontoHabenAusgleich")
        Me.CboKontoHabenAusgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboKontoHabenAusgleich.ForeColor = System.Drawing.Color.Yellow
        Me.CboKontoHabenAusgleich.FormattingEnabled = True
        Me.CboKontoHabenAusgleich.Name = "CboKontoHabenAusgleich"
        Me.HelpProvider1.SetShowHelp(Me.CboKontoHabenAusgleich, CType(resources.GetObject("CboKontoHabenAusgleich.ShowHelp"), Boolean))
        '
        'CboKontoSollAusgleich
        '
        resources.ApplyResources(Me.CboKontoSollAusgleich, "CboKontoSollAusgleich")
        Me.CboKontoSollAusgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboKontoSollAusgleich.ForeColor = System.Drawing.Color.Yellow
        Me.CboKontoSollAusgleich.FormattingEnabled = True
        Me.CboKontoSollAusgleich.Name = "CboKontoSollAusgleich"
        Me.HelpProvider1.SetShowHelp(Me.CboKontoSollAusgleich, CType(resources.GetObject("CboKontoSollAusgleich.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'btnAdresse
        '
        resources.ApplyResources(Me.btnAdresse, "btnAdresse")
        Me.btnAdresse.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresse.Name = "btnAdresse"
        Me.HelpProvider1.SetShowHelp(Me.btnAdresse, CType(resources.GetObject("btnAdresse.ShowHelp"), Boolean))
        Me.btnAdresse.UseVisualStyleBackColor = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'txtAdresseSchluessel
        '
        resources.ApplyResources(Me.txtAdresseSchluessel, "txtAdresseSchluessel")
        Me.txtAdresseSchluessel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAdresseSchluessel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdresseSchluessel.ForeColor = System.Drawing.Color.Yellow
        Me.txtAdresseSchluessel.Name = "txtAdresseSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.txtAdresseSchluessel, CType(resources.GetObject("txtAdresseSchluessel.ShowHelp"), Boolean))
        '
        'cboWaehrungEB
        '
        resources.ApplyResources(Me.cboWaehrungEB, "cboWaehrungEB")
        Me.cboWaehrungEB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWaehrungEB.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungEB.FormattingEnabled = True
        Me.cboWaehrungEB.Name = "cboWaehrungEB"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungEB, CType(resources.GetObject("cboWaehrungEB.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Blue
        Me.Label12.ForeColor = System.Drawing.Color.Yellow
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'cboKategorienHaben
        '
        resources.ApplyResources(Me.cboKategorienHaben, "cboKategorienHaben")
        Me.cboKategorienHaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboKategorienHaben.ForeColor = System.Drawing.Color.Yellow
        Me.cboKategorienHaben.FormattingEnabled = True
        Me.cboKategorienHaben.Name = "cboKategorienHaben"
        Me.HelpProvider1.SetShowHelp(Me.cboKategorienHaben, CType(resources.GetObject("cboKategorienHaben.ShowHelp"), Boolean))
        '
        'cboKategorienSoll
        '
        resources.ApplyResources(Me.cboKategorienSoll, "cboKategorienSoll")
        Me.cboKategorienSoll.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboKategorienSoll.ForeColor = System.Drawing.Color.Yellow
        Me.cboKategorienSoll.FormattingEnabled = True
        Me.cboKategorienSoll.Name = "cboKategorienSoll"
        Me.HelpProvider1.SetShowHelp(Me.cboKategorienSoll, CType(resources.GetObject("cboKategorienSoll.ShowHelp"), Boolean))
        '
        'labKontoHaben
        '
        resources.ApplyResources(Me.labKontoHaben, "labKontoHaben")
        Me.labKontoHaben.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labKontoHaben.Name = "labKontoHaben"
        Me.HelpProvider1.SetShowHelp(Me.labKontoHaben, CType(resources.GetObject("labKontoHaben.ShowHelp"), Boolean))
        '
        'labKontoSoll
        '
        resources.ApplyResources(Me.labKontoSoll, "labKontoSoll")
        Me.labKontoSoll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labKontoSoll.Name = "labKontoSoll"
        Me.HelpProvider1.SetShowHelp(Me.labKontoSoll, CType(resources.GetObject("labKontoSoll.ShowHelp"), Boolean))
        '
        'txtText3
        '
        resources.ApplyResources(Me.txtText3, "txtText3")
        Me.txtText3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText3.ForeColor = System.Drawing.Color.Yellow
        Me.txtText3.Name = "txtText3"
        Me.HelpProvider1.SetShowHelp(Me.txtText3, CType(resources.GetObject("txtText3.ShowHelp"), Boolean))
        '
        'txtText2
        '
        resources.ApplyResources(Me.txtText2, "txtText2")
        Me.txtText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText2.ForeColor = System.Drawing.Color.Yellow
        Me.txtText2.Name = "txtText2"
        Me.HelpProvider1.SetShowHelp(Me.txtText2, CType(resources.GetObject("txtText2.ShowHelp"), Boolean))
        '
        'txtText1
        '
        resources.ApplyResources(Me.txtText1, "txtText1")
        Me.txtText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText1.ForeColor = System.Drawing.Color.Yellow
        Me.txtText1.Name = "txtText1"
        Me.HelpProvider1.SetShowHelp(Me.txtText1, CType(resources.GetObject("txtText1.ShowHelp"), Boolean))
        '
        'lbMehrwertsteuerTyp
        '
        resources.ApplyResources(Me.lbMehrwertsteuerTyp, "lbMehrwertsteuerTyp")
        Me.lbMehrwertsteuerTyp.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbMehrwertsteuerTyp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbMehrwertsteuerTyp.ForeColor = System.Drawing.Color.Yellow
        Me.lbMehrwertsteuerTyp.FormattingEnabled = True
        Me.lbMehrwertsteuerTyp.Name = "lbMehrwertsteuerTyp"
        Me.HelpProvider1.SetShowHelp(Me.lbMehrwertsteuerTyp, CType(resources.GetObject("lbMehrwertsteuerTyp.ShowHelp"), Boolean))
        '
        'txtBetrag
        '
        resources.ApplyResources(Me.txtBetrag, "txtBetrag")
        Me.txtBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetrag.Name = "txtBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtBetrag, CType(resources.GetObject("txtBetrag.ShowHelp"), Boolean))
        '
        'CboKontoHabenErstellung
        '
        resources.ApplyResources(Me.CboKontoHabenErstellung, "CboKontoHabenErstellung")
        Me.CboKontoHabenErstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboKontoHabenErstellung.ForeColor = System.Drawing.Color.Yellow
        Me.CboKontoHabenErstellung.FormattingEnabled = True
        Me.CboKontoHabenErstellung.Name = "CboKontoHabenErstellung"
        Me.HelpProvider1.SetShowHelp(Me.CboKontoHabenErstellung, CType(resources.GetObject("CboKontoHabenErstellung.ShowHelp"), Boolean))
        '
        'CboKontoSollErstellung
        '
        resources.ApplyResources(Me.CboKontoSollErstellung, "CboKontoSollErstellung")
        Me.CboKontoSollErstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboKontoSollErstellung.ForeColor = System.Drawing.Color.Yellow
        Me.CboKontoSollErstellung.FormattingEnabled = True
        Me.CboKontoSollErstellung.Name = "CboKontoSollErstellung"
        Me.HelpProvider1.SetShowHelp(Me.CboKontoSollErstellung, CType(resources.GetObject("CboKontoSollErstellung.ShowHelp"), Boolean))
        '
        'txtDatum
        '
        resources.ApplyResources(Me.txtDatum, "txtDatum")
        Me.txtDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDatum.ForeColor = System.Drawing.Color.Yellow
        Me.txtDatum.Name = "txtDatum"
        Me.HelpProvider1.SetShowHelp(Me.txtDatum, CType(resources.GetObject("txtDatum.ShowHelp"), Boolean))
        '
        'txtBezeichnung
        '
        resources.ApplyResources(Me.txtBezeichnung, "txtBezeichnung")
        Me.txtBezeichnung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBezeichnung.ForeColor = System.Drawing.Color.Yellow
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.HelpProvider1.SetShowHelp(Me.txtBezeichnung, CType(resources.GetObject("txtBezeichnung.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'List1a
        '
        resources.ApplyResources(Me.List1a, "List1a")
        Me.List1a.FormattingEnabled = True
        Me.List1a.Name = "List1a"
        Me.HelpProvider1.SetShowHelp(Me.List1a, CType(resources.GetObject("List1a.ShowHelp"), Boolean))
        '
        'TpDoppelbuchungen
        '
        Me.TpDoppelbuchungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TpDoppelbuchungen.Controls.Add(Me.LblDifferenz)
        Me.TpDoppelbuchungen.Controls.Add(Me.LvDoppelVorbuchen)
        Me.TpDoppelbuchungen.Controls.Add(Me.btnAdresseDoppelbuchung)
        Me.TpDoppelbuchungen.Controls.Add(Me.Label19)
        Me.TpDoppelbuchungen.Controls.Add(Me.txtDoppelAdresseSchluessel)
        Me.TpDoppelbuchungen.Controls.Add(Me.cboWaehrungDB)
        Me.TpDoppelbuchungen.Controls.Add(Me.Panel1)
        Me.TpDoppelbuchungen.Controls.Add(Me.Option1D3)
        Me.TpDoppelbuchungen.Controls.Add(Me.Option1D2)
        Me.TpDoppelbuchungen.Controls.Add(Me.Option1D1)
        Me.TpDoppelbuchungen.Controls.Add(Me.Option1D0)
        Me.TpDoppelbuchungen.Controls.Add(Me.Label21a)
        Me.TpDoppelbuchungen.Controls.Add(Me.txtDoppelText2)
        Me.TpDoppelbuchungen.Controls.Add(Me.txtDoppelText1)
        Me.TpDoppelbuchungen.Controls.Add(Me.Label20a)
        Me.TpDoppelbuchungen.Controls.Add(Me.lblSummeHaben)
        Me.TpDoppelbuchungen.Controls.Add(Me.lblSummeSoll)
        Me.TpDoppelbuchungen.Controls.Add(Me.GroupBox1)
        Me.TpDoppelbuchungen.Controls.Add(Me.Label10)
        Me.TpDoppelbuchungen.Controls.Add(Me.txtDoppelDatum)
        Me.TpDoppelbuchungen.Controls.Add(Me.txtDoppelBezeichnung)
        Me.TpDoppelbuchungen.Controls.Add(Me.Label9)
        Me.TpDoppelbuchungen.Controls.Add(Me.List3a)
        Me.TpDoppelbuchungen.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TpDoppelbuchungen, "TpDoppelbuchungen")
        Me.TpDoppelbuchungen.Name = "TpDoppelbuchungen"
        Me.HelpProvider1.SetShowHelp(Me.TpDoppelbuchungen, CType(resources.GetObject("TpDoppelbuchungen.ShowHelp"), Boolean))
        '
        'LblDifferenz
        '
        resources.ApplyResources(Me.LblDifferenz, "LblDifferenz")
        Me.LblDifferenz.Name = "LblDifferenz"
        Me.HelpProvider1.SetShowHelp(Me.LblDifferenz, CType(resources.GetObject("LblDifferenz.ShowHelp"), Boolean))
        '
        'LvDoppelVorbuchen
        '
        resources.ApplyResources(Me.LvDoppelVorbuchen, "LvDoppelVorbuchen")
        Me.LvDoppelVorbuchen.BackColor = System.Drawing.Color.Black
        Me.LvDoppelVorbuchen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LvDoppelVorbuchen.HideSelection = False
        Me.LvDoppelVorbuchen.Name = "LvDoppelVorbuchen"
        Me.LvDoppelVorbuchen.UseCompatibleStateImageBehavior = False
        Me.LvDoppelVorbuchen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'btnAdresseDoppelbuchung
        '
        resources.ApplyResources(Me.btnAdresseDoppelbuchung, "btnAdresseDoppelbuchung")
        Me.btnAdresseDoppelbuchung.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresseDoppelbuchung.Name = "btnAdresseDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.btnAdresseDoppelbuchung, CType(resources.GetObject("btnAdresseDoppelbuchung.ShowHelp"), Boolean))
        Me.btnAdresseDoppelbuchung.UseVisualStyleBackColor = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'txtDoppelAdresseSchluessel
        '
        resources.ApplyResources(Me.txtDoppelAdresseSchluessel, "txtDoppelAdresseSchluessel")
        Me.txtDoppelAdresseSchluessel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelAdresseSchluessel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelAdresseSchluessel.ForeColor = System.Drawing.Color.Yellow
        Me.txtDoppelAdresseSchluessel.Name = "txtDoppelAdresseSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelAdresseSchluessel, CType(resources.GetObject("txtDoppelAdresseSchluessel.ShowHelp"), Boolean))
        '
        'cboWaehrungDB
        '
        resources.ApplyResources(Me.cboWaehrungDB, "cboWaehrungDB")
        Me.cboWaehrungDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWaehrungDB.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungDB.FormattingEnabled = True
        Me.cboWaehrungDB.Name = "cboWaehrungDB"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungDB, CType(resources.GetObject("cboWaehrungDB.ShowHelp"), Boolean))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.cboKontoSoll5)
        Me.Panel1.Controls.Add(Me.cboKontoSoll6)
        Me.Panel1.Controls.Add(Me.cboKontoSoll7)
        Me.Panel1.Controls.Add(Me.cboKontoSoll8)
        Me.Panel1.Controls.Add(Me.cboKontoHaben5)
        Me.Panel1.Controls.Add(Me.cboKontoHaben6)
        Me.Panel1.Controls.Add(Me.cboKontoHaben7)
        Me.Panel1.Controls.Add(Me.cboKontoHaben8)
        Me.Panel1.Controls.Add(Me.txtBetragSoll5)
        Me.Panel1.Controls.Add(Me.txtBetragSoll6)
        Me.Panel1.Controls.Add(Me.txtBetragSoll7)
        Me.Panel1.Controls.Add(Me.txtDoppelText38)
        Me.Panel1.Controls.Add(Me.txtBetragSoll8)
        Me.Panel1.Controls.Add(Me.txtDoppelText37)
        Me.Panel1.Controls.Add(Me.txtBetragHaben5)
        Me.Panel1.Controls.Add(Me.txtDoppelText36)
        Me.Panel1.Controls.Add(Me.txtBetragHaben6)
        Me.Panel1.Controls.Add(Me.txtDoppelText35)
        Me.Panel1.Controls.Add(Me.txtBetragHaben7)
        Me.Panel1.Controls.Add(Me.txtBetragHaben8)
        Me.Panel1.Controls.Add(Me.cboKontoSoll1)
        Me.Panel1.Controls.Add(Me.cboKontoSoll2)
        Me.Panel1.Controls.Add(Me.cboKontoSoll3)
        Me.Panel1.Controls.Add(Me.cboKontoSoll4)
        Me.Panel1.Controls.Add(Me.cboKontoHaben1)
        Me.Panel1.Controls.Add(Me.cboKontoHaben2)
        Me.Panel1.Controls.Add(Me.cboKontoHaben3)
        Me.Panel1.Controls.Add(Me.cboKontoHaben4)
        Me.Panel1.Controls.Add(Me.txtBetragSoll1)
        Me.Panel1.Controls.Add(Me.txtBetragSoll2)
        Me.Panel1.Controls.Add(Me.txtBetragSoll3)
        Me.Panel1.Controls.Add(Me.txtDoppelText34)
        Me.Panel1.Controls.Add(Me.txtBetragSoll4)
        Me.Panel1.Controls.Add(Me.txtDoppelText33)
        Me.Panel1.Controls.Add(Me.txtBetragHaben1)
        Me.Panel1.Controls.Add(Me.txtDoppelText32)
        Me.Panel1.Controls.Add(Me.txtBetragHaben2)
        Me.Panel1.Controls.Add(Me.txtDoppelText31)
        Me.Panel1.Controls.Add(Me.txtBetragHaben3)
        Me.Panel1.Controls.Add(Me.txtBetragHaben4)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'cboKontoSoll5
        '
        Me.cboKontoSoll5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll5, "cboKontoSoll5")
        Me.cboKontoSoll5.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll5.FormattingEnabled = True
        Me.cboKontoSoll5.Name = "cboKontoSoll5"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll5, CType(resources.GetObject("cboKontoSoll5.ShowHelp"), Boolean))
        '
        'cboKontoSoll6
        '
        Me.cboKontoSoll6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll6, "cboKontoSoll6")
        Me.cboKontoSoll6.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll6.FormattingEnabled = True
        Me.cboKontoSoll6.Name = "cboKontoSoll6"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll6, CType(resources.GetObject("cboKontoSoll6.ShowHelp"), Boolean))
        '
        'cboKontoSoll7
        '
        Me.cboKontoSoll7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll7, "cboKontoSoll7")
        Me.cboKontoSoll7.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll7.FormattingEnabled = True
        Me.cboKontoSoll7.Name = "cboKontoSoll7"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll7, CType(resources.GetObject("cboKontoSoll7.ShowHelp"), Boolean))
        '
        'cboKontoSoll8
        '
        Me.cboKontoSoll8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll8, "cboKontoSoll8")
        Me.cboKontoSoll8.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll8.FormattingEnabled = True
        Me.cboKontoSoll8.Name = "cboKontoSoll8"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll8, CType(resources.GetObject("cboKontoSoll8.ShowHelp"), Boolean))
        '
        'cboKontoHaben5
        '
        Me.cboKontoHaben5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben5, "cboKontoHaben5")
        Me.cboKontoHaben5.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben5.FormattingEnabled = True
        Me.cboKontoHaben5.Name = "cboKontoHaben5"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben5, CType(resources.GetObject("cboKontoHaben5.ShowHelp"), Boolean))
        '
        'cboKontoHaben6
        '
        Me.cboKontoHaben6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben6, "cboKontoHaben6")
        Me.cboKontoHaben6.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben6.FormattingEnabled = True
        Me.cboKontoHaben6.Name = "cboKontoHaben6"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben6, CType(resources.GetObject("cboKontoHaben6.ShowHelp"), Boolean))
        '
        'cboKontoHaben7
        '
        Me.cboKontoHaben7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben7, "cboKontoHaben7")
        Me.cboKontoHaben7.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben7.FormattingEnabled = True
        Me.cboKontoHaben7.Name = "cboKontoHaben7"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben7, CType(resources.GetObject("cboKontoHaben7.ShowHelp"), Boolean))
        '
        'cboKontoHaben8
        '
        Me.cboKontoHaben8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben8, "cboKontoHaben8")
        Me.cboKontoHaben8.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben8.FormattingEnabled = True
        Me.cboKontoHaben8.Name = "cboKontoHaben8"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben8, CType(resources.GetObject("cboKontoHaben8.ShowHelp"), Boolean))
        '
        'txtBetragSoll5
        '
        Me.txtBetragSoll5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragSoll5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragSoll5, "txtBetragSoll5")
        Me.txtBetragSoll5.Name = "txtBetragSoll5"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll5, CType(resources.GetObject("txtBetragSoll5.ShowHelp"), Boolean))
        '
        'txtBetragSoll6
        '
        Me.txtBetragSoll6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragSoll6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragSoll6, "txtBetragSoll6")
        Me.txtBetragSoll6.Name = "txtBetragSoll6"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll6, CType(resources.GetObject("txtBetragSoll6.ShowHelp"), Boolean))
        '
        'txtBetragSoll7
        '
        Me.txtBetragSoll7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragSoll7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragSoll7, "txtBetragSoll7")
        Me.txtBetragSoll7.Name = "txtBetragSoll7"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll7, CType(resources.GetObject("txtBetragSoll7.ShowHelp"), Boolean))
        '
        'txtDoppelText38
        '
        Me.txtDoppelText38.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText38.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDoppelText38, "txtDoppelText38")
        Me.txtDoppelText38.Name = "txtDoppelText38"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText38, CType(resources.GetObject("txtDoppelText38.ShowHelp"), Boolean))
        '
        'txtBetragSoll8
        '
        Me.txtBetragSoll8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragSoll8.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragSoll8, "txtBetragSoll8")
        Me.txtBetragSoll8.Name = "txtBetragSoll8"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll8, CType(resources.GetObject("txtBetragSoll8.ShowHelp"), Boolean))
        '
        'txtDoppelText37
        '
        Me.txtDoppelText37.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText37.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDoppelText37, "txtDoppelText37")
        Me.txtDoppelText37.Name = "txtDoppelText37"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText37, CType(resources.GetObject("txtDoppelText37.ShowHelp"), Boolean))
        '
        'txtBetragHaben5
        '
        Me.txtBetragHaben5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragHaben5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragHaben5, "txtBetragHaben5")
        Me.txtBetragHaben5.Name = "txtBetragHaben5"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben5, CType(resources.GetObject("txtBetragHaben5.ShowHelp"), Boolean))
        '
        'txtDoppelText36
        '
        Me.txtDoppelText36.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText36.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDoppelText36, "txtDoppelText36")
        Me.txtDoppelText36.Name = "txtDoppelText36"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText36, CType(resources.GetObject("txtDoppelText36.ShowHelp"), Boolean))
        '
        'txtBetragHaben6
        '
        Me.txtBetragHaben6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragHaben6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragHaben6, "txtBetragHaben6")
        Me.txtBetragHaben6.Name = "txtBetragHaben6"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben6, CType(resources.GetObject("txtBetragHaben6.ShowHelp"), Boolean))
        '
        'txtDoppelText35
        '
        Me.txtDoppelText35.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText35.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDoppelText35, "txtDoppelText35")
        Me.txtDoppelText35.Name = "txtDoppelText35"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText35, CType(resources.GetObject("txtDoppelText35.ShowHelp"), Boolean))
        '
        'txtBetragHaben7
        '
        Me.txtBetragHaben7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragHaben7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragHaben7, "txtBetragHaben7")
        Me.txtBetragHaben7.Name = "txtBetragHaben7"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben7, CType(resources.GetObject("txtBetragHaben7.ShowHelp"), Boolean))
        '
        'txtBetragHaben8
        '
        Me.txtBetragHaben8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragHaben8.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragHaben8, "txtBetragHaben8")
        Me.txtBetragHaben8.Name = "txtBetragHaben8"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben8, CType(resources.GetObject("txtBetragHaben8.ShowHelp"), Boolean))
        '
        'cboKontoSoll1
        '
        Me.cboKontoSoll1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll1, "cboKontoSoll1")
        Me.cboKontoSoll1.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll1.FormattingEnabled = True
        Me.cboKontoSoll1.Name = "cboKontoSoll1"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll1, CType(resources.GetObject("cboKontoSoll1.ShowHelp"), Boolean))
        '
        'cboKontoSoll2
        '
        Me.cboKontoSoll2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll2, "cboKontoSoll2")
        Me.cboKontoSoll2.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll2.FormattingEnabled = True
        Me.cboKontoSoll2.Name = "cboKontoSoll2"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll2, CType(resources.GetObject("cboKontoSoll2.ShowHelp"), Boolean))
        '
        'cboKontoSoll3
        '
        Me.cboKontoSoll3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll3, "cboKontoSoll3")
        Me.cboKontoSoll3.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll3.FormattingEnabled = True
        Me.cboKontoSoll3.Name = "cboKontoSoll3"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll3, CType(resources.GetObject("cboKontoSoll3.ShowHelp"), Boolean))
        '
        'cboKontoSoll4
        '
        Me.cboKontoSoll4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll4, "cboKontoSoll4")
        Me.cboKontoSoll4.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll4.FormattingEnabled = True
        Me.cboKontoSoll4.Name = "cboKontoSoll4"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll4, CType(resources.GetObject("cboKontoSoll4.ShowHelp"), Boolean))
        '
        'cboKontoHaben1
        '
        Me.cboKontoHaben1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben1, "cboKontoHaben1")
        Me.cboKontoHaben1.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben1.FormattingEnabled = True
        Me.cboKontoHaben1.Name = "cboKontoHaben1"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben1, CType(resources.GetObject("cboKontoHaben1.ShowHelp"), Boolean))
        '
        'cboKontoHaben2
        '
        Me.cboKontoHaben2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben2, "cboKontoHaben2")
        Me.cboKontoHaben2.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben2.FormattingEnabled = True
        Me.cboKontoHaben2.Name = "cboKontoHaben2"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben2, CType(resources.GetObject("cboKontoHaben2.ShowHelp"), Boolean))
        '
        'cboKontoHaben3
        '
        Me.cboKontoHaben3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben3, "cboKontoHaben3")
        Me.cboKontoHaben3.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben3.FormattingEnabled = True
        Me.cboKontoHaben3.Name = "cboKontoHaben3"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben3, CType(resources.GetObject("cboKontoHaben3.ShowHelp"), Boolean))
        '
        'cboKontoHaben4
        '
        Me.cboKontoHaben4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben4, "cboKontoHaben4")
        Me.cboKontoHaben4.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben4.FormattingEnabled = True
        Me.cboKontoHaben4.Name = "cboKontoHaben4"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben4, CType(resources.GetObject("cboKontoHaben4.ShowHelp"), Boolean))
        '
        'txtBetragSoll1
        '
        Me.txtBetragSoll1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragSoll1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragSoll1, "txtBetragSoll1")
        Me.txtBetragSoll1.Name = "txtBetragSoll1"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll1, CType(resources.GetObject("txtBetragSoll1.ShowHelp"), Boolean))
        '
        'txtBetragSoll2
        '
        Me.txtBetragSoll2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragSoll2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragSoll2, "txtBetragSoll2")
        Me.txtBetragSoll2.Name = "txtBetragSoll2"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll2, CType(resources.GetObject("txtBetragSoll2.ShowHelp"), Boolean))
        '
        'txtBetragSoll3
        '
        Me.txtBetragSoll3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragSoll3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragSoll3, "txtBetragSoll3")
        Me.txtBetragSoll3.Name = "txtBetragSoll3"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll3, CType(resources.GetObject("txtBetragSoll3.ShowHelp"), Boolean))
        '
        'txtDoppelText34
        '
        Me.txtDoppelText34.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText34.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDoppelText34, "txtDoppelText34")
        Me.txtDoppelText34.Name = "txtDoppelText34"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText34, CType(resources.GetObject("txtDoppelText34.ShowHelp"), Boolean))
        '
        'txtBetragSoll4
        '
        Me.txtBetragSoll4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragSoll4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragSoll4, "txtBetragSoll4")
        Me.txtBetragSoll4.Name = "txtBetragSoll4"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll4, CType(resources.GetObject("txtBetragSoll4.ShowHelp"), Boolean))
        '
        'txtDoppelText33
        '
        Me.txtDoppelText33.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText33.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDoppelText33, "txtDoppelText33")
        Me.txtDoppelText33.Name = "txtDoppelText33"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText33, CType(resources.GetObject("txtDoppelText33.ShowHelp"), Boolean))
        '
        'txtBetragHaben1
        '
        Me.txtBetragHaben1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragHaben1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragHaben1, "txtBetragHaben1")
        Me.txtBetragHaben1.Name = "txtBetragHaben1"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben1, CType(resources.GetObject("txtBetragHaben1.ShowHelp"), Boolean))
        '
        'txtDoppelText32
        '
        Me.txtDoppelText32.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText32.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDoppelText32, "txtDoppelText32")
        Me.txtDoppelText32.Name = "txtDoppelText32"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText32, CType(resources.GetObject("txtDoppelText32.ShowHelp"), Boolean))
        '
        'txtBetragHaben2
        '
        Me.txtBetragHaben2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragHaben2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragHaben2, "txtBetragHaben2")
        Me.txtBetragHaben2.Name = "txtBetragHaben2"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben2, CType(resources.GetObject("txtBetragHaben2.ShowHelp"), Boolean))
        '
        'txtDoppelText31
        '
        Me.txtDoppelText31.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText31.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtDoppelText31, "txtDoppelText31")
        Me.txtDoppelText31.Name = "txtDoppelText31"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText31, CType(resources.GetObject("txtDoppelText31.ShowHelp"), Boolean))
        '
        'txtBetragHaben3
        '
        Me.txtBetragHaben3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragHaben3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragHaben3, "txtBetragHaben3")
        Me.txtBetragHaben3.Name = "txtBetragHaben3"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben3, CType(resources.GetObject("txtBetragHaben3.ShowHelp"), Boolean))
        '
        'txtBetragHaben4
        '
        Me.txtBetragHaben4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetragHaben4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetragHaben4, "txtBetragHaben4")
        Me.txtBetragHaben4.Name = "txtBetragHaben4"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben4, CType(resources.GetObject("txtBetragHaben4.ShowHelp"), Boolean))
        '
        'Option1D3
        '
        resources.ApplyResources(Me.Option1D3, "Option1D3")
        Me.Option1D3.Name = "Option1D3"
        Me.HelpProvider1.SetShowHelp(Me.Option1D3, CType(resources.GetObject("Option1D3.ShowHelp"), Boolean))
        Me.Option1D3.TabStop = True
        Me.Option1D3.UseVisualStyleBackColor = True
        '
        'Option1D2
        '
        resources.ApplyResources(Me.Option1D2, "Option1D2")
        Me.Option1D2.Name = "Option1D2"
        Me.HelpProvider1.SetShowHelp(Me.Option1D2, CType(resources.GetObject("Option1D2.ShowHelp"), Boolean))
        Me.Option1D2.TabStop = True
        Me.Option1D2.UseVisualStyleBackColor = True
        '
        'Option1D1
        '
        resources.ApplyResources(Me.Option1D1, "Option1D1")
        Me.Option1D1.Name = "Option1D1"
        Me.HelpProvider1.SetShowHelp(Me.Option1D1, CType(resources.GetObject("Option1D1.ShowHelp"), Boolean))
        Me.Option1D1.TabStop = True
        Me.Option1D1.UseVisualStyleBackColor = True
        '
        'Option1D0
        '
        resources.ApplyResources(Me.Option1D0, "Option1D0")
        Me.Option1D0.Name = "Option1D0"
        Me.HelpProvider1.SetShowHelp(Me.Option1D0, CType(resources.GetObject("Option1D0.ShowHelp"), Boolean))
        Me.Option1D0.TabStop = True
        Me.Option1D0.UseVisualStyleBackColor = True
        '
        'Label21a
        '
        resources.ApplyResources(Me.Label21a, "Label21a")
        Me.Label21a.Name = "Label21a"
        Me.HelpProvider1.SetShowHelp(Me.Label21a, CType(resources.GetObject("Label21a.ShowHelp"), Boolean))
        '
        'txtDoppelText2
        '
        resources.ApplyResources(Me.txtDoppelText2, "txtDoppelText2")
        Me.txtDoppelText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText2.ForeColor = System.Drawing.Color.Yellow
        Me.txtDoppelText2.Name = "txtDoppelText2"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText2, CType(resources.GetObject("txtDoppelText2.ShowHelp"), Boolean))
        '
        'txtDoppelText1
        '
        resources.ApplyResources(Me.txtDoppelText1, "txtDoppelText1")
        Me.txtDoppelText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelText1.ForeColor = System.Drawing.Color.Yellow
        Me.txtDoppelText1.Name = "txtDoppelText1"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelText1, CType(resources.GetObject("txtDoppelText1.ShowHelp"), Boolean))
        '
        'Label20a
        '
        resources.ApplyResources(Me.Label20a, "Label20a")
        Me.Label20a.Name = "Label20a"
        Me.HelpProvider1.SetShowHelp(Me.Label20a, CType(resources.GetObject("Label20a.ShowHelp"), Boolean))
        '
        'lblSummeHaben
        '
        resources.ApplyResources(Me.lblSummeHaben, "lblSummeHaben")
        Me.lblSummeHaben.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSummeHaben.Name = "lblSummeHaben"
        Me.HelpProvider1.SetShowHelp(Me.lblSummeHaben, CType(resources.GetObject("lblSummeHaben.ShowHelp"), Boolean))
        '
        'lblSummeSoll
        '
        resources.ApplyResources(Me.lblSummeSoll, "lblSummeSoll")
        Me.lblSummeSoll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSummeSoll.Name = "lblSummeSoll"
        Me.HelpProvider1.SetShowHelp(Me.lblSummeSoll, CType(resources.GetObject("lblSummeSoll.ShowHelp"), Boolean))
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'txtDoppelDatum
        '
        resources.ApplyResources(Me.txtDoppelDatum, "txtDoppelDatum")
        Me.txtDoppelDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelDatum.ForeColor = System.Drawing.Color.Yellow
        Me.txtDoppelDatum.Name = "txtDoppelDatum"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelDatum, CType(resources.GetObject("txtDoppelDatum.ShowHelp"), Boolean))
        '
        'txtDoppelBezeichnung
        '
        resources.ApplyResources(Me.txtDoppelBezeichnung, "txtDoppelBezeichnung")
        Me.txtDoppelBezeichnung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDoppelBezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoppelBezeichnung.ForeColor = System.Drawing.Color.Yellow
        Me.txtDoppelBezeichnung.Name = "txtDoppelBezeichnung"
        Me.HelpProvider1.SetShowHelp(Me.txtDoppelBezeichnung, CType(resources.GetObject("txtDoppelBezeichnung.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'List3a
        '
        resources.ApplyResources(Me.List3a, "List3a")
        Me.List3a.FormattingEnabled = True
        Me.List3a.Name = "List3a"
        Me.HelpProvider1.SetShowHelp(Me.List3a, CType(resources.GetObject("List3a.ShowHelp"), Boolean))
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Vorbuchungen_Verwalten
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.TcVorbuchungen)
        Me.Name = "Vorbuchungen_Verwalten"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TcVorbuchungen.ResumeLayout(False)
        Me.TpEinzelbuchungen.ResumeLayout(False)
        Me.TpEinzelbuchungen.PerformLayout()
        Me.TabAdresseDokument.ResumeLayout(False)
        Me.PagBuchungstyp.ResumeLayout(False)
        Me.PagBuchungstyp.PerformLayout()
        Me.PagDokument.ResumeLayout(False)
        Me.PagDokument.PerformLayout()
        Me.PagKostenverteilung.ResumeLayout(False)
        Me.PagKostenverteilung.PerformLayout()
        Me.PagSteuern.ResumeLayout(False)
        Me.PagSteuern.PerformLayout()
        Me.TpDoppelbuchungen.ResumeLayout(False)
        Me.TpDoppelbuchungen.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
