Partial Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Buchen_Eingabe))
        Me.QTCVorbuchungen = New System.Windows.Forms.TabControl()
        Me.pagVorbuchen = New System.Windows.Forms.TabPage()
        Me.BtnRefreshVorbuchen = New System.Windows.Forms.Button()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.pagUmsatzsteuer = New System.Windows.Forms.TabPage()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.pagBuchungsart = New System.Windows.Forms.TabPage()
        Me.rbBuchungsart3 = New System.Windows.Forms.RadioButton()
        Me.rbBuchungsart0 = New System.Windows.Forms.RadioButton()
        Me.rbBuchungsart2 = New System.Windows.Forms.RadioButton()
        Me.rbBuchungsart1 = New System.Windows.Forms.RadioButton()
        Me.PagZwischengespeichert = New System.Windows.Forms.TabPage()
        Me.BtnZwischenspeichernLoeschen = New System.Windows.Forms.Button()
        Me.LbZwischengespeichert = New System.Windows.Forms.ListBox()
        Me.LblZwischengespeichert = New System.Windows.Forms.Label()
        Me.QTCBuchungen = New System.Windows.Forms.TabControl()
        Me.pagEinzelbuchungen = New System.Windows.Forms.TabPage()
        Me.TabAdresseDokument = New System.Windows.Forms.TabControl()
        Me.PagAdresse = New System.Windows.Forms.TabPage()
        Me.CboKontoSollAusgleich = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblAdressenKurzzeichen = New System.Windows.Forms.Label()
        Me.CboKontoHabenAusgleich = New System.Windows.Forms.ComboBox()
        Me.btnAdresse = New System.Windows.Forms.Button()
        Me.txtAdresseSchluessel = New System.Windows.Forms.TextBox()
        Me.CbTerminBuchen = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DtpOPTermin = New System.Windows.Forms.DateTimePicker()
        Me.PagDokument = New System.Windows.Forms.TabPage()
        Me.LblPfad = New System.Windows.Forms.Label()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.TxtBeschreibung = New System.Windows.Forms.TextBox()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtTitel = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PagKostenverteilung = New System.Windows.Forms.TabPage()
        Me.CbAusgabeArt = New System.Windows.Forms.ComboBox()
        Me.CbObjekt = New System.Windows.Forms.ComboBox()
        Me.CbKostenart = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PagSteuern = New System.Windows.Forms.TabPage()
        Me.CboSteuerrelevanzKategorie = New System.Windows.Forms.ComboBox()
        Me.ChkSteuerrelevanz = New System.Windows.Forms.CheckBox()
        Me.LvDatumsBuchungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboWaehrungEB = New System.Windows.Forms.ComboBox()
        Me.lblDatum = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.btnHilfe = New System.Windows.Forms.Button()
        Me.txtBeleg = New System.Windows.Forms.TextBox()
        Me.btnRechner = New System.Windows.Forms.Button()
        Me.btnOP = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblKontostandHabenNeu = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblKontostandHabenAlt = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblKontostandSollNeu = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblKontostandSollAlt = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.CboKontoSollErstellung = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.CboKontoHabenErstellung = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.btnSollkonto = New System.Windows.Forms.Button()
        Me.dtpEinzelbuchungen = New System.Windows.Forms.DateTimePicker()
        Me.btnHabenkonto = New System.Windows.Forms.Button()
        Me.List5 = New System.Windows.Forms.ListBox()
        Me.btnNummer = New System.Windows.Forms.Button()
        Me.txtText3 = New System.Windows.Forms.TextBox()
        Me.LblKontoBeschreibungSoll = New System.Windows.Forms.Label()
        Me.txtText2 = New System.Windows.Forms.TextBox()
        Me.LblKontoBeschreibungHaben = New System.Windows.Forms.Label()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pagDoppelbuchungen = New System.Windows.Forms.TabPage()
        Me.PicSummenFalschDoppelbuchung = New System.Windows.Forms.PictureBox()
        Me.panOpDoppelbuchung = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CbTerminBuchenDoppelbuchung = New System.Windows.Forms.CheckBox()
        Me.DtpOpDatumDoppelbuchung = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtAdresseSchluesselDoppelbuchung = New System.Windows.Forms.TextBox()
        Me.BtnAdresseDoppelbuchung = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboWaehrungDB = New System.Windows.Forms.ComboBox()
        Me.txtZusatzText3_5 = New System.Windows.Forms.TextBox()
        Me.txtZusatzText3_6 = New System.Windows.Forms.TextBox()
        Me.txtZusatzText3_7 = New System.Windows.Forms.TextBox()
        Me.txtZusatzText3_8 = New System.Windows.Forms.TextBox()
        Me.cbKontoSoll5 = New System.Windows.Forms.ComboBox()
        Me.txtBetragHaben5 = New System.Windows.Forms.TextBox()
        Me.cbKontoSoll6 = New System.Windows.Forms.ComboBox()
        Me.txtBetragHaben6 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben7 = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben8 = New System.Windows.Forms.TextBox()
        Me.txtBetragSoll7 = New System.Windows.Forms.TextBox()
        Me.cbKontoSoll8 = New System.Windows.Forms.ComboBox()
        Me.txtBetragSoll8 = New System.Windows.Forms.TextBox()
        Me.cbKontoSoll7 = New System.Windows.Forms.ComboBox()
        Me.txtBetragSoll6 = New System.Windows.Forms.TextBox()
        Me.cbKontoHaben8 = New System.Windows.Forms.ComboBox()
        Me.txtBetragSoll5 = New System.Windows.Forms.TextBox()
        Me.cbKontoHaben7 = New System.Windows.Forms.ComboBox()
        Me.cbKontoHaben5 = New System.Windows.Forms.ComboBox()
        Me.cbKontoHaben6 = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LblSummenDarstellenDoppelbuchung = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtZusatzText2 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtZusatzText1 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtZusatzText3_1 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtZusatzText3_2 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtZusatzText3_3 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtZusatzText3_4 = New System.Windows.Forms.TextBox()
        Me.cbKontoSoll1 = New System.Windows.Forms.ComboBox()
        Me.txtBetragHaben1 = New System.Windows.Forms.TextBox()
        Me.cbKontoSoll2 = New System.Windows.Forms.ComboBox()
        Me.txtBetragHaben2 = New System.Windows.Forms.TextBox()
        Me.dtpDoppelbuchungen = New System.Windows.Forms.DateTimePicker()
        Me.txtBetragHaben3 = New System.Windows.Forms.TextBox()
        Me.txtBelegDB = New System.Windows.Forms.TextBox()
        Me.txtBetragHaben4 = New System.Windows.Forms.TextBox()
        Me.btnNummerDoppelbuchung = New System.Windows.Forms.Button()
        Me.txtBetragSoll3 = New System.Windows.Forms.TextBox()
        Me.cbKontoSoll4 = New System.Windows.Forms.ComboBox()
        Me.txtBetragSoll4 = New System.Windows.Forms.TextBox()
        Me.cbKontoSoll3 = New System.Windows.Forms.ComboBox()
        Me.txtBetragSoll2 = New System.Windows.Forms.TextBox()
        Me.cbKontoHaben4 = New System.Windows.Forms.ComboBox()
        Me.txtBetragSoll1 = New System.Windows.Forms.TextBox()
        Me.cbKontoHaben3 = New System.Windows.Forms.ComboBox()
        Me.cbKontoHaben1 = New System.Windows.Forms.ComboBox()
        Me.cbKontoHaben2 = New System.Windows.Forms.ComboBox()
        Me.panUeberweisung = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Text20 = New System.Windows.Forms.TextBox()
        Me.Text21 = New System.Windows.Forms.TextBox()
        Me.Text17 = New System.Windows.Forms.TextBox()
        Me.Text18 = New System.Windows.Forms.TextBox()
        Me.Text19 = New System.Windows.Forms.TextBox()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.panBuchung = New System.Windows.Forms.Panel()
        Me.lblDBZusatzText3_8 = New System.Windows.Forms.Label()
        Me.lblDBBetragHaben8 = New System.Windows.Forms.Label()
        Me.lblDBKontoHaben8 = New System.Windows.Forms.Label()
        Me.lblDBBetragSoll8 = New System.Windows.Forms.Label()
        Me.lblDBKontoSoll8 = New System.Windows.Forms.Label()
        Me.lblDBZusatzText3_7 = New System.Windows.Forms.Label()
        Me.lblDBBetragHaben7 = New System.Windows.Forms.Label()
        Me.lblDBKontoHaben7 = New System.Windows.Forms.Label()
        Me.lblDBBetragSoll7 = New System.Windows.Forms.Label()
        Me.lblDBKontoSoll7 = New System.Windows.Forms.Label()
        Me.lblDBZusatzText3_6 = New System.Windows.Forms.Label()
        Me.lblDBBetragHaben6 = New System.Windows.Forms.Label()
        Me.lblDBKontoHaben6 = New System.Windows.Forms.Label()
        Me.lblDBBetragSoll6 = New System.Windows.Forms.Label()
        Me.lblDBKontoSoll6 = New System.Windows.Forms.Label()
        Me.lblDBZusatzText3_5 = New System.Windows.Forms.Label()
        Me.lblDBBetragHaben5 = New System.Windows.Forms.Label()
        Me.lblDBKontoHaben5 = New System.Windows.Forms.Label()
        Me.lblDBBetragSoll5 = New System.Windows.Forms.Label()
        Me.lblDBKontoSoll5 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lblDBZusatzText3_4 = New System.Windows.Forms.Label()
        Me.lblDBBetragHaben4 = New System.Windows.Forms.Label()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.lblDBKontoHaben4 = New System.Windows.Forms.Label()
        Me.lblDBBetragSoll4 = New System.Windows.Forms.Label()
        Me.lblDBKontoSoll4 = New System.Windows.Forms.Label()
        Me.lblDBZusatzText3_3 = New System.Windows.Forms.Label()
        Me.lblDBBetragHaben3 = New System.Windows.Forms.Label()
        Me.lblDBKontoHaben3 = New System.Windows.Forms.Label()
        Me.lblDBBetragSoll3 = New System.Windows.Forms.Label()
        Me.lblDBKontoSoll3 = New System.Windows.Forms.Label()
        Me.lblDBZusatzText3_2 = New System.Windows.Forms.Label()
        Me.lblDBBetragHaben2 = New System.Windows.Forms.Label()
        Me.lblDBKontoHaben2 = New System.Windows.Forms.Label()
        Me.lblDBBetragSoll2 = New System.Windows.Forms.Label()
        Me.lblDBKontoSoll2 = New System.Windows.Forms.Label()
        Me.lblDBZusatzText3_1 = New System.Windows.Forms.Label()
        Me.lblDBBetragHaben1 = New System.Windows.Forms.Label()
        Me.lblDBKontoHaben1 = New System.Windows.Forms.Label()
        Me.lblDBBetragSoll1 = New System.Windows.Forms.Label()
        Me.lblDBKontoSoll1 = New System.Windows.Forms.Label()
        Me.lblDBDatum = New System.Windows.Forms.Label()
        Me.lblDBBeleg = New System.Windows.Forms.Label()
        Me.lblDBTextSoll1 = New System.Windows.Forms.Label()
        Me.lblDBTextBetragSoll1 = New System.Windows.Forms.Label()
        Me.lblDBTextHaben1 = New System.Windows.Forms.Label()
        Me.lblDBTextBetragHaben1 = New System.Windows.Forms.Label()
        Me.lblDBTextSoll2 = New System.Windows.Forms.Label()
        Me.lblDBTextBetragSoll2 = New System.Windows.Forms.Label()
        Me.lblDBTextHaben2 = New System.Windows.Forms.Label()
        Me.lblDBTextBetragHaben2 = New System.Windows.Forms.Label()
        Me.lblDBTextSoll3 = New System.Windows.Forms.Label()
        Me.lblDBTextBetragSoll3 = New System.Windows.Forms.Label()
        Me.lblDBTextHaben3 = New System.Windows.Forms.Label()
        Me.lblDBTextBetragHaben3 = New System.Windows.Forms.Label()
        Me.lblDBTextSoll4 = New System.Windows.Forms.Label()
        Me.lblDBTextBetragSoll4 = New System.Windows.Forms.Label()
        Me.lblDBTextHaben4 = New System.Windows.Forms.Label()
        Me.lblDBTextBetragHaben4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.panForm = New System.Windows.Forms.Panel()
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
        Me.LbVorbuchen = New System.Windows.Forms.ListBox()
        Me.QTCVorbuchungen.SuspendLayout()
        Me.pagVorbuchen.SuspendLayout()
        Me.pagUmsatzsteuer.SuspendLayout()
        Me.pagBuchungsart.SuspendLayout()
        Me.PagZwischengespeichert.SuspendLayout()
        Me.QTCBuchungen.SuspendLayout()
        Me.pagEinzelbuchungen.SuspendLayout()
        Me.TabAdresseDokument.SuspendLayout()
        Me.PagAdresse.SuspendLayout()
        Me.PagDokument.SuspendLayout()
        Me.PagKostenverteilung.SuspendLayout()
        Me.PagSteuern.SuspendLayout()
        Me.pagDoppelbuchungen.SuspendLayout()
        CType(Me.PicSummenFalschDoppelbuchung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panOpDoppelbuchung.SuspendLayout()
        Me.panUeberweisung.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.panBuchung.SuspendLayout()
        Me.panForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'QTCVorbuchungen
        '
        resources.ApplyResources(Me.QTCVorbuchungen, "QTCVorbuchungen")
        Me.QTCVorbuchungen.Controls.Add(Me.pagVorbuchen)
        Me.QTCVorbuchungen.Controls.Add(Me.pagUmsatzsteuer)
        Me.QTCVorbuchungen.Controls.Add(Me.pagBuchungsart)
        Me.QTCVorbuchungen.Controls.Add(Me.PagZwischengespeichert)
        Me.QTCVorbuchungen.Name = "QTCVorbuchungen"
        Me.QTCVorbuchungen.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.QTCVorbuchungen, CType(resources.GetObject("QTCVorbuchungen.ShowHelp"), Boolean))
        '
        'pagVorbuchen
        '
        Me.pagVorbuchen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pagVorbuchen.Controls.Add(Me.LbVorbuchen)
        Me.pagVorbuchen.Controls.Add(Me.BtnRefreshVorbuchen)
        Me.pagVorbuchen.Controls.Add(Me.Label46)
        resources.ApplyResources(Me.pagVorbuchen, "pagVorbuchen")
        Me.pagVorbuchen.Name = "pagVorbuchen"
        '
        'BtnRefreshVorbuchen
        '
        resources.ApplyResources(Me.BtnRefreshVorbuchen, "BtnRefreshVorbuchen")
        Me.BtnRefreshVorbuchen.BackColor = System.Drawing.Color.Transparent
        Me.BtnRefreshVorbuchen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BtnRefreshVorbuchen.Image = Global.FIMAN.My.Resources.Resources._16refresh
        Me.BtnRefreshVorbuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnRefreshVorbuchen.Name = "BtnRefreshVorbuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnRefreshVorbuchen, CType(resources.GetObject("BtnRefreshVorbuchen.ShowHelp"), Boolean))
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        '
        'pagUmsatzsteuer
        '
        Me.pagUmsatzsteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pagUmsatzsteuer.Controls.Add(Me.RadioButton2)
        Me.pagUmsatzsteuer.Controls.Add(Me.RadioButton1)
        resources.ApplyResources(Me.pagUmsatzsteuer, "pagUmsatzsteuer")
        Me.pagUmsatzsteuer.Name = "pagUmsatzsteuer"
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.ForeColor = System.Drawing.Color.White
        Me.RadioButton2.Name = "RadioButton2"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton2, CType(resources.GetObject("RadioButton2.ShowHelp"), Boolean))
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Checked = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.White
        Me.RadioButton1.Name = "RadioButton1"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton1, CType(resources.GetObject("RadioButton1.ShowHelp"), Boolean))
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'pagBuchungsart
        '
        Me.pagBuchungsart.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pagBuchungsart.Controls.Add(Me.rbBuchungsart3)
        Me.pagBuchungsart.Controls.Add(Me.rbBuchungsart0)
        Me.pagBuchungsart.Controls.Add(Me.rbBuchungsart2)
        Me.pagBuchungsart.Controls.Add(Me.rbBuchungsart1)
        resources.ApplyResources(Me.pagBuchungsart, "pagBuchungsart")
        Me.pagBuchungsart.Name = "pagBuchungsart"
        '
        'rbBuchungsart3
        '
        resources.ApplyResources(Me.rbBuchungsart3, "rbBuchungsart3")
        Me.rbBuchungsart3.BackColor = System.Drawing.Color.Transparent
        Me.rbBuchungsart3.ForeColor = System.Drawing.Color.White
        Me.rbBuchungsart3.Name = "rbBuchungsart3"
        Me.HelpProvider1.SetShowHelp(Me.rbBuchungsart3, CType(resources.GetObject("rbBuchungsart3.ShowHelp"), Boolean))
        Me.rbBuchungsart3.TabStop = True
        Me.rbBuchungsart3.UseVisualStyleBackColor = False
        '
        'rbBuchungsart0
        '
        resources.ApplyResources(Me.rbBuchungsart0, "rbBuchungsart0")
        Me.rbBuchungsart0.BackColor = System.Drawing.Color.Transparent
        Me.rbBuchungsart0.Checked = True
        Me.rbBuchungsart0.ForeColor = System.Drawing.Color.White
        Me.rbBuchungsart0.Name = "rbBuchungsart0"
        Me.HelpProvider1.SetShowHelp(Me.rbBuchungsart0, CType(resources.GetObject("rbBuchungsart0.ShowHelp"), Boolean))
        Me.rbBuchungsart0.TabStop = True
        Me.rbBuchungsart0.UseVisualStyleBackColor = False
        '
        'rbBuchungsart2
        '
        resources.ApplyResources(Me.rbBuchungsart2, "rbBuchungsart2")
        Me.rbBuchungsart2.BackColor = System.Drawing.Color.Transparent
        Me.rbBuchungsart2.ForeColor = System.Drawing.Color.White
        Me.rbBuchungsart2.Name = "rbBuchungsart2"
        Me.HelpProvider1.SetShowHelp(Me.rbBuchungsart2, CType(resources.GetObject("rbBuchungsart2.ShowHelp"), Boolean))
        Me.rbBuchungsart2.TabStop = True
        Me.rbBuchungsart2.UseVisualStyleBackColor = False
        '
        'rbBuchungsart1
        '
        resources.ApplyResources(Me.rbBuchungsart1, "rbBuchungsart1")
        Me.rbBuchungsart1.BackColor = System.Drawing.Color.Transparent
        Me.rbBuchungsart1.ForeColor = System.Drawing.Color.White
        Me.rbBuchungsart1.Name = "rbBuchungsart1"
        Me.HelpProvider1.SetShowHelp(Me.rbBuchungsart1, CType(resources.GetObject("rbBuchungsart1.ShowHelp"), Boolean))
        Me.rbBuchungsart1.UseVisualStyleBackColor = False
        '
        'PagZwischengespeichert
        '
        Me.PagZwischengespeichert.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagZwischengespeichert.Controls.Add(Me.BtnZwischenspeichernLoeschen)
        Me.PagZwischengespeichert.Controls.Add(Me.LbZwischengespeichert)
        Me.PagZwischengespeichert.Controls.Add(Me.LblZwischengespeichert)
        resources.ApplyResources(Me.PagZwischengespeichert, "PagZwischengespeichert")
        Me.PagZwischengespeichert.Name = "PagZwischengespeichert"
        '
        'BtnZwischenspeichernLoeschen
        '
        resources.ApplyResources(Me.BtnZwischenspeichernLoeschen, "BtnZwischenspeichernLoeschen")
        Me.BtnZwischenspeichernLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.BtnZwischenspeichernLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BtnZwischenspeichernLoeschen.Image = Global.FIMAN.My.Resources.Resources.btnLoeschen321
        Me.BtnZwischenspeichernLoeschen.Name = "BtnZwischenspeichernLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.BtnZwischenspeichernLoeschen, CType(resources.GetObject("BtnZwischenspeichernLoeschen.ShowHelp"), Boolean))
        Me.BtnZwischenspeichernLoeschen.TabStop = False
        '
        'LblZwischengespeichert
        '
        Me.LblZwischengespeichert.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LblZwischengespeichert, "LblZwischengespeichert")
        Me.LblZwischengespeichert.Name = "LblZwischengespeichert"
        '
        'LbZwischengespeichert
        '
        Me.LbZwischengespeichert.FormattingEnabled = True
        resources.ApplyResources(Me.LbZwischengespeichert, "LbZwischengespeichert")
        Me.LbZwischengespeichert.Name = "LbZwischengespeichert"
        '
        'QTCBuchungen
        '
        resources.ApplyResources(Me.QTCBuchungen, "QTCBuchungen")
        Me.QTCBuchungen.Controls.Add(Me.pagEinzelbuchungen)
        Me.QTCBuchungen.Controls.Add(Me.pagDoppelbuchungen)
        Me.QTCBuchungen.Name = "QTCBuchungen"
        Me.QTCBuchungen.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.QTCBuchungen, CType(resources.GetObject("QTCBuchungen.ShowHelp"), Boolean))
        '
        'pagEinzelbuchungen
        '
        Me.pagEinzelbuchungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pagEinzelbuchungen.Controls.Add(Me.TabAdresseDokument)
        Me.pagEinzelbuchungen.Controls.Add(Me.LvDatumsBuchungen)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label9)
        Me.pagEinzelbuchungen.Controls.Add(Me.cboWaehrungEB)
        Me.pagEinzelbuchungen.Controls.Add(Me.lblDatum)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label62)
        Me.pagEinzelbuchungen.Controls.Add(Me.lbFehler)
        Me.pagEinzelbuchungen.Controls.Add(Me.btnHilfe)
        Me.pagEinzelbuchungen.Controls.Add(Me.txtBeleg)
        Me.pagEinzelbuchungen.Controls.Add(Me.btnRechner)
        Me.pagEinzelbuchungen.Controls.Add(Me.btnOP)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label1)
        Me.pagEinzelbuchungen.Controls.Add(Me.LblKontostandHabenNeu)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label2)
        Me.pagEinzelbuchungen.Controls.Add(Me.LblKontostandHabenAlt)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label3)
        Me.pagEinzelbuchungen.Controls.Add(Me.LblKontostandSollNeu)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label4)
        Me.pagEinzelbuchungen.Controls.Add(Me.LblKontostandSollAlt)
        Me.pagEinzelbuchungen.Controls.Add(Me.Text3)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label49)
        Me.pagEinzelbuchungen.Controls.Add(Me.CboKontoSollErstellung)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label48)
        Me.pagEinzelbuchungen.Controls.Add(Me.CboKontoHabenErstellung)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label47)
        Me.pagEinzelbuchungen.Controls.Add(Me.btnSollkonto)
        Me.pagEinzelbuchungen.Controls.Add(Me.dtpEinzelbuchungen)
        Me.pagEinzelbuchungen.Controls.Add(Me.btnHabenkonto)
        Me.pagEinzelbuchungen.Controls.Add(Me.List5)
        Me.pagEinzelbuchungen.Controls.Add(Me.btnNummer)
        Me.pagEinzelbuchungen.Controls.Add(Me.txtText3)
        Me.pagEinzelbuchungen.Controls.Add(Me.LblKontoBeschreibungSoll)
        Me.pagEinzelbuchungen.Controls.Add(Me.txtText2)
        Me.pagEinzelbuchungen.Controls.Add(Me.LblKontoBeschreibungHaben)
        Me.pagEinzelbuchungen.Controls.Add(Me.txtText1)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label7)
        Me.pagEinzelbuchungen.Controls.Add(Me.txtBetrag)
        Me.pagEinzelbuchungen.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.pagEinzelbuchungen, "pagEinzelbuchungen")
        Me.pagEinzelbuchungen.Name = "pagEinzelbuchungen"
        '
        'TabAdresseDokument
        '
        Me.TabAdresseDokument.Controls.Add(Me.PagAdresse)
        Me.TabAdresseDokument.Controls.Add(Me.PagDokument)
        Me.TabAdresseDokument.Controls.Add(Me.PagKostenverteilung)
        Me.TabAdresseDokument.Controls.Add(Me.PagSteuern)
        resources.ApplyResources(Me.TabAdresseDokument, "TabAdresseDokument")
        Me.TabAdresseDokument.Name = "TabAdresseDokument"
        Me.TabAdresseDokument.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabAdresseDokument, CType(resources.GetObject("TabAdresseDokument.ShowHelp"), Boolean))
        '
        'PagAdresse
        '
        resources.ApplyResources(Me.PagAdresse, "PagAdresse")
        Me.PagAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagAdresse.Controls.Add(Me.CboKontoSollAusgleich)
        Me.PagAdresse.Controls.Add(Me.Label14)
        Me.PagAdresse.Controls.Add(Me.Label5)
        Me.PagAdresse.Controls.Add(Me.lblAdressenKurzzeichen)
        Me.PagAdresse.Controls.Add(Me.CboKontoHabenAusgleich)
        Me.PagAdresse.Controls.Add(Me.btnAdresse)
        Me.PagAdresse.Controls.Add(Me.txtAdresseSchluessel)
        Me.PagAdresse.Controls.Add(Me.CbTerminBuchen)
        Me.PagAdresse.Controls.Add(Me.Label10)
        Me.PagAdresse.Controls.Add(Me.DtpOPTermin)
        Me.PagAdresse.Name = "PagAdresse"
        Me.HelpProvider1.SetShowHelp(Me.PagAdresse, CType(resources.GetObject("PagAdresse.ShowHelp"), Boolean))
        '
        'CboKontoSollAusgleich
        '
        Me.CboKontoSollAusgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboKontoSollAusgleich, "CboKontoSollAusgleich")
        Me.CboKontoSollAusgleich.ForeColor = System.Drawing.Color.Yellow
        Me.CboKontoSollAusgleich.FormattingEnabled = True
        Me.CboKontoSollAusgleich.Name = "CboKontoSollAusgleich"
        Me.HelpProvider1.SetShowHelp(Me.CboKontoSollAusgleich, CType(resources.GetObject("CboKontoSollAusgleich.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'lblAdressenKurzzeichen
        '
        Me.lblAdressenKurzzeichen.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblAdressenKurzzeichen, "lblAdressenKurzzeichen")
        Me.lblAdressenKurzzeichen.Name = "lblAdressenKurzzeichen"
        Me.HelpProvider1.SetShowHelp(Me.lblAdressenKurzzeichen, CType(resources.GetObject("lblAdressenKurzzeichen.ShowHelp"), Boolean))
        '
        'CboKontoHabenAusgleich
        '
        Me.CboKontoHabenAusgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboKontoHabenAusgleich, "CboKontoHabenAusgleich")
        Me.CboKontoHabenAusgleich.ForeColor = System.Drawing.Color.Yellow
        Me.CboKontoHabenAusgleich.FormattingEnabled = True
        Me.CboKontoHabenAusgleich.Name = "CboKontoHabenAusgleich"
        Me.HelpProvider1.SetShowHelp(Me.CboKontoHabenAusgleich, CType(resources.GetObject("CboKontoHabenAusgleich.ShowHelp"), Boolean))
        '
        'btnAdresse
        '
        Me.btnAdresse.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresse.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAdresse.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        resources.ApplyResources(Me.btnAdresse, "btnAdresse")
        Me.btnAdresse.Name = "btnAdresse"
        Me.HelpProvider1.SetShowHelp(Me.btnAdresse, CType(resources.GetObject("btnAdresse.ShowHelp"), Boolean))
        '
        'txtAdresseSchluessel
        '
        Me.txtAdresseSchluessel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAdresseSchluessel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAdresseSchluessel, "txtAdresseSchluessel")
        Me.txtAdresseSchluessel.ForeColor = System.Drawing.Color.Yellow
        Me.txtAdresseSchluessel.Name = "txtAdresseSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.txtAdresseSchluessel, CType(resources.GetObject("txtAdresseSchluessel.ShowHelp"), Boolean))
        '
        'CbTerminBuchen
        '
        resources.ApplyResources(Me.CbTerminBuchen, "CbTerminBuchen")
        Me.CbTerminBuchen.Name = "CbTerminBuchen"
        Me.CbTerminBuchen.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'DtpOPTermin
        '
        Me.DtpOPTermin.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.DtpOPTermin, "DtpOPTermin")
        Me.DtpOPTermin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpOPTermin.Name = "DtpOPTermin"
        Me.HelpProvider1.SetShowHelp(Me.DtpOPTermin, CType(resources.GetObject("DtpOPTermin.ShowHelp"), Boolean))
        '
        'PagDokument
        '
        Me.PagDokument.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagDokument.Controls.Add(Me.LblPfad)
        Me.PagDokument.Controls.Add(Me.BtnLink)
        Me.PagDokument.Controls.Add(Me.TxtBeschreibung)
        Me.PagDokument.Controls.Add(Me.TxtLink)
        Me.PagDokument.Controls.Add(Me.Label16)
        Me.PagDokument.Controls.Add(Me.TxtTitel)
        Me.PagDokument.Controls.Add(Me.Label12)
        Me.PagDokument.Controls.Add(Me.Label15)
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
        'BtnLink
        '
        Me.BtnLink.BackColor = System.Drawing.Color.Transparent
        Me.BtnLink.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.BtnLink, "BtnLink")
        Me.BtnLink.Name = "BtnLink"
        Me.HelpProvider1.SetShowHelp(Me.BtnLink, CType(resources.GetObject("BtnLink.ShowHelp"), Boolean))
        Me.BtnLink.TabStop = False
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
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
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
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'PagKostenverteilung
        '
        Me.PagKostenverteilung.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagKostenverteilung.Controls.Add(Me.CbAusgabeArt)
        Me.PagKostenverteilung.Controls.Add(Me.CbObjekt)
        Me.PagKostenverteilung.Controls.Add(Me.CbKostenart)
        Me.PagKostenverteilung.Controls.Add(Me.Label23)
        Me.PagKostenverteilung.Controls.Add(Me.Label17)
        Me.PagKostenverteilung.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.PagKostenverteilung, "PagKostenverteilung")
        Me.PagKostenverteilung.Name = "PagKostenverteilung"
        '
        'CbAusgabeArt
        '
        Me.CbAusgabeArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CbAusgabeArt, "CbAusgabeArt")
        Me.CbAusgabeArt.ForeColor = System.Drawing.Color.Yellow
        Me.CbAusgabeArt.FormattingEnabled = True
        Me.CbAusgabeArt.Name = "CbAusgabeArt"
        Me.HelpProvider1.SetShowHelp(Me.CbAusgabeArt, CType(resources.GetObject("CbAusgabeArt.ShowHelp"), Boolean))
        '
        'CbObjekt
        '
        Me.CbObjekt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CbObjekt, "CbObjekt")
        Me.CbObjekt.ForeColor = System.Drawing.Color.Yellow
        Me.CbObjekt.FormattingEnabled = True
        Me.CbObjekt.Name = "CbObjekt"
        Me.HelpProvider1.SetShowHelp(Me.CbObjekt, CType(resources.GetObject("CbObjekt.ShowHelp"), Boolean))
        '
        'CbKostenart
        '
        Me.CbKostenart.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CbKostenart, "CbKostenart")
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
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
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
        Me.PagSteuern.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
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
        'LvDatumsBuchungen
        '
        resources.ApplyResources(Me.LvDatumsBuchungen, "LvDatumsBuchungen")
        Me.LvDatumsBuchungen.BackColor = System.Drawing.Color.Black
        Me.LvDatumsBuchungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.LvDatumsBuchungen.HideSelection = False
        Me.LvDatumsBuchungen.Name = "LvDatumsBuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LvDatumsBuchungen, CType(resources.GetObject("LvDatumsBuchungen.ShowHelp"), Boolean))
        Me.LvDatumsBuchungen.UseCompatibleStateImageBehavior = False
        Me.LvDatumsBuchungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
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
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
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
        'lblDatum
        '
        resources.ApplyResources(Me.lblDatum, "lblDatum")
        Me.lblDatum.BackColor = System.Drawing.Color.Transparent
        Me.lblDatum.ForeColor = System.Drawing.Color.White
        Me.lblDatum.Name = "lblDatum"
        Me.HelpProvider1.SetShowHelp(Me.lblDatum, CType(resources.GetObject("lblDatum.ShowHelp"), Boolean))
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"), Boolean))
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'btnHilfe
        '
        Me.btnHilfe.BackColor = System.Drawing.Color.Transparent
        Me.btnHilfe.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHilfe.Image = Global.FIMAN.My.Resources.Resources._16hilfe
        resources.ApplyResources(Me.btnHilfe, "btnHilfe")
        Me.btnHilfe.Name = "btnHilfe"
        Me.HelpProvider1.SetShowHelp(Me.btnHilfe, CType(resources.GetObject("btnHilfe.ShowHelp"), Boolean))
        Me.btnHilfe.TabStop = False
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
        'btnRechner
        '
        Me.btnRechner.BackColor = System.Drawing.Color.Transparent
        Me.btnRechner.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRechner.Image = Global.FIMAN.My.Resources.Resources._16rechner
        resources.ApplyResources(Me.btnRechner, "btnRechner")
        Me.btnRechner.Name = "btnRechner"
        Me.HelpProvider1.SetShowHelp(Me.btnRechner, CType(resources.GetObject("btnRechner.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnRechner, resources.GetString("btnRechner.ToolTip"))
        '
        'btnOP
        '
        Me.btnOP.BackColor = System.Drawing.Color.Transparent
        Me.btnOP.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.btnOP, "btnOP")
        Me.btnOP.Name = "btnOP"
        Me.HelpProvider1.SetShowHelp(Me.btnOP, CType(resources.GetObject("btnOP.ShowHelp"), Boolean))
        Me.btnOP.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'LblKontostandHabenNeu
        '
        Me.LblKontostandHabenNeu.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblKontostandHabenNeu.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblKontostandHabenNeu, "LblKontostandHabenNeu")
        Me.LblKontostandHabenNeu.Name = "LblKontostandHabenNeu"
        Me.HelpProvider1.SetShowHelp(Me.LblKontostandHabenNeu, CType(resources.GetObject("LblKontostandHabenNeu.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'LblKontostandHabenAlt
        '
        Me.LblKontostandHabenAlt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblKontostandHabenAlt.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblKontostandHabenAlt, "LblKontostandHabenAlt")
        Me.LblKontostandHabenAlt.Name = "LblKontostandHabenAlt"
        Me.HelpProvider1.SetShowHelp(Me.LblKontostandHabenAlt, CType(resources.GetObject("LblKontostandHabenAlt.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'LblKontostandSollNeu
        '
        Me.LblKontostandSollNeu.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblKontostandSollNeu.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblKontostandSollNeu, "LblKontostandSollNeu")
        Me.LblKontostandSollNeu.Name = "LblKontostandSollNeu"
        Me.HelpProvider1.SetShowHelp(Me.LblKontostandSollNeu, CType(resources.GetObject("LblKontostandSollNeu.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'LblKontostandSollAlt
        '
        Me.LblKontostandSollAlt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LblKontostandSollAlt.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblKontostandSollAlt, "LblKontostandSollAlt")
        Me.LblKontostandSollAlt.Name = "LblKontostandSollAlt"
        Me.HelpProvider1.SetShowHelp(Me.LblKontostandSollAlt, CType(resources.GetObject("LblKontostandSollAlt.ShowHelp"), Boolean))
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text3, "Text3")
        Me.Text3.ForeColor = System.Drawing.Color.Yellow
        Me.Text3.Name = "Text3"
        Me.HelpProvider1.SetShowHelp(Me.Text3, CType(resources.GetObject("Text3.ShowHelp"), Boolean))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
        '
        'CboKontoSollErstellung
        '
        Me.CboKontoSollErstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboKontoSollErstellung, "CboKontoSollErstellung")
        Me.CboKontoSollErstellung.ForeColor = System.Drawing.Color.Yellow
        Me.CboKontoSollErstellung.FormattingEnabled = True
        Me.CboKontoSollErstellung.Name = "CboKontoSollErstellung"
        Me.HelpProvider1.SetShowHelp(Me.CboKontoSollErstellung, CType(resources.GetObject("CboKontoSollErstellung.ShowHelp"), Boolean))
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
        '
        'CboKontoHabenErstellung
        '
        Me.CboKontoHabenErstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboKontoHabenErstellung, "CboKontoHabenErstellung")
        Me.CboKontoHabenErstellung.ForeColor = System.Drawing.Color.Yellow
        Me.CboKontoHabenErstellung.FormattingEnabled = True
        Me.CboKontoHabenErstellung.Name = "CboKontoHabenErstellung"
        Me.HelpProvider1.SetShowHelp(Me.CboKontoHabenErstellung, CType(resources.GetObject("CboKontoHabenErstellung.ShowHelp"), Boolean))
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        '
        'btnSollkonto
        '
        Me.btnSollkonto.BackColor = System.Drawing.Color.Transparent
        Me.btnSollkonto.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSollkonto.Image = Global.FIMAN.My.Resources.Resources._16kontenpl
        resources.ApplyResources(Me.btnSollkonto, "btnSollkonto")
        Me.btnSollkonto.Name = "btnSollkonto"
        Me.HelpProvider1.SetShowHelp(Me.btnSollkonto, CType(resources.GetObject("btnSollkonto.ShowHelp"), Boolean))
        Me.btnSollkonto.TabStop = False
        '
        'dtpEinzelbuchungen
        '
        Me.dtpEinzelbuchungen.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.dtpEinzelbuchungen, "dtpEinzelbuchungen")
        Me.dtpEinzelbuchungen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEinzelbuchungen.CustomFormat = "dd.MM"
        Me.dtpEinzelbuchungen.CalendarForeColor = System.Drawing.Color.White
        Me.dtpEinzelbuchungen.CalendarFont = New System.Drawing.Font("Arial", 8.25!)
        Me.dtpEinzelbuchungen.Name = "dtpEinzelbuchungen"
        Me.HelpProvider1.SetShowHelp(Me.dtpEinzelbuchungen, CType(resources.GetObject("dtpEinzelbuchungen.ShowHelp"), Boolean))
        '
        'btnHabenkonto
        '
        Me.btnHabenkonto.BackColor = System.Drawing.Color.Transparent
        Me.btnHabenkonto.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHabenkonto.Image = Global.FIMAN.My.Resources.Resources._16kontenpl
        resources.ApplyResources(Me.btnHabenkonto, "btnHabenkonto")
        Me.btnHabenkonto.Name = "btnHabenkonto"
        Me.HelpProvider1.SetShowHelp(Me.btnHabenkonto, CType(resources.GetObject("btnHabenkonto.ShowHelp"), Boolean))
        Me.btnHabenkonto.TabStop = False
        '
        'List5
        '
        Me.List5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.List5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.List5, "List5")
        Me.List5.ForeColor = System.Drawing.Color.Yellow
        Me.List5.FormattingEnabled = True
        Me.List5.Name = "List5"
        Me.HelpProvider1.SetShowHelp(Me.List5, CType(resources.GetObject("List5.ShowHelp"), Boolean))
        '
        'btnNummer
        '
        Me.btnNummer.BackColor = System.Drawing.Color.Transparent
        Me.btnNummer.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.btnNummer, "btnNummer")
        Me.btnNummer.Name = "btnNummer"
        Me.HelpProvider1.SetShowHelp(Me.btnNummer, CType(resources.GetObject("btnNummer.ShowHelp"), Boolean))
        Me.btnNummer.TabStop = False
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
        'LblKontoBeschreibungSoll
        '
        Me.LblKontoBeschreibungSoll.BackColor = System.Drawing.Color.Transparent
        Me.LblKontoBeschreibungSoll.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.LblKontoBeschreibungSoll, "LblKontoBeschreibungSoll")
        Me.LblKontoBeschreibungSoll.Name = "LblKontoBeschreibungSoll"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoBeschreibungSoll, CType(resources.GetObject("LblKontoBeschreibungSoll.ShowHelp"), Boolean))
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
        'LblKontoBeschreibungHaben
        '
        Me.LblKontoBeschreibungHaben.BackColor = System.Drawing.Color.Transparent
        Me.LblKontoBeschreibungHaben.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.LblKontoBeschreibungHaben, "LblKontoBeschreibungHaben")
        Me.LblKontoBeschreibungHaben.Name = "LblKontoBeschreibungHaben"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoBeschreibungHaben, CType(resources.GetObject("LblKontoBeschreibungHaben.ShowHelp"), Boolean))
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
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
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
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'pagDoppelbuchungen
        '
        resources.ApplyResources(Me.pagDoppelbuchungen, "pagDoppelbuchungen")
        Me.pagDoppelbuchungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pagDoppelbuchungen.Controls.Add(Me.PicSummenFalschDoppelbuchung)
        Me.pagDoppelbuchungen.Controls.Add(Me.panOpDoppelbuchung)
        Me.pagDoppelbuchungen.Controls.Add(Me.cboWaehrungDB)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText3_5)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText3_6)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText3_7)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText3_8)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoSoll5)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragHaben5)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoSoll6)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragHaben6)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragHaben7)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragHaben8)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragSoll7)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoSoll8)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragSoll8)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoSoll7)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragSoll6)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoHaben8)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragSoll5)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoHaben7)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoHaben5)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoHaben6)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label60)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label37)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label61)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label38)
        Me.pagDoppelbuchungen.Controls.Add(Me.LblSummenDarstellenDoppelbuchung)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label39)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText2)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label40)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText1)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label41)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText3_1)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label42)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText3_2)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label43)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText3_3)
        Me.pagDoppelbuchungen.Controls.Add(Me.Label44)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtZusatzText3_4)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoSoll1)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragHaben1)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoSoll2)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragHaben2)
        Me.pagDoppelbuchungen.Controls.Add(Me.dtpDoppelbuchungen)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragHaben3)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBelegDB)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragHaben4)
        Me.pagDoppelbuchungen.Controls.Add(Me.btnNummerDoppelbuchung)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragSoll3)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoSoll4)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragSoll4)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoSoll3)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragSoll2)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoHaben4)
        Me.pagDoppelbuchungen.Controls.Add(Me.txtBetragSoll1)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoHaben3)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoHaben1)
        Me.pagDoppelbuchungen.Controls.Add(Me.cbKontoHaben2)
        Me.pagDoppelbuchungen.Name = "pagDoppelbuchungen"
        '
        'PicSummenFalschDoppelbuchung
        '
        Me.PicSummenFalschDoppelbuchung.Image = Global.FIMAN.My.Resources.Resources.Vista_Schild2
        resources.ApplyResources(Me.PicSummenFalschDoppelbuchung, "PicSummenFalschDoppelbuchung")
        Me.PicSummenFalschDoppelbuchung.Name = "PicSummenFalschDoppelbuchung"
        Me.PicSummenFalschDoppelbuchung.TabStop = False
        '
        'panOpDoppelbuchung
        '
        Me.panOpDoppelbuchung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panOpDoppelbuchung.Controls.Add(Me.Label6)
        Me.panOpDoppelbuchung.Controls.Add(Me.CbTerminBuchenDoppelbuchung)
        Me.panOpDoppelbuchung.Controls.Add(Me.DtpOpDatumDoppelbuchung)
        Me.panOpDoppelbuchung.Controls.Add(Me.Label11)
        Me.panOpDoppelbuchung.Controls.Add(Me.TxtAdresseSchluesselDoppelbuchung)
        Me.panOpDoppelbuchung.Controls.Add(Me.BtnAdresseDoppelbuchung)
        Me.panOpDoppelbuchung.Controls.Add(Me.Label13)
        resources.ApplyResources(Me.panOpDoppelbuchung, "panOpDoppelbuchung")
        Me.panOpDoppelbuchung.Name = "panOpDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.panOpDoppelbuchung, CType(resources.GetObject("panOpDoppelbuchung.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'CbTerminBuchenDoppelbuchung
        '
        resources.ApplyResources(Me.CbTerminBuchenDoppelbuchung, "CbTerminBuchenDoppelbuchung")
        Me.CbTerminBuchenDoppelbuchung.Name = "CbTerminBuchenDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.CbTerminBuchenDoppelbuchung, CType(resources.GetObject("CbTerminBuchenDoppelbuchung.ShowHelp"), Boolean))
        Me.CbTerminBuchenDoppelbuchung.UseVisualStyleBackColor = True
        '
        'DtpOpDatumDoppelbuchung
        '
        Me.DtpOpDatumDoppelbuchung.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.DtpOpDatumDoppelbuchung, "DtpOpDatumDoppelbuchung")
        Me.DtpOpDatumDoppelbuchung.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpOpDatumDoppelbuchung.Name = "DtpOpDatumDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.DtpOpDatumDoppelbuchung, CType(resources.GetObject("DtpOpDatumDoppelbuchung.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluesselDoppelbuchung
        '
        Me.TxtAdresseSchluesselDoppelbuchung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluesselDoppelbuchung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAdresseSchluesselDoppelbuchung, "TxtAdresseSchluesselDoppelbuchung")
        Me.TxtAdresseSchluesselDoppelbuchung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAdresseSchluesselDoppelbuchung.Name = "TxtAdresseSchluesselDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluesselDoppelbuchung, CType(resources.GetObject("TxtAdresseSchluesselDoppelbuchung.ShowHelp"), Boolean))
        '
        'BtnAdresseDoppelbuchung
        '
        Me.BtnAdresseDoppelbuchung.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresseDoppelbuchung.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BtnAdresseDoppelbuchung.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        resources.ApplyResources(Me.BtnAdresseDoppelbuchung, "BtnAdresseDoppelbuchung")
        Me.BtnAdresseDoppelbuchung.Name = "BtnAdresseDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresseDoppelbuchung, CType(resources.GetObject("BtnAdresseDoppelbuchung.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'cboWaehrungDB
        '
        Me.cboWaehrungDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrungDB, "cboWaehrungDB")
        Me.cboWaehrungDB.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungDB.FormattingEnabled = True
        Me.cboWaehrungDB.Name = "cboWaehrungDB"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungDB, CType(resources.GetObject("cboWaehrungDB.ShowHelp"), Boolean))
        '
        'txtZusatzText3_5
        '
        Me.txtZusatzText3_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText3_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText3_5, "txtZusatzText3_5")
        Me.txtZusatzText3_5.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText3_5.Name = "txtZusatzText3_5"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText3_5, CType(resources.GetObject("txtZusatzText3_5.ShowHelp"), Boolean))
        '
        'txtZusatzText3_6
        '
        Me.txtZusatzText3_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText3_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText3_6, "txtZusatzText3_6")
        Me.txtZusatzText3_6.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText3_6.Name = "txtZusatzText3_6"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText3_6, CType(resources.GetObject("txtZusatzText3_6.ShowHelp"), Boolean))
        '
        'txtZusatzText3_7
        '
        Me.txtZusatzText3_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText3_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText3_7, "txtZusatzText3_7")
        Me.txtZusatzText3_7.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText3_7.Name = "txtZusatzText3_7"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText3_7, CType(resources.GetObject("txtZusatzText3_7.ShowHelp"), Boolean))
        '
        'txtZusatzText3_8
        '
        Me.txtZusatzText3_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText3_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText3_8, "txtZusatzText3_8")
        Me.txtZusatzText3_8.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText3_8.Name = "txtZusatzText3_8"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText3_8, CType(resources.GetObject("txtZusatzText3_8.ShowHelp"), Boolean))
        '
        'cbKontoSoll5
        '
        Me.cbKontoSoll5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoSoll5, "cbKontoSoll5")
        Me.cbKontoSoll5.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoSoll5.FormattingEnabled = True
        Me.cbKontoSoll5.Name = "cbKontoSoll5"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoSoll5, CType(resources.GetObject("cbKontoSoll5.ShowHelp"), Boolean))
        '
        'txtBetragHaben5
        '
        Me.txtBetragHaben5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragHaben5, "txtBetragHaben5")
        Me.txtBetragHaben5.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragHaben5.Name = "txtBetragHaben5"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben5, CType(resources.GetObject("txtBetragHaben5.ShowHelp"), Boolean))
        '
        'cbKontoSoll6
        '
        Me.cbKontoSoll6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoSoll6, "cbKontoSoll6")
        Me.cbKontoSoll6.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoSoll6.FormattingEnabled = True
        Me.cbKontoSoll6.Name = "cbKontoSoll6"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoSoll6, CType(resources.GetObject("cbKontoSoll6.ShowHelp"), Boolean))
        '
        'txtBetragHaben6
        '
        Me.txtBetragHaben6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragHaben6, "txtBetragHaben6")
        Me.txtBetragHaben6.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragHaben6.Name = "txtBetragHaben6"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben6, CType(resources.GetObject("txtBetragHaben6.ShowHelp"), Boolean))
        '
        'txtBetragHaben7
        '
        Me.txtBetragHaben7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragHaben7, "txtBetragHaben7")
        Me.txtBetragHaben7.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragHaben7.Name = "txtBetragHaben7"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben7, CType(resources.GetObject("txtBetragHaben7.ShowHelp"), Boolean))
        '
        'txtBetragHaben8
        '
        Me.txtBetragHaben8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragHaben8, "txtBetragHaben8")
        Me.txtBetragHaben8.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragHaben8.Name = "txtBetragHaben8"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben8, CType(resources.GetObject("txtBetragHaben8.ShowHelp"), Boolean))
        '
        'txtBetragSoll7
        '
        Me.txtBetragSoll7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragSoll7, "txtBetragSoll7")
        Me.txtBetragSoll7.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragSoll7.Name = "txtBetragSoll7"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll7, CType(resources.GetObject("txtBetragSoll7.ShowHelp"), Boolean))
        '
        'cbKontoSoll8
        '
        Me.cbKontoSoll8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoSoll8, "cbKontoSoll8")
        Me.cbKontoSoll8.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoSoll8.FormattingEnabled = True
        Me.cbKontoSoll8.Name = "cbKontoSoll8"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoSoll8, CType(resources.GetObject("cbKontoSoll8.ShowHelp"), Boolean))
        '
        'txtBetragSoll8
        '
        Me.txtBetragSoll8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragSoll8, "txtBetragSoll8")
        Me.txtBetragSoll8.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragSoll8.Name = "txtBetragSoll8"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll8, CType(resources.GetObject("txtBetragSoll8.ShowHelp"), Boolean))
        '
        'cbKontoSoll7
        '
        Me.cbKontoSoll7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoSoll7, "cbKontoSoll7")
        Me.cbKontoSoll7.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoSoll7.FormattingEnabled = True
        Me.cbKontoSoll7.Name = "cbKontoSoll7"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoSoll7, CType(resources.GetObject("cbKontoSoll7.ShowHelp"), Boolean))
        '
        'txtBetragSoll6
        '
        Me.txtBetragSoll6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragSoll6, "txtBetragSoll6")
        Me.txtBetragSoll6.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragSoll6.Name = "txtBetragSoll6"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll6, CType(resources.GetObject("txtBetragSoll6.ShowHelp"), Boolean))
        '
        'cbKontoHaben8
        '
        Me.cbKontoHaben8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoHaben8, "cbKontoHaben8")
        Me.cbKontoHaben8.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoHaben8.FormattingEnabled = True
        Me.cbKontoHaben8.Name = "cbKontoHaben8"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoHaben8, CType(resources.GetObject("cbKontoHaben8.ShowHelp"), Boolean))
        '
        'txtBetragSoll5
        '
        Me.txtBetragSoll5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragSoll5, "txtBetragSoll5")
        Me.txtBetragSoll5.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragSoll5.Name = "txtBetragSoll5"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll5, CType(resources.GetObject("txtBetragSoll5.ShowHelp"), Boolean))
        '
        'cbKontoHaben7
        '
        Me.cbKontoHaben7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoHaben7, "cbKontoHaben7")
        Me.cbKontoHaben7.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoHaben7.FormattingEnabled = True
        Me.cbKontoHaben7.Name = "cbKontoHaben7"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoHaben7, CType(resources.GetObject("cbKontoHaben7.ShowHelp"), Boolean))
        '
        'cbKontoHaben5
        '
        Me.cbKontoHaben5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoHaben5, "cbKontoHaben5")
        Me.cbKontoHaben5.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoHaben5.FormattingEnabled = True
        Me.cbKontoHaben5.Name = "cbKontoHaben5"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoHaben5, CType(resources.GetObject("cbKontoHaben5.ShowHelp"), Boolean))
        '
        'cbKontoHaben6
        '
        Me.cbKontoHaben6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoHaben6, "cbKontoHaben6")
        Me.cbKontoHaben6.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoHaben6.FormattingEnabled = True
        Me.cbKontoHaben6.Name = "cbKontoHaben6"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoHaben6, CType(resources.GetObject("cbKontoHaben6.ShowHelp"), Boolean))
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"), Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'LblSummenDarstellenDoppelbuchung
        '
        resources.ApplyResources(Me.LblSummenDarstellenDoppelbuchung, "LblSummenDarstellenDoppelbuchung")
        Me.LblSummenDarstellenDoppelbuchung.BackColor = System.Drawing.Color.Transparent
        Me.LblSummenDarstellenDoppelbuchung.ForeColor = System.Drawing.Color.White
        Me.LblSummenDarstellenDoppelbuchung.Name = "LblSummenDarstellenDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.LblSummenDarstellenDoppelbuchung, CType(resources.GetObject("LblSummenDarstellenDoppelbuchung.ShowHelp"), Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'txtZusatzText2
        '
        Me.txtZusatzText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText2, "txtZusatzText2")
        Me.txtZusatzText2.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText2.Name = "txtZusatzText2"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText2, CType(resources.GetObject("txtZusatzText2.ShowHelp"), Boolean))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'txtZusatzText1
        '
        Me.txtZusatzText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText1, "txtZusatzText1")
        Me.txtZusatzText1.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText1.Name = "txtZusatzText1"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText1, CType(resources.GetObject("txtZusatzText1.ShowHelp"), Boolean))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'txtZusatzText3_1
        '
        Me.txtZusatzText3_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText3_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText3_1, "txtZusatzText3_1")
        Me.txtZusatzText3_1.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText3_1.Name = "txtZusatzText3_1"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText3_1, CType(resources.GetObject("txtZusatzText3_1.ShowHelp"), Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'txtZusatzText3_2
        '
        Me.txtZusatzText3_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText3_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText3_2, "txtZusatzText3_2")
        Me.txtZusatzText3_2.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText3_2.Name = "txtZusatzText3_2"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText3_2, CType(resources.GetObject("txtZusatzText3_2.ShowHelp"), Boolean))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        '
        'txtZusatzText3_3
        '
        Me.txtZusatzText3_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText3_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText3_3, "txtZusatzText3_3")
        Me.txtZusatzText3_3.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText3_3.Name = "txtZusatzText3_3"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText3_3, CType(resources.GetObject("txtZusatzText3_3.ShowHelp"), Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'txtZusatzText3_4
        '
        Me.txtZusatzText3_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZusatzText3_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZusatzText3_4, "txtZusatzText3_4")
        Me.txtZusatzText3_4.ForeColor = System.Drawing.Color.Yellow
        Me.txtZusatzText3_4.Name = "txtZusatzText3_4"
        Me.HelpProvider1.SetShowHelp(Me.txtZusatzText3_4, CType(resources.GetObject("txtZusatzText3_4.ShowHelp"), Boolean))
        '
        'cbKontoSoll1
        '
        Me.cbKontoSoll1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoSoll1, "cbKontoSoll1")
        Me.cbKontoSoll1.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoSoll1.FormattingEnabled = True
        Me.cbKontoSoll1.Name = "cbKontoSoll1"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoSoll1, CType(resources.GetObject("cbKontoSoll1.ShowHelp"), Boolean))
        '
        'txtBetragHaben1
        '
        Me.txtBetragHaben1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragHaben1, "txtBetragHaben1")
        Me.txtBetragHaben1.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragHaben1.Name = "txtBetragHaben1"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben1, CType(resources.GetObject("txtBetragHaben1.ShowHelp"), Boolean))
        '
        'cbKontoSoll2
        '
        Me.cbKontoSoll2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoSoll2, "cbKontoSoll2")
        Me.cbKontoSoll2.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoSoll2.FormattingEnabled = True
        Me.cbKontoSoll2.Name = "cbKontoSoll2"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoSoll2, CType(resources.GetObject("cbKontoSoll2.ShowHelp"), Boolean))
        '
        'txtBetragHaben2
        '
        Me.txtBetragHaben2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragHaben2, "txtBetragHaben2")
        Me.txtBetragHaben2.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragHaben2.Name = "txtBetragHaben2"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben2, CType(resources.GetObject("txtBetragHaben2.ShowHelp"), Boolean))
        '
        'dtpDoppelbuchungen
        '
        resources.ApplyResources(Me.dtpDoppelbuchungen, "dtpDoppelbuchungen")
        Me.dtpDoppelbuchungen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDoppelbuchungen.CustomFormat = "dd.MM"
        Me.dtpDoppelbuchungen.CalendarFont = New System.Drawing.Font("Arial", 8.25!)
        Me.dtpDoppelbuchungen.Name = "dtpDoppelbuchungen"
        Me.HelpProvider1.SetShowHelp(Me.dtpDoppelbuchungen, CType(resources.GetObject("dtpDoppelbuchungen.ShowHelp"), Boolean))
        '
        'txtBetragHaben3
        '
        Me.txtBetragHaben3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragHaben3, "txtBetragHaben3")
        Me.txtBetragHaben3.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragHaben3.Name = "txtBetragHaben3"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben3, CType(resources.GetObject("txtBetragHaben3.ShowHelp"), Boolean))
        '
        'txtBelegDB
        '
        Me.txtBelegDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBelegDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBelegDB, "txtBelegDB")
        Me.txtBelegDB.ForeColor = System.Drawing.Color.Yellow
        Me.txtBelegDB.Name = "txtBelegDB"
        Me.HelpProvider1.SetShowHelp(Me.txtBelegDB, CType(resources.GetObject("txtBelegDB.ShowHelp"), Boolean))
        '
        'txtBetragHaben4
        '
        Me.txtBetragHaben4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragHaben4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragHaben4, "txtBetragHaben4")
        Me.txtBetragHaben4.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragHaben4.Name = "txtBetragHaben4"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragHaben4, CType(resources.GetObject("txtBetragHaben4.ShowHelp"), Boolean))
        '
        'btnNummerDoppelbuchung
        '
        Me.btnNummerDoppelbuchung.BackColor = System.Drawing.Color.Transparent
        Me.btnNummerDoppelbuchung.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.btnNummerDoppelbuchung, "btnNummerDoppelbuchung")
        Me.btnNummerDoppelbuchung.Name = "btnNummerDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.btnNummerDoppelbuchung, CType(resources.GetObject("btnNummerDoppelbuchung.ShowHelp"), Boolean))
        '
        'txtBetragSoll3
        '
        Me.txtBetragSoll3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragSoll3, "txtBetragSoll3")
        Me.txtBetragSoll3.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragSoll3.Name = "txtBetragSoll3"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll3, CType(resources.GetObject("txtBetragSoll3.ShowHelp"), Boolean))
        '
        'cbKontoSoll4
        '
        Me.cbKontoSoll4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoSoll4, "cbKontoSoll4")
        Me.cbKontoSoll4.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoSoll4.FormattingEnabled = True
        Me.cbKontoSoll4.Name = "cbKontoSoll4"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoSoll4, CType(resources.GetObject("cbKontoSoll4.ShowHelp"), Boolean))
        '
        'txtBetragSoll4
        '
        Me.txtBetragSoll4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragSoll4, "txtBetragSoll4")
        Me.txtBetragSoll4.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragSoll4.Name = "txtBetragSoll4"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll4, CType(resources.GetObject("txtBetragSoll4.ShowHelp"), Boolean))
        '
        'cbKontoSoll3
        '
        Me.cbKontoSoll3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoSoll3, "cbKontoSoll3")
        Me.cbKontoSoll3.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoSoll3.FormattingEnabled = True
        Me.cbKontoSoll3.Name = "cbKontoSoll3"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoSoll3, CType(resources.GetObject("cbKontoSoll3.ShowHelp"), Boolean))
        '
        'txtBetragSoll2
        '
        Me.txtBetragSoll2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragSoll2, "txtBetragSoll2")
        Me.txtBetragSoll2.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragSoll2.Name = "txtBetragSoll2"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll2, CType(resources.GetObject("txtBetragSoll2.ShowHelp"), Boolean))
        '
        'cbKontoHaben4
        '
        Me.cbKontoHaben4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoHaben4, "cbKontoHaben4")
        Me.cbKontoHaben4.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoHaben4.FormattingEnabled = True
        Me.cbKontoHaben4.Name = "cbKontoHaben4"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoHaben4, CType(resources.GetObject("cbKontoHaben4.ShowHelp"), Boolean))
        '
        'txtBetragSoll1
        '
        Me.txtBetragSoll1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetragSoll1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetragSoll1, "txtBetragSoll1")
        Me.txtBetragSoll1.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetragSoll1.Name = "txtBetragSoll1"
        Me.HelpProvider1.SetShowHelp(Me.txtBetragSoll1, CType(resources.GetObject("txtBetragSoll1.ShowHelp"), Boolean))
        '
        'cbKontoHaben3
        '
        Me.cbKontoHaben3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoHaben3, "cbKontoHaben3")
        Me.cbKontoHaben3.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoHaben3.FormattingEnabled = True
        Me.cbKontoHaben3.Name = "cbKontoHaben3"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoHaben3, CType(resources.GetObject("cbKontoHaben3.ShowHelp"), Boolean))
        '
        'cbKontoHaben1
        '
        Me.cbKontoHaben1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoHaben1, "cbKontoHaben1")
        Me.cbKontoHaben1.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoHaben1.FormattingEnabled = True
        Me.cbKontoHaben1.Name = "cbKontoHaben1"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoHaben1, CType(resources.GetObject("cbKontoHaben1.ShowHelp"), Boolean))
        '
        'cbKontoHaben2
        '
        Me.cbKontoHaben2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cbKontoHaben2, "cbKontoHaben2")
        Me.cbKontoHaben2.ForeColor = System.Drawing.Color.Yellow
        Me.cbKontoHaben2.FormattingEnabled = True
        Me.cbKontoHaben2.Name = "cbKontoHaben2"
        Me.HelpProvider1.SetShowHelp(Me.cbKontoHaben2, CType(resources.GetObject("cbKontoHaben2.ShowHelp"), Boolean))
        '
        'panUeberweisung
        '
        Me.panUeberweisung.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panUeberweisung.Controls.Add(Me.ToolStrip2)
        Me.panUeberweisung.Controls.Add(Me.Check3)
        Me.panUeberweisung.Controls.Add(Me.Check2)
        Me.panUeberweisung.Controls.Add(Me.DTPicker1)
        Me.panUeberweisung.Controls.Add(Me.Combo3)
        Me.panUeberweisung.Controls.Add(Me.Combo1)
        Me.panUeberweisung.Controls.Add(Me.Label57)
        Me.panUeberweisung.Controls.Add(Me.Label56)
        Me.panUeberweisung.Controls.Add(Me.Label55)
        Me.panUeberweisung.Controls.Add(Me.Label54)
        Me.panUeberweisung.Controls.Add(Me.Label53)
        Me.panUeberweisung.Controls.Add(Me.Label52)
        Me.panUeberweisung.Controls.Add(Me.Label51)
        Me.panUeberweisung.Controls.Add(Me.Label50)
        Me.panUeberweisung.Controls.Add(Me.Text20)
        Me.panUeberweisung.Controls.Add(Me.Text21)
        Me.panUeberweisung.Controls.Add(Me.Text17)
        Me.panUeberweisung.Controls.Add(Me.Text18)
        Me.panUeberweisung.Controls.Add(Me.Text19)
        Me.panUeberweisung.Controls.Add(Me.Text16)
        resources.ApplyResources(Me.panUeberweisung, "panUeberweisung")
        Me.panUeberweisung.Name = "panUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.panUeberweisung, CType(resources.GetObject("panUeberweisung.ShowHelp"), Boolean))
        '
        'ToolStrip2
        '
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5, Me.ToolStripButton6})
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.HelpProvider1.SetShowHelp(Me.ToolStrip2, CType(resources.GetObject("ToolStrip2.ShowHelp"), Boolean))
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = Global.FIMAN.My.Resources.Resources._16links
        resources.ApplyResources(Me.ToolStripButton5, "ToolStripButton5")
        Me.ToolStripButton5.Name = "ToolStripButton5"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = Global.FIMAN.My.Resources.Resources._16buchen
        resources.ApplyResources(Me.ToolStripButton6, "ToolStripButton6")
        Me.ToolStripButton6.Name = "ToolStripButton6"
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
        'DTPicker1
        '
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTPicker1, "DTPicker1")
        Me.DTPicker1.Name = "DTPicker1"
        Me.HelpProvider1.SetShowHelp(Me.DTPicker1, CType(resources.GetObject("DTPicker1.ShowHelp"), Boolean))
        '
        'Combo3
        '
        Me.Combo3.FormattingEnabled = True
        resources.ApplyResources(Me.Combo3, "Combo3")
        Me.Combo3.Name = "Combo3"
        Me.HelpProvider1.SetShowHelp(Me.Combo3, CType(resources.GetObject("Combo3.ShowHelp"), Boolean))
        '
        'Combo1
        '
        Me.Combo1.FormattingEnabled = True
        resources.ApplyResources(Me.Combo1, "Combo1")
        Me.Combo1.Name = "Combo1"
        Me.HelpProvider1.SetShowHelp(Me.Combo1, CType(resources.GetObject("Combo1.ShowHelp"), Boolean))
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"), Boolean))
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"), Boolean))
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"), Boolean))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"), Boolean))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"), Boolean))
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"), Boolean))
        '
        'Text20
        '
        resources.ApplyResources(Me.Text20, "Text20")
        Me.Text20.Name = "Text20"
        Me.HelpProvider1.SetShowHelp(Me.Text20, CType(resources.GetObject("Text20.ShowHelp"), Boolean))
        '
        'Text21
        '
        resources.ApplyResources(Me.Text21, "Text21")
        Me.Text21.Name = "Text21"
        Me.HelpProvider1.SetShowHelp(Me.Text21, CType(resources.GetObject("Text21.ShowHelp"), Boolean))
        '
        'Text17
        '
        resources.ApplyResources(Me.Text17, "Text17")
        Me.Text17.Name = "Text17"
        Me.HelpProvider1.SetShowHelp(Me.Text17, CType(resources.GetObject("Text17.ShowHelp"), Boolean))
        '
        'Text18
        '
        resources.ApplyResources(Me.Text18, "Text18")
        Me.Text18.Name = "Text18"
        Me.HelpProvider1.SetShowHelp(Me.Text18, CType(resources.GetObject("Text18.ShowHelp"), Boolean))
        '
        'Text19
        '
        resources.ApplyResources(Me.Text19, "Text19")
        Me.Text19.Name = "Text19"
        Me.HelpProvider1.SetShowHelp(Me.Text19, CType(resources.GetObject("Text19.ShowHelp"), Boolean))
        '
        'Text16
        '
        resources.ApplyResources(Me.Text16, "Text16")
        Me.Text16.Name = "Text16"
        Me.HelpProvider1.SetShowHelp(Me.Text16, CType(resources.GetObject("Text16.ShowHelp"), Boolean))
        '
        'panBuchung
        '
        resources.ApplyResources(Me.panBuchung, "panBuchung")
        Me.panBuchung.BackColor = System.Drawing.Color.Transparent
        Me.panBuchung.Controls.Add(Me.lblDBZusatzText3_8)
        Me.panBuchung.Controls.Add(Me.lblDBBetragHaben8)
        Me.panBuchung.Controls.Add(Me.lblDBKontoHaben8)
        Me.panBuchung.Controls.Add(Me.lblDBBetragSoll8)
        Me.panBuchung.Controls.Add(Me.lblDBKontoSoll8)
        Me.panBuchung.Controls.Add(Me.lblDBZusatzText3_7)
        Me.panBuchung.Controls.Add(Me.lblDBBetragHaben7)
        Me.panBuchung.Controls.Add(Me.lblDBKontoHaben7)
        Me.panBuchung.Controls.Add(Me.lblDBBetragSoll7)
        Me.panBuchung.Controls.Add(Me.lblDBKontoSoll7)
        Me.panBuchung.Controls.Add(Me.lblDBZusatzText3_6)
        Me.panBuchung.Controls.Add(Me.lblDBBetragHaben6)
        Me.panBuchung.Controls.Add(Me.lblDBKontoHaben6)
        Me.panBuchung.Controls.Add(Me.lblDBBetragSoll6)
        Me.panBuchung.Controls.Add(Me.lblDBKontoSoll6)
        Me.panBuchung.Controls.Add(Me.lblDBZusatzText3_5)
        Me.panBuchung.Controls.Add(Me.lblDBBetragHaben5)
        Me.panBuchung.Controls.Add(Me.lblDBKontoHaben5)
        Me.panBuchung.Controls.Add(Me.lblDBBetragSoll5)
        Me.panBuchung.Controls.Add(Me.lblDBKontoSoll5)
        Me.panBuchung.Controls.Add(Me.Label58)
        Me.panBuchung.Controls.Add(Me.Label59)
        Me.panBuchung.Controls.Add(Me.lblDBZusatzText3_4)
        Me.panBuchung.Controls.Add(Me.lblDBBetragHaben4)
        Me.panBuchung.Controls.Add(Me.Check1)
        Me.panBuchung.Controls.Add(Me.lblDBKontoHaben4)
        Me.panBuchung.Controls.Add(Me.lblDBBetragSoll4)
        Me.panBuchung.Controls.Add(Me.lblDBKontoSoll4)
        Me.panBuchung.Controls.Add(Me.lblDBZusatzText3_3)
        Me.panBuchung.Controls.Add(Me.lblDBBetragHaben3)
        Me.panBuchung.Controls.Add(Me.lblDBKontoHaben3)
        Me.panBuchung.Controls.Add(Me.lblDBBetragSoll3)
        Me.panBuchung.Controls.Add(Me.lblDBKontoSoll3)
        Me.panBuchung.Controls.Add(Me.lblDBZusatzText3_2)
        Me.panBuchung.Controls.Add(Me.lblDBBetragHaben2)
        Me.panBuchung.Controls.Add(Me.lblDBKontoHaben2)
        Me.panBuchung.Controls.Add(Me.lblDBBetragSoll2)
        Me.panBuchung.Controls.Add(Me.lblDBKontoSoll2)
        Me.panBuchung.Controls.Add(Me.lblDBZusatzText3_1)
        Me.panBuchung.Controls.Add(Me.lblDBBetragHaben1)
        Me.panBuchung.Controls.Add(Me.lblDBKontoHaben1)
        Me.panBuchung.Controls.Add(Me.lblDBBetragSoll1)
        Me.panBuchung.Controls.Add(Me.lblDBKontoSoll1)
        Me.panBuchung.Controls.Add(Me.lblDBDatum)
        Me.panBuchung.Controls.Add(Me.lblDBBeleg)
        Me.panBuchung.Controls.Add(Me.lblDBTextSoll1)
        Me.panBuchung.Controls.Add(Me.lblDBTextBetragSoll1)
        Me.panBuchung.Controls.Add(Me.lblDBTextHaben1)
        Me.panBuchung.Controls.Add(Me.lblDBTextBetragHaben1)
        Me.panBuchung.Controls.Add(Me.lblDBTextSoll2)
        Me.panBuchung.Controls.Add(Me.lblDBTextBetragSoll2)
        Me.panBuchung.Controls.Add(Me.lblDBTextHaben2)
        Me.panBuchung.Controls.Add(Me.lblDBTextBetragHaben2)
        Me.panBuchung.Controls.Add(Me.lblDBTextSoll3)
        Me.panBuchung.Controls.Add(Me.lblDBTextBetragSoll3)
        Me.panBuchung.Controls.Add(Me.lblDBTextHaben3)
        Me.panBuchung.Controls.Add(Me.lblDBTextBetragHaben3)
        Me.panBuchung.Controls.Add(Me.lblDBTextSoll4)
        Me.panBuchung.Controls.Add(Me.lblDBTextBetragSoll4)
        Me.panBuchung.Controls.Add(Me.lblDBTextHaben4)
        Me.panBuchung.Controls.Add(Me.lblDBTextBetragHaben4)
        Me.panBuchung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panBuchung.Name = "panBuchung"
        Me.HelpProvider1.SetShowHelp(Me.panBuchung, CType(resources.GetObject("panBuchung.ShowHelp"), Boolean))
        '
        'lblDBZusatzText3_8
        '
        Me.lblDBZusatzText3_8.BackColor = System.Drawing.Color.Transparent
        Me.lblDBZusatzText3_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBZusatzText3_8, "lblDBZusatzText3_8")
        Me.lblDBZusatzText3_8.Name = "lblDBZusatzText3_8"
        Me.HelpProvider1.SetShowHelp(Me.lblDBZusatzText3_8, CType(resources.GetObject("lblDBZusatzText3_8.ShowHelp"), Boolean))
        '
        'lblDBBetragHaben8
        '
        Me.lblDBBetragHaben8.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragHaben8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragHaben8, "lblDBBetragHaben8")
        Me.lblDBBetragHaben8.Name = "lblDBBetragHaben8"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragHaben8, CType(resources.GetObject("lblDBBetragHaben8.ShowHelp"), Boolean))
        '
        'lblDBKontoHaben8
        '
        Me.lblDBKontoHaben8.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoHaben8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoHaben8, "lblDBKontoHaben8")
        Me.lblDBKontoHaben8.Name = "lblDBKontoHaben8"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoHaben8, CType(resources.GetObject("lblDBKontoHaben8.ShowHelp"), Boolean))
        '
        'lblDBBetragSoll8
        '
        Me.lblDBBetragSoll8.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragSoll8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragSoll8, "lblDBBetragSoll8")
        Me.lblDBBetragSoll8.Name = "lblDBBetragSoll8"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragSoll8, CType(resources.GetObject("lblDBBetragSoll8.ShowHelp"), Boolean))
        '
        'lblDBKontoSoll8
        '
        Me.lblDBKontoSoll8.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoSoll8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoSoll8, "lblDBKontoSoll8")
        Me.lblDBKontoSoll8.Name = "lblDBKontoSoll8"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoSoll8, CType(resources.GetObject("lblDBKontoSoll8.ShowHelp"), Boolean))
        '
        'lblDBZusatzText3_7
        '
        Me.lblDBZusatzText3_7.BackColor = System.Drawing.Color.Transparent
        Me.lblDBZusatzText3_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBZusatzText3_7, "lblDBZusatzText3_7")
        Me.lblDBZusatzText3_7.Name = "lblDBZusatzText3_7"
        Me.HelpProvider1.SetShowHelp(Me.lblDBZusatzText3_7, CType(resources.GetObject("lblDBZusatzText3_7.ShowHelp"), Boolean))
        '
        'lblDBBetragHaben7
        '
        Me.lblDBBetragHaben7.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragHaben7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragHaben7, "lblDBBetragHaben7")
        Me.lblDBBetragHaben7.Name = "lblDBBetragHaben7"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragHaben7, CType(resources.GetObject("lblDBBetragHaben7.ShowHelp"), Boolean))
        '
        'lblDBKontoHaben7
        '
        Me.lblDBKontoHaben7.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoHaben7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoHaben7, "lblDBKontoHaben7")
        Me.lblDBKontoHaben7.Name = "lblDBKontoHaben7"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoHaben7, CType(resources.GetObject("lblDBKontoHaben7.ShowHelp"), Boolean))
        '
        'lblDBBetragSoll7
        '
        Me.lblDBBetragSoll7.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragSoll7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragSoll7, "lblDBBetragSoll7")
        Me.lblDBBetragSoll7.Name = "lblDBBetragSoll7"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragSoll7, CType(resources.GetObject("lblDBBetragSoll7.ShowHelp"), Boolean))
        '
        'lblDBKontoSoll7
        '
        Me.lblDBKontoSoll7.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoSoll7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoSoll7, "lblDBKontoSoll7")
        Me.lblDBKontoSoll7.Name = "lblDBKontoSoll7"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoSoll7, CType(resources.GetObject("lblDBKontoSoll7.ShowHelp"), Boolean))
        '
        'lblDBZusatzText3_6
        '
        Me.lblDBZusatzText3_6.BackColor = System.Drawing.Color.Transparent
        Me.lblDBZusatzText3_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBZusatzText3_6, "lblDBZusatzText3_6")
        Me.lblDBZusatzText3_6.Name = "lblDBZusatzText3_6"
        Me.HelpProvider1.SetShowHelp(Me.lblDBZusatzText3_6, CType(resources.GetObject("lblDBZusatzText3_6.ShowHelp"), Boolean))
        '
        'lblDBBetragHaben6
        '
        Me.lblDBBetragHaben6.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragHaben6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragHaben6, "lblDBBetragHaben6")
        Me.lblDBBetragHaben6.Name = "lblDBBetragHaben6"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragHaben6, CType(resources.GetObject("lblDBBetragHaben6.ShowHelp"), Boolean))
        '
        'lblDBKontoHaben6
        '
        Me.lblDBKontoHaben6.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoHaben6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoHaben6, "lblDBKontoHaben6")
        Me.lblDBKontoHaben6.Name = "lblDBKontoHaben6"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoHaben6, CType(resources.GetObject("lblDBKontoHaben6.ShowHelp"), Boolean))
        '
        'lblDBBetragSoll6
        '
        Me.lblDBBetragSoll6.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragSoll6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragSoll6, "lblDBBetragSoll6")
        Me.lblDBBetragSoll6.Name = "lblDBBetragSoll6"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragSoll6, CType(resources.GetObject("lblDBBetragSoll6.ShowHelp"), Boolean))
        '
        'lblDBKontoSoll6
        '
        Me.lblDBKontoSoll6.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoSoll6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoSoll6, "lblDBKontoSoll6")
        Me.lblDBKontoSoll6.Name = "lblDBKontoSoll6"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoSoll6, CType(resources.GetObject("lblDBKontoSoll6.ShowHelp"), Boolean))
        '
        'lblDBZusatzText3_5
        '
        Me.lblDBZusatzText3_5.BackColor = System.Drawing.Color.Transparent
        Me.lblDBZusatzText3_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBZusatzText3_5, "lblDBZusatzText3_5")
        Me.lblDBZusatzText3_5.Name = "lblDBZusatzText3_5"
        Me.HelpProvider1.SetShowHelp(Me.lblDBZusatzText3_5, CType(resources.GetObject("lblDBZusatzText3_5.ShowHelp"), Boolean))
        '
        'lblDBBetragHaben5
        '
        Me.lblDBBetragHaben5.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragHaben5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragHaben5, "lblDBBetragHaben5")
        Me.lblDBBetragHaben5.Name = "lblDBBetragHaben5"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragHaben5, CType(resources.GetObject("lblDBBetragHaben5.ShowHelp"), Boolean))
        '
        'lblDBKontoHaben5
        '
        Me.lblDBKontoHaben5.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoHaben5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoHaben5, "lblDBKontoHaben5")
        Me.lblDBKontoHaben5.Name = "lblDBKontoHaben5"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoHaben5, CType(resources.GetObject("lblDBKontoHaben5.ShowHelp"), Boolean))
        '
        'lblDBBetragSoll5
        '
        Me.lblDBBetragSoll5.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragSoll5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragSoll5, "lblDBBetragSoll5")
        Me.lblDBBetragSoll5.Name = "lblDBBetragSoll5"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragSoll5, CType(resources.GetObject("lblDBBetragSoll5.ShowHelp"), Boolean))
        '
        'lblDBKontoSoll5
        '
        Me.lblDBKontoSoll5.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoSoll5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoSoll5, "lblDBKontoSoll5")
        Me.lblDBKontoSoll5.Name = "lblDBKontoSoll5"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoSoll5, CType(resources.GetObject("lblDBKontoSoll5.ShowHelp"), Boolean))
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"), Boolean))
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        Me.HelpProvider1.SetShowHelp(Me.Label59, CType(resources.GetObject("Label59.ShowHelp"), Boolean))
        '
        'lblDBZusatzText3_4
        '
        Me.lblDBZusatzText3_4.BackColor = System.Drawing.Color.Transparent
        Me.lblDBZusatzText3_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBZusatzText3_4, "lblDBZusatzText3_4")
        Me.lblDBZusatzText3_4.Name = "lblDBZusatzText3_4"
        Me.HelpProvider1.SetShowHelp(Me.lblDBZusatzText3_4, CType(resources.GetObject("lblDBZusatzText3_4.ShowHelp"), Boolean))
        '
        'lblDBBetragHaben4
        '
        Me.lblDBBetragHaben4.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragHaben4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragHaben4, "lblDBBetragHaben4")
        Me.lblDBBetragHaben4.Name = "lblDBBetragHaben4"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragHaben4, CType(resources.GetObject("lblDBBetragHaben4.ShowHelp"), Boolean))
        '
        'Check1
        '
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.ForeColor = System.Drawing.Color.White
        Me.Check1.Name = "Check1"
        Me.HelpProvider1.SetShowHelp(Me.Check1, CType(resources.GetObject("Check1.ShowHelp"), Boolean))
        Me.Check1.UseVisualStyleBackColor = False
        '
        'lblDBKontoHaben4
        '
        Me.lblDBKontoHaben4.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoHaben4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoHaben4, "lblDBKontoHaben4")
        Me.lblDBKontoHaben4.Name = "lblDBKontoHaben4"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoHaben4, CType(resources.GetObject("lblDBKontoHaben4.ShowHelp"), Boolean))
        '
        'lblDBBetragSoll4
        '
        Me.lblDBBetragSoll4.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragSoll4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragSoll4, "lblDBBetragSoll4")
        Me.lblDBBetragSoll4.Name = "lblDBBetragSoll4"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragSoll4, CType(resources.GetObject("lblDBBetragSoll4.ShowHelp"), Boolean))
        '
        'lblDBKontoSoll4
        '
        Me.lblDBKontoSoll4.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoSoll4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoSoll4, "lblDBKontoSoll4")
        Me.lblDBKontoSoll4.Name = "lblDBKontoSoll4"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoSoll4, CType(resources.GetObject("lblDBKontoSoll4.ShowHelp"), Boolean))
        '
        'lblDBZusatzText3_3
        '
        Me.lblDBZusatzText3_3.BackColor = System.Drawing.Color.Transparent
        Me.lblDBZusatzText3_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBZusatzText3_3, "lblDBZusatzText3_3")
        Me.lblDBZusatzText3_3.Name = "lblDBZusatzText3_3"
        Me.HelpProvider1.SetShowHelp(Me.lblDBZusatzText3_3, CType(resources.GetObject("lblDBZusatzText3_3.ShowHelp"), Boolean))
        '
        'lblDBBetragHaben3
        '
        Me.lblDBBetragHaben3.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragHaben3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragHaben3, "lblDBBetragHaben3")
        Me.lblDBBetragHaben3.Name = "lblDBBetragHaben3"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragHaben3, CType(resources.GetObject("lblDBBetragHaben3.ShowHelp"), Boolean))
        '
        'lblDBKontoHaben3
        '
        Me.lblDBKontoHaben3.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoHaben3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoHaben3, "lblDBKontoHaben3")
        Me.lblDBKontoHaben3.Name = "lblDBKontoHaben3"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoHaben3, CType(resources.GetObject("lblDBKontoHaben3.ShowHelp"), Boolean))
        '
        'lblDBBetragSoll3
        '
        Me.lblDBBetragSoll3.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragSoll3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragSoll3, "lblDBBetragSoll3")
        Me.lblDBBetragSoll3.Name = "lblDBBetragSoll3"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragSoll3, CType(resources.GetObject("lblDBBetragSoll3.ShowHelp"), Boolean))
        '
        'lblDBKontoSoll3
        '
        Me.lblDBKontoSoll3.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoSoll3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoSoll3, "lblDBKontoSoll3")
        Me.lblDBKontoSoll3.Name = "lblDBKontoSoll3"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoSoll3, CType(resources.GetObject("lblDBKontoSoll3.ShowHelp"), Boolean))
        '
        'lblDBZusatzText3_2
        '
        Me.lblDBZusatzText3_2.BackColor = System.Drawing.Color.Transparent
        Me.lblDBZusatzText3_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBZusatzText3_2, "lblDBZusatzText3_2")
        Me.lblDBZusatzText3_2.Name = "lblDBZusatzText3_2"
        Me.HelpProvider1.SetShowHelp(Me.lblDBZusatzText3_2, CType(resources.GetObject("lblDBZusatzText3_2.ShowHelp"), Boolean))
        '
        'lblDBBetragHaben2
        '
        Me.lblDBBetragHaben2.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragHaben2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragHaben2, "lblDBBetragHaben2")
        Me.lblDBBetragHaben2.Name = "lblDBBetragHaben2"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragHaben2, CType(resources.GetObject("lblDBBetragHaben2.ShowHelp"), Boolean))
        '
        'lblDBKontoHaben2
        '
        Me.lblDBKontoHaben2.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoHaben2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoHaben2, "lblDBKontoHaben2")
        Me.lblDBKontoHaben2.Name = "lblDBKontoHaben2"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoHaben2, CType(resources.GetObject("lblDBKontoHaben2.ShowHelp"), Boolean))
        '
        'lblDBBetragSoll2
        '
        Me.lblDBBetragSoll2.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragSoll2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragSoll2, "lblDBBetragSoll2")
        Me.lblDBBetragSoll2.Name = "lblDBBetragSoll2"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragSoll2, CType(resources.GetObject("lblDBBetragSoll2.ShowHelp"), Boolean))
        '
        'lblDBKontoSoll2
        '
        Me.lblDBKontoSoll2.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoSoll2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoSoll2, "lblDBKontoSoll2")
        Me.lblDBKontoSoll2.Name = "lblDBKontoSoll2"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoSoll2, CType(resources.GetObject("lblDBKontoSoll2.ShowHelp"), Boolean))
        '
        'lblDBZusatzText3_1
        '
        Me.lblDBZusatzText3_1.BackColor = System.Drawing.Color.Transparent
        Me.lblDBZusatzText3_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBZusatzText3_1, "lblDBZusatzText3_1")
        Me.lblDBZusatzText3_1.Name = "lblDBZusatzText3_1"
        Me.HelpProvider1.SetShowHelp(Me.lblDBZusatzText3_1, CType(resources.GetObject("lblDBZusatzText3_1.ShowHelp"), Boolean))
        '
        'lblDBBetragHaben1
        '
        Me.lblDBBetragHaben1.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragHaben1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragHaben1, "lblDBBetragHaben1")
        Me.lblDBBetragHaben1.Name = "lblDBBetragHaben1"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragHaben1, CType(resources.GetObject("lblDBBetragHaben1.ShowHelp"), Boolean))
        '
        'lblDBKontoHaben1
        '
        Me.lblDBKontoHaben1.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoHaben1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoHaben1, "lblDBKontoHaben1")
        Me.lblDBKontoHaben1.Name = "lblDBKontoHaben1"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoHaben1, CType(resources.GetObject("lblDBKontoHaben1.ShowHelp"), Boolean))
        '
        'lblDBBetragSoll1
        '
        Me.lblDBBetragSoll1.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBetragSoll1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBetragSoll1, "lblDBBetragSoll1")
        Me.lblDBBetragSoll1.Name = "lblDBBetragSoll1"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBetragSoll1, CType(resources.GetObject("lblDBBetragSoll1.ShowHelp"), Boolean))
        '
        'lblDBKontoSoll1
        '
        Me.lblDBKontoSoll1.BackColor = System.Drawing.Color.Transparent
        Me.lblDBKontoSoll1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBKontoSoll1, "lblDBKontoSoll1")
        Me.lblDBKontoSoll1.Name = "lblDBKontoSoll1"
        Me.HelpProvider1.SetShowHelp(Me.lblDBKontoSoll1, CType(resources.GetObject("lblDBKontoSoll1.ShowHelp"), Boolean))
        '
        'lblDBDatum
        '
        Me.lblDBDatum.BackColor = System.Drawing.Color.Transparent
        Me.lblDBDatum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBDatum, "lblDBDatum")
        Me.lblDBDatum.Name = "lblDBDatum"
        Me.HelpProvider1.SetShowHelp(Me.lblDBDatum, CType(resources.GetObject("lblDBDatum.ShowHelp"), Boolean))
        '
        'lblDBTextSoll1
        '
        Me.lblDBTextSoll1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextSoll1, "lblDBTextSoll1")
        Me.lblDBTextSoll1.Name = "lblDBTextSoll1"
        '
        'lblDBTextBetragSoll1
        '
        Me.lblDBTextBetragSoll1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextBetragSoll1, "lblDBTextBetragSoll1")
        Me.lblDBTextBetragSoll1.Name = "lblDBTextBetragSoll1"
        '
        'lblDBTextHaben1
        '
        Me.lblDBTextHaben1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextHaben1, "lblDBTextHaben1")
        Me.lblDBTextHaben1.Name = "lblDBTextHaben1"
        '
        'lblDBTextBetragHaben1
        '
        Me.lblDBTextBetragHaben1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextBetragHaben1, "lblDBTextBetragHaben1")
        Me.lblDBTextBetragHaben1.Name = "lblDBTextBetragHaben1"
        '
        'lblDBTextSoll2
        '
        Me.lblDBTextSoll2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextSoll2, "lblDBTextSoll2")
        Me.lblDBTextSoll2.Name = "lblDBTextSoll2"
        '
        'lblDBTextBetragSoll2
        '
        Me.lblDBTextBetragSoll2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextBetragSoll2, "lblDBTextBetragSoll2")
        Me.lblDBTextBetragSoll2.Name = "lblDBTextBetragSoll2"
        '
        'lblDBTextHaben2
        '
        Me.lblDBTextHaben2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextHaben2, "lblDBTextHaben2")
        Me.lblDBTextHaben2.Name = "lblDBTextHaben2"
        '
        'lblDBTextBetragHaben2
        '
        Me.lblDBTextBetragHaben2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextBetragHaben2, "lblDBTextBetragHaben2")
        Me.lblDBTextBetragHaben2.Name = "lblDBTextBetragHaben2"
        '
        'lblDBTextSoll3
        '
        Me.lblDBTextSoll3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextSoll3, "lblDBTextSoll3")
        Me.lblDBTextSoll3.Name = "lblDBTextSoll3"
        '
        'lblDBTextBetragSoll3
        '
        Me.lblDBTextBetragSoll3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextBetragSoll3, "lblDBTextBetragSoll3")
        Me.lblDBTextBetragSoll3.Name = "lblDBTextBetragSoll3"
        '
        'lblDBTextHaben3
        '
        Me.lblDBTextHaben3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextHaben3, "lblDBTextHaben3")
        Me.lblDBTextHaben3.Name = "lblDBTextHaben3"
        '
        'lblDBTextBetragHaben3
        '
        Me.lblDBTextBetragHaben3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextBetragHaben3, "lblDBTextBetragHaben3")
        Me.lblDBTextBetragHaben3.Name = "lblDBTextBetragHaben3"
        '
        'lblDBTextSoll4
        '
        Me.lblDBTextSoll4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextSoll4, "lblDBTextSoll4")
        Me.lblDBTextSoll4.Name = "lblDBTextSoll4"
        '
        'lblDBTextBetragSoll4
        '
        Me.lblDBTextBetragSoll4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextBetragSoll4, "lblDBTextBetragSoll4")
        Me.lblDBTextBetragSoll4.Name = "lblDBTextBetragSoll4"
        '
        'lblDBTextHaben4
        '
        Me.lblDBTextHaben4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextHaben4, "lblDBTextHaben4")
        Me.lblDBTextHaben4.Name = "lblDBTextHaben4"
        '
        'lblDBTextBetragHaben4
        '
        Me.lblDBTextBetragHaben4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDBTextBetragHaben4, "lblDBTextBetragHaben4")
        Me.lblDBTextBetragHaben4.Name = "lblDBTextBetragHaben4"
        '
        'lblDBBeleg
        '
        Me.lblDBBeleg.BackColor = System.Drawing.Color.Transparent
        Me.lblDBBeleg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lblDBBeleg, "lblDBBeleg")
        Me.lblDBBeleg.Name = "lblDBBeleg"
        Me.HelpProvider1.SetShowHelp(Me.lblDBBeleg, CType(resources.GetObject("lblDBBeleg.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'panForm
        '
        Me.panForm.Controls.Add(Me.LvLetzteBuchungen)
        Me.panForm.Controls.Add(Me.QTCBuchungen)
        Me.panForm.Controls.Add(Me.QTCVorbuchungen)
        Me.panForm.Controls.Add(Me.panBuchung)
        Me.panForm.Controls.Add(Me.panUeberweisung)
        resources.ApplyResources(Me.panForm, "panForm")
        Me.panForm.Name = "panForm"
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
        'LbVorbuchen
        '
        resources.ApplyResources(Me.LbVorbuchen, "LbVorbuchen")
        Me.LbVorbuchen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbVorbuchen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbVorbuchen.ForeColor = System.Drawing.Color.Yellow
        Me.LbVorbuchen.FormattingEnabled = True
        Me.LbVorbuchen.Name = "LbVorbuchen"
        Me.HelpProvider1.SetShowHelp(Me.LbVorbuchen, CType(resources.GetObject("LbVorbuchen.ShowHelp"), Boolean))
        '
        'Buchen_Eingabe
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.panForm)
        Me.KeyPreview = True
        Me.Name = "Buchen_Eingabe"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.QTCVorbuchungen.ResumeLayout(False)
        Me.pagVorbuchen.ResumeLayout(False)
        Me.pagUmsatzsteuer.ResumeLayout(False)
        Me.pagUmsatzsteuer.PerformLayout()
        Me.pagBuchungsart.ResumeLayout(False)
        Me.pagBuchungsart.PerformLayout()
        Me.PagZwischengespeichert.ResumeLayout(False)
        Me.QTCBuchungen.ResumeLayout(False)
        Me.pagEinzelbuchungen.ResumeLayout(False)
        Me.pagEinzelbuchungen.PerformLayout()
        Me.TabAdresseDokument.ResumeLayout(False)
        Me.PagAdresse.ResumeLayout(False)
        Me.PagAdresse.PerformLayout()
        Me.PagDokument.ResumeLayout(False)
        Me.PagDokument.PerformLayout()
        Me.PagKostenverteilung.ResumeLayout(False)
        Me.PagKostenverteilung.PerformLayout()
        Me.PagSteuern.ResumeLayout(False)
        Me.PagSteuern.PerformLayout()
        Me.pagDoppelbuchungen.ResumeLayout(False)
        Me.pagDoppelbuchungen.PerformLayout()
        CType(Me.PicSummenFalschDoppelbuchung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panOpDoppelbuchung.ResumeLayout(False)
        Me.panOpDoppelbuchung.PerformLayout()
        Me.panUeberweisung.ResumeLayout(False)
        Me.panUeberweisung.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.panBuchung.ResumeLayout(False)
        Me.panBuchung.PerformLayout()
        Me.panForm.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
