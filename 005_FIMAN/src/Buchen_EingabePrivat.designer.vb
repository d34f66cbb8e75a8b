<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Buchen_EingabePrivat
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Buchen_EingabePrivat))
        Me.panBuchen_Uebersicht = New System.Windows.Forms.Panel()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.BtnWeiterAuswahl = New System.Windows.Forms.Button()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.BtnAbbrechenBuchen = New System.Windows.Forms.Button()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.panBuchungDetails = New System.Windows.Forms.Panel()
        Me.LblPfad = New System.Windows.Forms.Label()
        Me.OP_Ansicht = New System.Windows.Forms.GroupBox()
        Me.CbTerminBuchen = New System.Windows.Forms.CheckBox()
        Me.dtpTermin = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btmOhneOP = New System.Windows.Forms.Button()
        Me.btnOPBuchen = New System.Windows.Forms.Button()
        Me.btnTerminverwaltung = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtOPBeleg = New System.Windows.Forms.TextBox()
        Me.btnAdresse = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.txtAdresseSchluessel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.TxtBeschreibung = New System.Windows.Forms.TextBox()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtTitel = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboKontoHaben_Ausgleich = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll_Ausgleich = New System.Windows.Forms.ComboBox()
        Me.cboWaehrungEB = New System.Windows.Forms.ComboBox()
        Me.DtpDatum_Buchen = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOP = New System.Windows.Forms.Button()
        Me.BtnBelegnummerEinzelbeleg = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Command12 = New System.Windows.Forms.Button()
        Me.Command11 = New System.Windows.Forms.Button()
        Me.TxtBuchungsText3 = New System.Windows.Forms.TextBox()
        Me.TxtBuchungsText2 = New System.Windows.Forms.TextBox()
        Me.TxtBuchungsText1 = New System.Windows.Forms.TextBox()
        Me.TxtBuchungsBetrag = New System.Windows.Forms.TextBox()
        Me.btnHaben = New System.Windows.Forms.Button()
        Me.btnSoll = New System.Windows.Forms.Button()
        Me.cboKontoHaben_Erstellung = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Bezeichnung18 = New System.Windows.Forms.Label()
        Me.Bezeichnung16 = New System.Windows.Forms.Label()
        Me.Bezeichnung17 = New System.Windows.Forms.Label()
        Me.Bezeichnung15 = New System.Windows.Forms.Label()
        Me.Bezeichnung11 = New System.Windows.Forms.Label()
        Me.Bezeichnung10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboKontoSoll_Erstellung = New System.Windows.Forms.ComboBox()
        Me.Label5a = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1a = New System.Windows.Forms.Label()
        Me.panBisherigeBuchungen = New System.Windows.Forms.Panel()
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
        Me.panDoppelbuchung = New System.Windows.Forms.Panel()
        Me.cboWaehrungDB = New System.Windows.Forms.ComboBox()
        Me.dtpDatum = New System.Windows.Forms.DateTimePicker()
        Me.btnBuchen = New System.Windows.Forms.Button()
        Me.btnZurueck = New System.Windows.Forms.Button()
        Me.Bezeichnung25 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtText2 = New System.Windows.Forms.TextBox()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnAdresse5 = New System.Windows.Forms.Button()
        Me.BtnAdresse6 = New System.Windows.Forms.Button()
        Me.BtnAdresse7 = New System.Windows.Forms.Button()
        Me.BtnAdresse3 = New System.Windows.Forms.Button()
        Me.BtnAdresse4 = New System.Windows.Forms.Button()
        Me.BtnAdresse2 = New System.Windows.Forms.Button()
        Me.BtnAdresse1 = New System.Windows.Forms.Button()
        Me.BtnAdresse0 = New System.Windows.Forms.Button()
        Me.TxtAdresseSchluessel7 = New System.Windows.Forms.TextBox()
        Me.TxtAdresseSchluessel6 = New System.Windows.Forms.TextBox()
        Me.TxtAdresseSchluessel5 = New System.Windows.Forms.TextBox()
        Me.TxtAdresseSchluessel4 = New System.Windows.Forms.TextBox()
        Me.TxtAdresseSchluessel3 = New System.Windows.Forms.TextBox()
        Me.TxtAdresseSchluessel2 = New System.Windows.Forms.TextBox()
        Me.TxtAdresseSchluessel1 = New System.Windows.Forms.TextBox()
        Me.TxtAdresseSchluessel0 = New System.Windows.Forms.TextBox()
        Me.ZusatzText_37 = New System.Windows.Forms.TextBox()
        Me.Betrag_H7 = New System.Windows.Forms.TextBox()
        Me.Betrag_S7 = New System.Windows.Forms.TextBox()
        Me.Combo_H7 = New System.Windows.Forms.ComboBox()
        Me.Combo_S7 = New System.Windows.Forms.ComboBox()
        Me.ZusatzText_36 = New System.Windows.Forms.TextBox()
        Me.Betrag_H6 = New System.Windows.Forms.TextBox()
        Me.Betrag_S6 = New System.Windows.Forms.TextBox()
        Me.Combo_H6 = New System.Windows.Forms.ComboBox()
        Me.Combo_S6 = New System.Windows.Forms.ComboBox()
        Me.ZusatzText_35 = New System.Windows.Forms.TextBox()
        Me.Betrag_H5 = New System.Windows.Forms.TextBox()
        Me.Betrag_S5 = New System.Windows.Forms.TextBox()
        Me.Combo_H5 = New System.Windows.Forms.ComboBox()
        Me.Combo_S5 = New System.Windows.Forms.ComboBox()
        Me.ZusatzText_34 = New System.Windows.Forms.TextBox()
        Me.Betrag_H4 = New System.Windows.Forms.TextBox()
        Me.Betrag_S4 = New System.Windows.Forms.TextBox()
        Me.Combo_H4 = New System.Windows.Forms.ComboBox()
        Me.Combo_S4 = New System.Windows.Forms.ComboBox()
        Me.ZusatzText_33 = New System.Windows.Forms.TextBox()
        Me.Betrag_H3 = New System.Windows.Forms.TextBox()
        Me.Betrag_S3 = New System.Windows.Forms.TextBox()
        Me.Combo_H3 = New System.Windows.Forms.ComboBox()
        Me.Combo_S3 = New System.Windows.Forms.ComboBox()
        Me.ZusatzText_32 = New System.Windows.Forms.TextBox()
        Me.Betrag_H2 = New System.Windows.Forms.TextBox()
        Me.Betrag_S2 = New System.Windows.Forms.TextBox()
        Me.Combo_H2 = New System.Windows.Forms.ComboBox()
        Me.Combo_S2 = New System.Windows.Forms.ComboBox()
        Me.ZusatzText_31 = New System.Windows.Forms.TextBox()
        Me.Betrag_H1 = New System.Windows.Forms.TextBox()
        Me.Betrag_S1 = New System.Windows.Forms.TextBox()
        Me.Combo_H1 = New System.Windows.Forms.ComboBox()
        Me.Combo_S1 = New System.Windows.Forms.ComboBox()
        Me.ZusatzText_30 = New System.Windows.Forms.TextBox()
        Me.Betrag_H0 = New System.Windows.Forms.TextBox()
        Me.Betrag_S0 = New System.Windows.Forms.TextBox()
        Me.Combo_H0 = New System.Windows.Forms.ComboBox()
        Me.Combo_S0 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnBelegnummer = New System.Windows.Forms.Button()
        Me.btnKalender = New System.Windows.Forms.Button()
        Me.Label10a = New System.Windows.Forms.Label()
        Me.txtBeleg = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PanBuchen = New System.Windows.Forms.Panel()
        Me.panBuchen_Uebersicht.SuspendLayout()
        Me.panBuchungDetails.SuspendLayout()
        Me.OP_Ansicht.SuspendLayout()
        Me.panBisherigeBuchungen.SuspendLayout()
        Me.panDoppelbuchung.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanBuchen.SuspendLayout()
        Me.SuspendLayout()
        '
        'panBuchen_Uebersicht
        '
        Me.panBuchen_Uebersicht.BackColor = System.Drawing.Color.Transparent
        Me.panBuchen_Uebersicht.Controls.Add(Me.lbFehler)
        Me.panBuchen_Uebersicht.Controls.Add(Me.BtnWeiterAuswahl)
        Me.panBuchen_Uebersicht.Controls.Add(Me.Check1)
        Me.panBuchen_Uebersicht.Controls.Add(Me.BtnAbbrechenBuchen)
        Me.panBuchen_Uebersicht.Controls.Add(Me.List2)
        Me.panBuchen_Uebersicht.Controls.Add(Me.List1)
        Me.panBuchen_Uebersicht.Controls.Add(Me.Label12)
        Me.panBuchen_Uebersicht.Controls.Add(Me.Label11)
        Me.panBuchen_Uebersicht.Controls.Add(Me.Label7)
        Me.panBuchen_Uebersicht.Controls.Add(Me.lblTitel)
        resources.ApplyResources(Me.panBuchen_Uebersicht, "panBuchen_Uebersicht")
        Me.panBuchen_Uebersicht.Name = "panBuchen_Uebersicht"
        Me.HelpProvider1.SetShowHelp(Me.panBuchen_Uebersicht, CType(resources.GetObject("panBuchen_Uebersicht.ShowHelp"), Boolean))
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'BtnWeiterAuswahl
        '
        resources.ApplyResources(Me.BtnWeiterAuswahl, "BtnWeiterAuswahl")
        Me.BtnWeiterAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.BtnWeiterAuswahl.Image = My.Resources.Resources.Vista_rechts
        Me.BtnWeiterAuswahl.ForeColor = System.Drawing.Color.White
        Me.BtnWeiterAuswahl.Name = "BtnWeiterAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiterAuswahl, CType(resources.GetObject("BtnWeiterAuswahl.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnWeiterAuswahl, resources.GetString("BtnWeiterAuswahl.ToolTip"))
        Me.BtnWeiterAuswahl.UseVisualStyleBackColor = False
        '
        'Check1
        '
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.Checked = True
        Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check1.ForeColor = System.Drawing.Color.White
        Me.Check1.Name = "Check1"
        Me.HelpProvider1.SetShowHelp(Me.Check1, CType(resources.GetObject("Check1.ShowHelp"), Boolean))
        Me.Check1.UseVisualStyleBackColor = False
        '
        'BtnAbbrechenBuchen
        '
        resources.ApplyResources(Me.BtnAbbrechenBuchen, "BtnAbbrechenBuchen")
        Me.BtnAbbrechenBuchen.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbbrechenBuchen.Image = My.Resources.Resources.btnAbbrechen48
        Me.BtnAbbrechenBuchen.ForeColor = System.Drawing.Color.White
        Me.BtnAbbrechenBuchen.Name = "BtnAbbrechenBuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnAbbrechenBuchen, CType(resources.GetObject("BtnAbbrechenBuchen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnAbbrechenBuchen, resources.GetString("BtnAbbrechenBuchen.ToolTip"))
        Me.BtnAbbrechenBuchen.UseVisualStyleBackColor = False
        '
        'List2
        '
        resources.ApplyResources(Me.List2, "List2")
        Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List2.ForeColor = System.Drawing.Color.White
        Me.List2.FormattingEnabled = True
        Me.List2.Name = "List2"
        Me.HelpProvider1.SetShowHelp(Me.List2, CType(resources.GetObject("List2.ShowHelp"), Boolean))
        '
        'List1
        '
        resources.ApplyResources(Me.List1, "List1")
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.ForeColor = System.Drawing.Color.White
        Me.List1.FormattingEnabled = True
        Me.List1.Name = "List1"
        Me.HelpProvider1.SetShowHelp(Me.List1, CType(resources.GetObject("List1.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Cyan
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Cyan
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'panBuchungDetails
        '
        resources.ApplyResources(Me.panBuchungDetails, "panBuchungDetails")
        Me.panBuchungDetails.BackColor = System.Drawing.Color.Transparent
        Me.panBuchungDetails.Controls.Add(Me.OP_Ansicht)
        Me.panBuchungDetails.Controls.Add(Me.LblPfad)
        Me.panBuchungDetails.Controls.Add(Me.BtnLink)
        Me.panBuchungDetails.Controls.Add(Me.TxtBeschreibung)
        Me.panBuchungDetails.Controls.Add(Me.TxtLink)
        Me.panBuchungDetails.Controls.Add(Me.Label29)
        Me.panBuchungDetails.Controls.Add(Me.TxtTitel)
        Me.panBuchungDetails.Controls.Add(Me.Label30)
        Me.panBuchungDetails.Controls.Add(Me.Label31)
        Me.panBuchungDetails.Controls.Add(Me.Label17)
        Me.panBuchungDetails.Controls.Add(Me.Label6)
        Me.panBuchungDetails.Controls.Add(Me.cboKontoHaben_Ausgleich)
        Me.panBuchungDetails.Controls.Add(Me.cboKontoSoll_Ausgleich)
        Me.panBuchungDetails.Controls.Add(Me.cboWaehrungEB)
        Me.panBuchungDetails.Controls.Add(Me.DtpDatum_Buchen)
        Me.panBuchungDetails.Controls.Add(Me.Label1)
        Me.panBuchungDetails.Controls.Add(Me.btnOP)
        Me.panBuchungDetails.Controls.Add(Me.BtnBelegnummerEinzelbeleg)
        Me.panBuchungDetails.Controls.Add(Me.Command4)
        Me.panBuchungDetails.Controls.Add(Me.Label22)
        Me.panBuchungDetails.Controls.Add(Me.Label21)
        Me.panBuchungDetails.Controls.Add(Me.Label20)
        Me.panBuchungDetails.Controls.Add(Me.Command12)
        Me.panBuchungDetails.Controls.Add(Me.Command11)
        Me.panBuchungDetails.Controls.Add(Me.TxtBuchungsText3)
        Me.panBuchungDetails.Controls.Add(Me.TxtBuchungsText2)
        Me.panBuchungDetails.Controls.Add(Me.TxtBuchungsText1)
        Me.panBuchungDetails.Controls.Add(Me.TxtBuchungsBetrag)
        Me.panBuchungDetails.Controls.Add(Me.btnHaben)
        Me.panBuchungDetails.Controls.Add(Me.btnSoll)
        Me.panBuchungDetails.Controls.Add(Me.cboKontoHaben_Erstellung)
        Me.panBuchungDetails.Controls.Add(Me.Label16)
        Me.panBuchungDetails.Controls.Add(Me.Bezeichnung18)
        Me.panBuchungDetails.Controls.Add(Me.Bezeichnung16)
        Me.panBuchungDetails.Controls.Add(Me.Bezeichnung17)
        Me.panBuchungDetails.Controls.Add(Me.Bezeichnung15)
        Me.panBuchungDetails.Controls.Add(Me.Bezeichnung11)
        Me.panBuchungDetails.Controls.Add(Me.Bezeichnung10)
        Me.panBuchungDetails.Controls.Add(Me.Label9)
        Me.panBuchungDetails.Controls.Add(Me.Label8)
        Me.panBuchungDetails.Controls.Add(Me.cboKontoSoll_Erstellung)
        Me.panBuchungDetails.Controls.Add(Me.Label5a)
        Me.panBuchungDetails.Controls.Add(Me.Text1)
        Me.panBuchungDetails.Controls.Add(Me.Label4)
        Me.panBuchungDetails.Controls.Add(Me.Label3)
        Me.panBuchungDetails.Controls.Add(Me.Label2)
        Me.panBuchungDetails.ForeColor = System.Drawing.Color.White
        Me.panBuchungDetails.Name = "panBuchungDetails"
        Me.HelpProvider1.SetShowHelp(Me.panBuchungDetails, CType(resources.GetObject("panBuchungDetails.ShowHelp"), Boolean))
        '
        'LblPfad
        '
        resources.ApplyResources(Me.LblPfad, "LblPfad")
        Me.LblPfad.BackColor = System.Drawing.Color.Transparent
        Me.LblPfad.ForeColor = System.Drawing.Color.White
        Me.LblPfad.Name = "LblPfad"
        Me.HelpProvider1.SetShowHelp(Me.LblPfad, CType(resources.GetObject("LblPfad.ShowHelp"), Boolean))
        '
        'OP_Ansicht
        '
        Me.OP_Ansicht.Controls.Add(Me.CbTerminBuchen)
        Me.OP_Ansicht.Controls.Add(Me.dtpTermin)
        Me.OP_Ansicht.Controls.Add(Me.Label10)
        Me.OP_Ansicht.Controls.Add(Me.btmOhneOP)
        Me.OP_Ansicht.Controls.Add(Me.btnOPBuchen)
        Me.OP_Ansicht.Controls.Add(Me.btnTerminverwaltung)
        Me.OP_Ansicht.Controls.Add(Me.Label19)
        Me.OP_Ansicht.Controls.Add(Me.txtOPBeleg)
        Me.OP_Ansicht.Controls.Add(Me.btnAdresse)
        Me.OP_Ansicht.Controls.Add(Me.Label18)
        Me.OP_Ansicht.Controls.Add(Me.Text10)
        Me.OP_Ansicht.Controls.Add(Me.txtAdresseSchluessel)
        Me.OP_Ansicht.Controls.Add(Me.Label5)
        Me.OP_Ansicht.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.OP_Ansicht, "OP_Ansicht")
        Me.OP_Ansicht.Name = "OP_Ansicht"
        Me.HelpProvider1.SetShowHelp(Me.OP_Ansicht, CType(resources.GetObject("OP_Ansicht.ShowHelp"), Boolean))
        Me.OP_Ansicht.TabStop = False
        '
        'CbTerminBuchen
        '
        resources.ApplyResources(Me.CbTerminBuchen, "CbTerminBuchen")
        Me.CbTerminBuchen.ForeColor = System.Drawing.Color.White
        Me.CbTerminBuchen.Name = "CbTerminBuchen"
        Me.HelpProvider1.SetShowHelp(Me.CbTerminBuchen, CType(resources.GetObject("CbTerminBuchen.ShowHelp"), Boolean))
        Me.CbTerminBuchen.UseVisualStyleBackColor = True
        '
        'dtpTermin
        '
        resources.ApplyResources(Me.dtpTermin, "dtpTermin")
        Me.dtpTermin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTermin.Name = "dtpTermin"
        Me.HelpProvider1.SetShowHelp(Me.dtpTermin, CType(resources.GetObject("dtpTermin.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'btmOhneOP
        '
        Me.btmOhneOP.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btmOhneOP, "btmOhneOP")
        Me.btmOhneOP.Name = "btmOhneOP"
        Me.HelpProvider1.SetShowHelp(Me.btmOhneOP, CType(resources.GetObject("btmOhneOP.ShowHelp"), Boolean))
        Me.btmOhneOP.UseVisualStyleBackColor = False
        '
        'btnOPBuchen
        '
        Me.btnOPBuchen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnOPBuchen, "btnOPBuchen")
        Me.btnOPBuchen.Name = "btnOPBuchen"
        Me.HelpProvider1.SetShowHelp(Me.btnOPBuchen, CType(resources.GetObject("btnOPBuchen.ShowHelp"), Boolean))
        Me.btnOPBuchen.UseVisualStyleBackColor = False
        '
        'btnTerminverwaltung
        '
        Me.btnTerminverwaltung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnTerminverwaltung, "btnTerminverwaltung")
        Me.btnTerminverwaltung.Name = "btnTerminverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.btnTerminverwaltung, CType(resources.GetObject("btnTerminverwaltung.ShowHelp"), Boolean))
        Me.btnTerminverwaltung.UseVisualStyleBackColor = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'txtOPBeleg
        '
        Me.txtOPBeleg.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOPBeleg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOPBeleg.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtOPBeleg, "txtOPBeleg")
        Me.txtOPBeleg.Name = "txtOPBeleg"
        Me.HelpProvider1.SetShowHelp(Me.txtOPBeleg, CType(resources.GetObject("txtOPBeleg.ShowHelp"), Boolean))
        '
        'btnAdresse
        '
        Me.btnAdresse.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresse.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnAdresse, "btnAdresse")
        Me.btnAdresse.Name = "btnAdresse"
        Me.HelpProvider1.SetShowHelp(Me.btnAdresse, CType(resources.GetObject("btnAdresse.ShowHelp"), Boolean))
        Me.btnAdresse.UseVisualStyleBackColor = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Text10
        '
        Me.Text10.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text10.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text10, "Text10")
        Me.Text10.Name = "Text10"
        Me.HelpProvider1.SetShowHelp(Me.Text10, CType(resources.GetObject("Text10.ShowHelp"), Boolean))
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
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'BtnLink
        '
        Me.BtnLink.BackColor = System.Drawing.Color.Transparent
        Me.BtnLink.ForeColor = System.Drawing.Color.White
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
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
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
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'cboKontoHaben_Ausgleich
        '
        Me.cboKontoHaben_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben_Ausgleich, "cboKontoHaben_Ausgleich")
        Me.cboKontoHaben_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben_Ausgleich.FormattingEnabled = True
        Me.cboKontoHaben_Ausgleich.Name = "cboKontoHaben_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben_Ausgleich, CType(resources.GetObject("cboKontoHaben_Ausgleich.ShowHelp"), Boolean))
        '
        'cboKontoSoll_Ausgleich
        '
        Me.cboKontoSoll_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll_Ausgleich, "cboKontoSoll_Ausgleich")
        Me.cboKontoSoll_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll_Ausgleich.FormattingEnabled = True
        Me.cboKontoSoll_Ausgleich.Name = "cboKontoSoll_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll_Ausgleich, CType(resources.GetObject("cboKontoSoll_Ausgleich.ShowHelp"), Boolean))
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
        'DtpDatum_Buchen
        '
        resources.ApplyResources(Me.DtpDatum_Buchen, "DtpDatum_Buchen")
        Me.DtpDatum_Buchen.CustomFormat = "dd.MM.yyyy"
        Me.DtpDatum_Buchen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDatum_Buchen.Name = "DtpDatum_Buchen"
        Me.HelpProvider1.SetShowHelp(Me.DtpDatum_Buchen, CType(resources.GetObject("DtpDatum_Buchen.ShowHelp"), Boolean))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'btnOP
        '
        Me.btnOP.BackColor = System.Drawing.Color.Transparent
        Me.btnOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOP.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnOP, "btnOP")
        Me.btnOP.Name = "btnOP"
        Me.HelpProvider1.SetShowHelp(Me.btnOP, CType(resources.GetObject("btnOP.ShowHelp"), Boolean))
        Me.btnOP.UseVisualStyleBackColor = False
        '
        'BtnBelegnummerEinzelbeleg
        '
        Me.BtnBelegnummerEinzelbeleg.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnBelegnummerEinzelbeleg, "BtnBelegnummerEinzelbeleg")
        Me.BtnBelegnummerEinzelbeleg.Name = "BtnBelegnummerEinzelbeleg"
        Me.HelpProvider1.SetShowHelp(Me.BtnBelegnummerEinzelbeleg, CType(resources.GetObject("BtnBelegnummerEinzelbeleg.ShowHelp"), Boolean))
        Me.BtnBelegnummerEinzelbeleg.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Command4, "Command4")
        Me.Command4.Name = "Command4"
        Me.HelpProvider1.SetShowHelp(Me.Command4, CType(resources.GetObject("Command4.ShowHelp"), Boolean))
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Command12
        '
        resources.ApplyResources(Me.Command12, "Command12")
        Me.Command12.ForeColor = System.Drawing.Color.White
        Me.Command12.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.Command12.Name = "Command12"
        Me.HelpProvider1.SetShowHelp(Me.Command12, CType(resources.GetObject("Command12.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command12, resources.GetString("Command12.ToolTip"))
        '
        'Command11
        '
        resources.ApplyResources(Me.Command11, "Command11")
        Me.Command11.BackColor = System.Drawing.Color.Transparent
        Me.Command11.ForeColor = System.Drawing.Color.White
        Me.Command11.Image = My.Resources.Resources.Vista_links
        Me.Command11.Name = "Command11"
        Me.HelpProvider1.SetShowHelp(Me.Command11, CType(resources.GetObject("Command11.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command11, resources.GetString("Command11.ToolTip"))
        Me.Command11.UseVisualStyleBackColor = False
        '
        'TxtBuchungsText3
        '
        Me.TxtBuchungsText3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBuchungsText3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBuchungsText3, "TxtBuchungsText3")
        Me.TxtBuchungsText3.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBuchungsText3.Name = "TxtBuchungsText3"
        Me.HelpProvider1.SetShowHelp(Me.TxtBuchungsText3, CType(resources.GetObject("TxtBuchungsText3.ShowHelp"), Boolean))
        '
        'TxtBuchungsText2
        '
        Me.TxtBuchungsText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBuchungsText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBuchungsText2, "TxtBuchungsText2")
        Me.TxtBuchungsText2.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBuchungsText2.Name = "TxtBuchungsText2"
        Me.HelpProvider1.SetShowHelp(Me.TxtBuchungsText2, CType(resources.GetObject("TxtBuchungsText2.ShowHelp"), Boolean))
        '
        'TxtBuchungsText1
        '
        Me.TxtBuchungsText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBuchungsText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBuchungsText1, "TxtBuchungsText1")
        Me.TxtBuchungsText1.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBuchungsText1.Name = "TxtBuchungsText1"
        Me.HelpProvider1.SetShowHelp(Me.TxtBuchungsText1, CType(resources.GetObject("TxtBuchungsText1.ShowHelp"), Boolean))
        '
        'TxtBuchungsBetrag
        '
        Me.TxtBuchungsBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBuchungsBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBuchungsBetrag, "TxtBuchungsBetrag")
        Me.TxtBuchungsBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBuchungsBetrag.Name = "TxtBuchungsBetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtBuchungsBetrag, CType(resources.GetObject("TxtBuchungsBetrag.ShowHelp"), Boolean))
        '
        'btnHaben
        '
        Me.btnHaben.BackColor = System.Drawing.Color.Transparent
        Me.btnHaben.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnHaben, "btnHaben")
        Me.btnHaben.Name = "btnHaben"
        Me.HelpProvider1.SetShowHelp(Me.btnHaben, CType(resources.GetObject("btnHaben.ShowHelp"), Boolean))
        Me.btnHaben.UseVisualStyleBackColor = False
        '
        'btnSoll
        '
        Me.btnSoll.BackColor = System.Drawing.Color.Transparent
        Me.btnSoll.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnSoll, "btnSoll")
        Me.btnSoll.Name = "btnSoll"
        Me.HelpProvider1.SetShowHelp(Me.btnSoll, CType(resources.GetObject("btnSoll.ShowHelp"), Boolean))
        Me.btnSoll.UseVisualStyleBackColor = False
        '
        'cboKontoHaben_Erstellung
        '
        Me.cboKontoHaben_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoHaben_Erstellung, "cboKontoHaben_Erstellung")
        Me.cboKontoHaben_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoHaben_Erstellung.FormattingEnabled = True
        Me.cboKontoHaben_Erstellung.Name = "cboKontoHaben_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben_Erstellung, CType(resources.GetObject("cboKontoHaben_Erstellung.ShowHelp"), Boolean))
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Bezeichnung18
        '
        Me.Bezeichnung18.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Bezeichnung18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Bezeichnung18, "Bezeichnung18")
        Me.Bezeichnung18.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung18.Name = "Bezeichnung18"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung18, CType(resources.GetObject("Bezeichnung18.ShowHelp"), Boolean))
        '
        'Bezeichnung16
        '
        Me.Bezeichnung16.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Bezeichnung16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Bezeichnung16, "Bezeichnung16")
        Me.Bezeichnung16.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung16.Name = "Bezeichnung16"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung16, CType(resources.GetObject("Bezeichnung16.ShowHelp"), Boolean))
        '
        'Bezeichnung17
        '
        Me.Bezeichnung17.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Bezeichnung17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Bezeichnung17, "Bezeichnung17")
        Me.Bezeichnung17.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung17.Name = "Bezeichnung17"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung17, CType(resources.GetObject("Bezeichnung17.ShowHelp"), Boolean))
        '
        'Bezeichnung15
        '
        Me.Bezeichnung15.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Bezeichnung15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Bezeichnung15, "Bezeichnung15")
        Me.Bezeichnung15.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung15.Name = "Bezeichnung15"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung15, CType(resources.GetObject("Bezeichnung15.ShowHelp"), Boolean))
        '
        'Bezeichnung11
        '
        Me.Bezeichnung11.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Bezeichnung11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Bezeichnung11, "Bezeichnung11")
        Me.Bezeichnung11.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung11.Name = "Bezeichnung11"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung11, CType(resources.GetObject("Bezeichnung11.ShowHelp"), Boolean))
        '
        'Bezeichnung10
        '
        Me.Bezeichnung10.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Bezeichnung10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Bezeichnung10, "Bezeichnung10")
        Me.Bezeichnung10.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung10.Name = "Bezeichnung10"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung10, CType(resources.GetObject("Bezeichnung10.ShowHelp"), Boolean))
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'cboKontoSoll_Erstellung
        '
        Me.cboKontoSoll_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontoSoll_Erstellung, "cboKontoSoll_Erstellung")
        Me.cboKontoSoll_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontoSoll_Erstellung.FormattingEnabled = True
        Me.cboKontoSoll_Erstellung.Name = "cboKontoSoll_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll_Erstellung, CType(resources.GetObject("cboKontoSoll_Erstellung.ShowHelp"), Boolean))
        '
        'Label5a
        '
        resources.ApplyResources(Me.Label5a, "Label5a")
        Me.Label5a.BackColor = System.Drawing.Color.Transparent
        Me.Label5a.ForeColor = System.Drawing.Color.White
        Me.Label5a.Name = "Label5a"
        Me.HelpProvider1.SetShowHelp(Me.Label5a, CType(resources.GetObject("Label5a.ShowHelp"), Boolean))
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.ForeColor = System.Drawing.Color.Yellow
        Me.Text1.Name = "Text1"
        Me.HelpProvider1.SetShowHelp(Me.Text1, CType(resources.GetObject("Text1.ShowHelp"), Boolean))
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1a
        '
        resources.ApplyResources(Me.Label1a, "Label1a")
        Me.Label1a.ForeColor = System.Drawing.Color.White
        Me.Label1a.Name = "Label1a"
        Me.HelpProvider1.SetShowHelp(Me.Label1a, CType(resources.GetObject("Label1a.ShowHelp"), Boolean))
        '
        'panBisherigeBuchungen
        '
        resources.ApplyResources(Me.panBisherigeBuchungen, "panBisherigeBuchungen")
        Me.panBisherigeBuchungen.BackColor = System.Drawing.Color.Transparent
        Me.panBisherigeBuchungen.Controls.Add(Me.LvLetzteBuchungen)
        Me.panBisherigeBuchungen.Controls.Add(Me.Label1a)
        Me.panBisherigeBuchungen.Name = "panBisherigeBuchungen"
        Me.HelpProvider1.SetShowHelp(Me.panBisherigeBuchungen, CType(resources.GetObject("panBisherigeBuchungen.ShowHelp"), Boolean))
        '
        'LvLetzteBuchungen
        '
        resources.ApplyResources(Me.LvLetzteBuchungen, "LvLetzteBuchungen")
        Me.LvLetzteBuchungen.BackColor = System.Drawing.Color.Black
        Me.LvLetzteBuchungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.LvLetzteBuchungen.HideSelection = False
        Me.LvLetzteBuchungen.ForeColor = System.Drawing.Color.White
        Me.LvLetzteBuchungen.Name = "LvLetzteBuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LvLetzteBuchungen, CType(resources.GetObject("LvLetzteBuchungen.ShowHelp"), Boolean))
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
        'panDoppelbuchung
        '
        resources.ApplyResources(Me.panDoppelbuchung, "panDoppelbuchung")
        Me.panDoppelbuchung.BackColor = System.Drawing.Color.Transparent
        Me.panDoppelbuchung.Controls.Add(Me.cboWaehrungDB)
        Me.panDoppelbuchung.Controls.Add(Me.dtpDatum)
        Me.panDoppelbuchung.Controls.Add(Me.btnBuchen)
        Me.panDoppelbuchung.Controls.Add(Me.btnZurueck)
        Me.panDoppelbuchung.Controls.Add(Me.Bezeichnung25)
        Me.panDoppelbuchung.Controls.Add(Me.Label28)
        Me.panDoppelbuchung.Controls.Add(Me.Label27)
        Me.panDoppelbuchung.Controls.Add(Me.Label26)
        Me.panDoppelbuchung.Controls.Add(Me.txtText2)
        Me.panDoppelbuchung.Controls.Add(Me.txtText1)
        Me.panDoppelbuchung.Controls.Add(Me.GroupBox2)
        Me.panDoppelbuchung.Controls.Add(Me.GroupBox1)
        Me.panDoppelbuchung.Controls.Add(Me.btnBelegnummer)
        Me.panDoppelbuchung.Controls.Add(Me.btnKalender)
        Me.panDoppelbuchung.Controls.Add(Me.Label10a)
        Me.panDoppelbuchung.Controls.Add(Me.txtBeleg)
        Me.panDoppelbuchung.Controls.Add(Me.Label13)
        Me.panDoppelbuchung.Name = "panDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.panDoppelbuchung, CType(resources.GetObject("panDoppelbuchung.ShowHelp"), Boolean))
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
        'dtpDatum
        '
        resources.ApplyResources(Me.dtpDatum, "dtpDatum")
        Me.dtpDatum.CustomFormat = "dd.MM.yyyy"
        Me.dtpDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDatum.Name = "dtpDatum"
        Me.HelpProvider1.SetShowHelp(Me.dtpDatum, CType(resources.GetObject("dtpDatum.ShowHelp"), Boolean))
        '
        'btnBuchen
        '
        resources.ApplyResources(Me.btnBuchen, "btnBuchen")
        Me.btnBuchen.BackColor = System.Drawing.Color.Transparent
        Me.btnBuchen.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnBuchen.ForeColor = System.Drawing.Color.White
        Me.btnBuchen.Name = "btnBuchen"
        Me.HelpProvider1.SetShowHelp(Me.btnBuchen, CType(resources.GetObject("btnBuchen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnBuchen, resources.GetString("btnBuchen.ToolTip"))
        Me.btnBuchen.UseVisualStyleBackColor = False
        '
        'btnZurueck
        '
        resources.ApplyResources(Me.btnZurueck, "btnZurueck")
        Me.btnZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnZurueck.ForeColor = System.Drawing.Color.White
        Me.btnZurueck.Name = "btnZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnZurueck, CType(resources.GetObject("btnZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnZurueck, resources.GetString("btnZurueck.ToolTip"))
        Me.btnZurueck.UseVisualStyleBackColor = False
        '
        'Bezeichnung25
        '
        Me.Bezeichnung25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Bezeichnung25, "Bezeichnung25")
        Me.Bezeichnung25.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung25.Name = "Bezeichnung25"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung25, CType(resources.GetObject("Bezeichnung25.ShowHelp"), Boolean))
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
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'txtText2
        '
        Me.txtText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtText2, "txtText2")
        Me.txtText2.Name = "txtText2"
        Me.HelpProvider1.SetShowHelp(Me.txtText2, CType(resources.GetObject("txtText2.ShowHelp"), Boolean))
        '
        'txtText1
        '
        Me.txtText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtText1, "txtText1")
        Me.txtText1.Name = "txtText1"
        Me.HelpProvider1.SetShowHelp(Me.txtText1, CType(resources.GetObject("txtText1.ShowHelp"), Boolean))
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnAdresse5)
        Me.GroupBox2.Controls.Add(Me.BtnAdresse6)
        Me.GroupBox2.Controls.Add(Me.BtnAdresse7)
        Me.GroupBox2.Controls.Add(Me.BtnAdresse3)
        Me.GroupBox2.Controls.Add(Me.BtnAdresse4)
        Me.GroupBox2.Controls.Add(Me.BtnAdresse2)
        Me.GroupBox2.Controls.Add(Me.BtnAdresse1)
        Me.GroupBox2.Controls.Add(Me.BtnAdresse0)
        Me.GroupBox2.Controls.Add(Me.TxtAdresseSchluessel7)
        Me.GroupBox2.Controls.Add(Me.TxtAdresseSchluessel6)
        Me.GroupBox2.Controls.Add(Me.TxtAdresseSchluessel5)
        Me.GroupBox2.Controls.Add(Me.TxtAdresseSchluessel4)
        Me.GroupBox2.Controls.Add(Me.TxtAdresseSchluessel3)
        Me.GroupBox2.Controls.Add(Me.TxtAdresseSchluessel2)
        Me.GroupBox2.Controls.Add(Me.TxtAdresseSchluessel1)
        Me.GroupBox2.Controls.Add(Me.TxtAdresseSchluessel0)
        Me.GroupBox2.Controls.Add(Me.ZusatzText_37)
        Me.GroupBox2.Controls.Add(Me.Betrag_H7)
        Me.GroupBox2.Controls.Add(Me.Betrag_S7)
        Me.GroupBox2.Controls.Add(Me.Combo_H7)
        Me.GroupBox2.Controls.Add(Me.Combo_S7)
        Me.GroupBox2.Controls.Add(Me.ZusatzText_36)
        Me.GroupBox2.Controls.Add(Me.Betrag_H6)
        Me.GroupBox2.Controls.Add(Me.Betrag_S6)
        Me.GroupBox2.Controls.Add(Me.Combo_H6)
        Me.GroupBox2.Controls.Add(Me.Combo_S6)
        Me.GroupBox2.Controls.Add(Me.ZusatzText_35)
        Me.GroupBox2.Controls.Add(Me.Betrag_H5)
        Me.GroupBox2.Controls.Add(Me.Betrag_S5)
        Me.GroupBox2.Controls.Add(Me.Combo_H5)
        Me.GroupBox2.Controls.Add(Me.Combo_S5)
        Me.GroupBox2.Controls.Add(Me.ZusatzText_34)
        Me.GroupBox2.Controls.Add(Me.Betrag_H4)
        Me.GroupBox2.Controls.Add(Me.Betrag_S4)
        Me.GroupBox2.Controls.Add(Me.Combo_H4)
        Me.GroupBox2.Controls.Add(Me.Combo_S4)
        Me.GroupBox2.Controls.Add(Me.ZusatzText_33)
        Me.GroupBox2.Controls.Add(Me.Betrag_H3)
        Me.GroupBox2.Controls.Add(Me.Betrag_S3)
        Me.GroupBox2.Controls.Add(Me.Combo_H3)
        Me.GroupBox2.Controls.Add(Me.Combo_S3)
        Me.GroupBox2.Controls.Add(Me.ZusatzText_32)
        Me.GroupBox2.Controls.Add(Me.Betrag_H2)
        Me.GroupBox2.Controls.Add(Me.Betrag_S2)
        Me.GroupBox2.Controls.Add(Me.Combo_H2)
        Me.GroupBox2.Controls.Add(Me.Combo_S2)
        Me.GroupBox2.Controls.Add(Me.ZusatzText_31)
        Me.GroupBox2.Controls.Add(Me.Betrag_H1)
        Me.GroupBox2.Controls.Add(Me.Betrag_S1)
        Me.GroupBox2.Controls.Add(Me.Combo_H1)
        Me.GroupBox2.Controls.Add(Me.Combo_S1)
        Me.GroupBox2.Controls.Add(Me.ZusatzText_30)
        Me.GroupBox2.Controls.Add(Me.Betrag_H0)
        Me.GroupBox2.Controls.Add(Me.Betrag_S0)
        Me.GroupBox2.Controls.Add(Me.Combo_H0)
        Me.GroupBox2.Controls.Add(Me.Combo_S0)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Name = "GroupBox2"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox2, CType(resources.GetObject("GroupBox2.ShowHelp"), Boolean))
        Me.GroupBox2.TabStop = False
        '
        'BtnAdresse5
        '
        Me.BtnAdresse5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse5, "BtnAdresse5")
        Me.BtnAdresse5.Name = "BtnAdresse5"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse5, CType(resources.GetObject("BtnAdresse5.ShowHelp"), Boolean))
        Me.BtnAdresse5.UseVisualStyleBackColor = False
        '
        'BtnAdresse6
        '
        Me.BtnAdresse6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse6, "BtnAdresse6")
        Me.BtnAdresse6.Name = "BtnAdresse6"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse6, CType(resources.GetObject("BtnAdresse6.ShowHelp"), Boolean))
        Me.BtnAdresse6.UseVisualStyleBackColor = False
        '
        'BtnAdresse7
        '
        Me.BtnAdresse7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse7, "BtnAdresse7")
        Me.BtnAdresse7.Name = "BtnAdresse7"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse7, CType(resources.GetObject("BtnAdresse7.ShowHelp"), Boolean))
        Me.BtnAdresse7.UseVisualStyleBackColor = False
        '
        'BtnAdresse3
        '
        Me.BtnAdresse3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse3, "BtnAdresse3")
        Me.BtnAdresse3.Name = "BtnAdresse3"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse3, CType(resources.GetObject("BtnAdresse3.ShowHelp"), Boolean))
        Me.BtnAdresse3.UseVisualStyleBackColor = False
        '
        'BtnAdresse4
        '
        Me.BtnAdresse4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse4, "BtnAdresse4")
        Me.BtnAdresse4.Name = "BtnAdresse4"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse4, CType(resources.GetObject("BtnAdresse4.ShowHelp"), Boolean))
        Me.BtnAdresse4.UseVisualStyleBackColor = False
        '
        'BtnAdresse2
        '
        Me.BtnAdresse2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse2, "BtnAdresse2")
        Me.BtnAdresse2.Name = "BtnAdresse2"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse2, CType(resources.GetObject("BtnAdresse2.ShowHelp"), Boolean))
        Me.BtnAdresse2.UseVisualStyleBackColor = False
        '
        'BtnAdresse1
        '
        Me.BtnAdresse1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse1, "BtnAdresse1")
        Me.BtnAdresse1.Name = "BtnAdresse1"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse1, CType(resources.GetObject("BtnAdresse1.ShowHelp"), Boolean))
        Me.BtnAdresse1.UseVisualStyleBackColor = False
        '
        'BtnAdresse0
        '
        Me.BtnAdresse0.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse0, "BtnAdresse0")
        Me.BtnAdresse0.Name = "BtnAdresse0"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse0, CType(resources.GetObject("BtnAdresse0.ShowHelp"), Boolean))
        Me.BtnAdresse0.UseVisualStyleBackColor = False
        '
        'TxtAdresseSchluessel7
        '
        Me.TxtAdresseSchluessel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresseSchluessel7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAdresseSchluessel7, "TxtAdresseSchluessel7")
        Me.TxtAdresseSchluessel7.Name = "TxtAdresseSchluessel7"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel7, CType(resources.GetObject("TxtAdresseSchluessel7.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel6
        '
        Me.TxtAdresseSchluessel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresseSchluessel6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAdresseSchluessel6, "TxtAdresseSchluessel6")
        Me.TxtAdresseSchluessel6.Name = "TxtAdresseSchluessel6"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel6, CType(resources.GetObject("TxtAdresseSchluessel6.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel5
        '
        Me.TxtAdresseSchluessel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresseSchluessel5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAdresseSchluessel5, "TxtAdresseSchluessel5")
        Me.TxtAdresseSchluessel5.Name = "TxtAdresseSchluessel5"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel5, CType(resources.GetObject("TxtAdresseSchluessel5.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel4
        '
        Me.TxtAdresseSchluessel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresseSchluessel4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAdresseSchluessel4, "TxtAdresseSchluessel4")
        Me.TxtAdresseSchluessel4.Name = "TxtAdresseSchluessel4"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel4, CType(resources.GetObject("TxtAdresseSchluessel4.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel3
        '
        Me.TxtAdresseSchluessel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresseSchluessel3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAdresseSchluessel3, "TxtAdresseSchluessel3")
        Me.TxtAdresseSchluessel3.Name = "TxtAdresseSchluessel3"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel3, CType(resources.GetObject("TxtAdresseSchluessel3.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel2
        '
        Me.TxtAdresseSchluessel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresseSchluessel2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAdresseSchluessel2, "TxtAdresseSchluessel2")
        Me.TxtAdresseSchluessel2.Name = "TxtAdresseSchluessel2"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel2, CType(resources.GetObject("TxtAdresseSchluessel2.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel1
        '
        Me.TxtAdresseSchluessel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresseSchluessel1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAdresseSchluessel1, "TxtAdresseSchluessel1")
        Me.TxtAdresseSchluessel1.Name = "TxtAdresseSchluessel1"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel1, CType(resources.GetObject("TxtAdresseSchluessel1.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel0
        '
        Me.TxtAdresseSchluessel0.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresseSchluessel0.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAdresseSchluessel0, "TxtAdresseSchluessel0")
        Me.TxtAdresseSchluessel0.Name = "TxtAdresseSchluessel0"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel0, CType(resources.GetObject("TxtAdresseSchluessel0.ShowHelp"), Boolean))
        '
        'ZusatzText_37
        '
        Me.ZusatzText_37.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ZusatzText_37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZusatzText_37.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.ZusatzText_37, "ZusatzText_37")
        Me.ZusatzText_37.Name = "ZusatzText_37"
        Me.HelpProvider1.SetShowHelp(Me.ZusatzText_37, CType(resources.GetObject("ZusatzText_37.ShowHelp"), Boolean))
        '
        'Betrag_H7
        '
        Me.Betrag_H7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_H7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_H7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_H7, "Betrag_H7")
        Me.Betrag_H7.Name = "Betrag_H7"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_H7, CType(resources.GetObject("Betrag_H7.ShowHelp"), Boolean))
        '
        'Betrag_S7
        '
        Me.Betrag_S7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_S7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_S7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_S7, "Betrag_S7")
        Me.Betrag_S7.Name = "Betrag_S7"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_S7, CType(resources.GetObject("Betrag_S7.ShowHelp"), Boolean))
        '
        'Combo_H7
        '
        Me.Combo_H7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_H7, "Combo_H7")
        Me.Combo_H7.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_H7.FormattingEnabled = True
        Me.Combo_H7.Name = "Combo_H7"
        Me.HelpProvider1.SetShowHelp(Me.Combo_H7, CType(resources.GetObject("Combo_H7.ShowHelp"), Boolean))
        '
        'Combo_S7
        '
        Me.Combo_S7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_S7, "Combo_S7")
        Me.Combo_S7.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_S7.FormattingEnabled = True
        Me.Combo_S7.Name = "Combo_S7"
        Me.HelpProvider1.SetShowHelp(Me.Combo_S7, CType(resources.GetObject("Combo_S7.ShowHelp"), Boolean))
        '
        'ZusatzText_36
        '
        Me.ZusatzText_36.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ZusatzText_36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZusatzText_36.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.ZusatzText_36, "ZusatzText_36")
        Me.ZusatzText_36.Name = "ZusatzText_36"
        Me.HelpProvider1.SetShowHelp(Me.ZusatzText_36, CType(resources.GetObject("ZusatzText_36.ShowHelp"), Boolean))
        '
        'Betrag_H6
        '
        Me.Betrag_H6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_H6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_H6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_H6, "Betrag_H6")
        Me.Betrag_H6.Name = "Betrag_H6"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_H6, CType(resources.GetObject("Betrag_H6.ShowHelp"), Boolean))
        '
        'Betrag_S6
        '
        Me.Betrag_S6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_S6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_S6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_S6, "Betrag_S6")
        Me.Betrag_S6.Name = "Betrag_S6"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_S6, CType(resources.GetObject("Betrag_S6.ShowHelp"), Boolean))
        '
        'Combo_H6
        '
        Me.Combo_H6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_H6, "Combo_H6")
        Me.Combo_H6.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_H6.FormattingEnabled = True
        Me.Combo_H6.Name = "Combo_H6"
        Me.HelpProvider1.SetShowHelp(Me.Combo_H6, CType(resources.GetObject("Combo_H6.ShowHelp"), Boolean))
        '
        'Combo_S6
        '
        Me.Combo_S6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_S6, "Combo_S6")
        Me.Combo_S6.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_S6.FormattingEnabled = True
        Me.Combo_S6.Name = "Combo_S6"
        Me.HelpProvider1.SetShowHelp(Me.Combo_S6, CType(resources.GetObject("Combo_S6.ShowHelp"), Boolean))
        '
        'ZusatzText_35
        '
        Me.ZusatzText_35.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ZusatzText_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZusatzText_35.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.ZusatzText_35, "ZusatzText_35")
        Me.ZusatzText_35.Name = "ZusatzText_35"
        Me.HelpProvider1.SetShowHelp(Me.ZusatzText_35, CType(resources.GetObject("ZusatzText_35.ShowHelp"), Boolean))
        '
        'Betrag_H5
        '
        Me.Betrag_H5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_H5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_H5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_H5, "Betrag_H5")
        Me.Betrag_H5.Name = "Betrag_H5"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_H5, CType(resources.GetObject("Betrag_H5.ShowHelp"), Boolean))
        '
        'Betrag_S5
        '
        Me.Betrag_S5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_S5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_S5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_S5, "Betrag_S5")
        Me.Betrag_S5.Name = "Betrag_S5"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_S5, CType(resources.GetObject("Betrag_S5.ShowHelp"), Boolean))
        '
        'Combo_H5
        '
        Me.Combo_H5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_H5, "Combo_H5")
        Me.Combo_H5.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_H5.FormattingEnabled = True
        Me.Combo_H5.Name = "Combo_H5"
        Me.HelpProvider1.SetShowHelp(Me.Combo_H5, CType(resources.GetObject("Combo_H5.ShowHelp"), Boolean))
        '
        'Combo_S5
        '
        Me.Combo_S5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_S5, "Combo_S5")
        Me.Combo_S5.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_S5.FormattingEnabled = True
        Me.Combo_S5.Name = "Combo_S5"
        Me.HelpProvider1.SetShowHelp(Me.Combo_S5, CType(resources.GetObject("Combo_S5.ShowHelp"), Boolean))
        '
        'ZusatzText_34
        '
        Me.ZusatzText_34.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ZusatzText_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZusatzText_34.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.ZusatzText_34, "ZusatzText_34")
        Me.ZusatzText_34.Name = "ZusatzText_34"
        Me.HelpProvider1.SetShowHelp(Me.ZusatzText_34, CType(resources.GetObject("ZusatzText_34.ShowHelp"), Boolean))
        '
        'Betrag_H4
        '
        Me.Betrag_H4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_H4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_H4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_H4, "Betrag_H4")
        Me.Betrag_H4.Name = "Betrag_H4"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_H4, CType(resources.GetObject("Betrag_H4.ShowHelp"), Boolean))
        '
        'Betrag_S4
        '
        Me.Betrag_S4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_S4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_S4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_S4, "Betrag_S4")
        Me.Betrag_S4.Name = "Betrag_S4"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_S4, CType(resources.GetObject("Betrag_S4.ShowHelp"), Boolean))
        '
        'Combo_H4
        '
        Me.Combo_H4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_H4, "Combo_H4")
        Me.Combo_H4.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_H4.FormattingEnabled = True
        Me.Combo_H4.Name = "Combo_H4"
        Me.HelpProvider1.SetShowHelp(Me.Combo_H4, CType(resources.GetObject("Combo_H4.ShowHelp"), Boolean))
        '
        'Combo_S4
        '
        Me.Combo_S4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_S4, "Combo_S4")
        Me.Combo_S4.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_S4.FormattingEnabled = True
        Me.Combo_S4.Name = "Combo_S4"
        Me.HelpProvider1.SetShowHelp(Me.Combo_S4, CType(resources.GetObject("Combo_S4.ShowHelp"), Boolean))
        '
        'ZusatzText_33
        '
        Me.ZusatzText_33.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ZusatzText_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZusatzText_33.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.ZusatzText_33, "ZusatzText_33")
        Me.ZusatzText_33.Name = "ZusatzText_33"
        Me.HelpProvider1.SetShowHelp(Me.ZusatzText_33, CType(resources.GetObject("ZusatzText_33.ShowHelp"), Boolean))
        '
        'Betrag_H3
        '
        Me.Betrag_H3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_H3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_H3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_H3, "Betrag_H3")
        Me.Betrag_H3.Name = "Betrag_H3"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_H3, CType(resources.GetObject("Betrag_H3.ShowHelp"), Boolean))
        '
        'Betrag_S3
        '
        Me.Betrag_S3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_S3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_S3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_S3, "Betrag_S3")
        Me.Betrag_S3.Name = "Betrag_S3"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_S3, CType(resources.GetObject("Betrag_S3.ShowHelp"), Boolean))
        '
        'Combo_H3
        '
        Me.Combo_H3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_H3, "Combo_H3")
        Me.Combo_H3.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_H3.FormattingEnabled = True
        Me.Combo_H3.Name = "Combo_H3"
        Me.HelpProvider1.SetShowHelp(Me.Combo_H3, CType(resources.GetObject("Combo_H3.ShowHelp"), Boolean))
        '
        'Combo_S3
        '
        Me.Combo_S3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_S3, "Combo_S3")
        Me.Combo_S3.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_S3.FormattingEnabled = True
        Me.Combo_S3.Name = "Combo_S3"
        Me.HelpProvider1.SetShowHelp(Me.Combo_S3, CType(resources.GetObject("Combo_S3.ShowHelp"), Boolean))
        '
        'ZusatzText_32
        '
        Me.ZusatzText_32.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ZusatzText_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZusatzText_32.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.ZusatzText_32, "ZusatzText_32")
        Me.ZusatzText_32.Name = "ZusatzText_32"
        Me.HelpProvider1.SetShowHelp(Me.ZusatzText_32, CType(resources.GetObject("ZusatzText_32.ShowHelp"), Boolean))
        '
        'Betrag_H2
        '
        Me.Betrag_H2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_H2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_H2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_H2, "Betrag_H2")
        Me.Betrag_H2.Name = "Betrag_H2"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_H2, CType(resources.GetObject("Betrag_H2.ShowHelp"), Boolean))
        '
        'Betrag_S2
        '
        Me.Betrag_S2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_S2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_S2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_S2, "Betrag_S2")
        Me.Betrag_S2.Name = "Betrag_S2"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_S2, CType(resources.GetObject("Betrag_S2.ShowHelp"), Boolean))
        '
        'Combo_H2
        '
        Me.Combo_H2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_H2, "Combo_H2")
        Me.Combo_H2.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_H2.FormattingEnabled = True
        Me.Combo_H2.Name = "Combo_H2"
        Me.HelpProvider1.SetShowHelp(Me.Combo_H2, CType(resources.GetObject("Combo_H2.ShowHelp"), Boolean))
        '
        'Combo_S2
        '
        Me.Combo_S2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_S2, "Combo_S2")
        Me.Combo_S2.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_S2.FormattingEnabled = True
        Me.Combo_S2.Name = "Combo_S2"
        Me.HelpProvider1.SetShowHelp(Me.Combo_S2, CType(resources.GetObject("Combo_S2.ShowHelp"), Boolean))
        '
        'ZusatzText_31
        '
        Me.ZusatzText_31.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ZusatzText_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZusatzText_31.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.ZusatzText_31, "ZusatzText_31")
        Me.ZusatzText_31.Name = "ZusatzText_31"
        Me.HelpProvider1.SetShowHelp(Me.ZusatzText_31, CType(resources.GetObject("ZusatzText_31.ShowHelp"), Boolean))
        '
        'Betrag_H1
        '
        Me.Betrag_H1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_H1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_H1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_H1, "Betrag_H1")
        Me.Betrag_H1.Name = "Betrag_H1"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_H1, CType(resources.GetObject("Betrag_H1.ShowHelp"), Boolean))
        '
        'Betrag_S1
        '
        Me.Betrag_S1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_S1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_S1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_S1, "Betrag_S1")
        Me.Betrag_S1.Name = "Betrag_S1"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_S1, CType(resources.GetObject("Betrag_S1.ShowHelp"), Boolean))
        '
        'Combo_H1
        '
        Me.Combo_H1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_H1, "Combo_H1")
        Me.Combo_H1.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_H1.FormattingEnabled = True
        Me.Combo_H1.Name = "Combo_H1"
        Me.HelpProvider1.SetShowHelp(Me.Combo_H1, CType(resources.GetObject("Combo_H1.ShowHelp"), Boolean))
        '
        'Combo_S1
        '
        Me.Combo_S1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_S1, "Combo_S1")
        Me.Combo_S1.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_S1.FormattingEnabled = True
        Me.Combo_S1.Name = "Combo_S1"
        Me.HelpProvider1.SetShowHelp(Me.Combo_S1, CType(resources.GetObject("Combo_S1.ShowHelp"), Boolean))
        '
        'ZusatzText_30
        '
        Me.ZusatzText_30.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ZusatzText_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZusatzText_30.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.ZusatzText_30, "ZusatzText_30")
        Me.ZusatzText_30.Name = "ZusatzText_30"
        Me.HelpProvider1.SetShowHelp(Me.ZusatzText_30, CType(resources.GetObject("ZusatzText_30.ShowHelp"), Boolean))
        '
        'Betrag_H0
        '
        Me.Betrag_H0.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_H0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_H0.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_H0, "Betrag_H0")
        Me.Betrag_H0.Name = "Betrag_H0"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_H0, CType(resources.GetObject("Betrag_H0.ShowHelp"), Boolean))
        '
        'Betrag_S0
        '
        Me.Betrag_S0.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Betrag_S0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Betrag_S0.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Betrag_S0, "Betrag_S0")
        Me.Betrag_S0.Name = "Betrag_S0"
        Me.HelpProvider1.SetShowHelp(Me.Betrag_S0, CType(resources.GetObject("Betrag_S0.ShowHelp"), Boolean))
        '
        'Combo_H0
        '
        Me.Combo_H0.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_H0, "Combo_H0")
        Me.Combo_H0.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_H0.FormattingEnabled = True
        Me.Combo_H0.Name = "Combo_H0"
        Me.HelpProvider1.SetShowHelp(Me.Combo_H0, CType(resources.GetObject("Combo_H0.ShowHelp"), Boolean))
        '
        'Combo_S0
        '
        Me.Combo_S0.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo_S0, "Combo_S0")
        Me.Combo_S0.ForeColor = System.Drawing.Color.Yellow
        Me.Combo_S0.FormattingEnabled = True
        Me.Combo_S0.Name = "Combo_S0"
        Me.HelpProvider1.SetShowHelp(Me.Combo_S0, CType(resources.GetObject("Combo_S0.ShowHelp"), Boolean))
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'btnBelegnummer
        '
        Me.btnBelegnummer.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnBelegnummer, "btnBelegnummer")
        Me.btnBelegnummer.ForeColor = System.Drawing.Color.White
        Me.btnBelegnummer.Name = "btnBelegnummer"
        Me.HelpProvider1.SetShowHelp(Me.btnBelegnummer, CType(resources.GetObject("btnBelegnummer.ShowHelp"), Boolean))
        Me.btnBelegnummer.UseVisualStyleBackColor = False
        '
        'btnKalender
        '
        Me.btnKalender.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnKalender, "btnKalender")
        Me.btnKalender.ForeColor = System.Drawing.Color.White
        Me.btnKalender.Name = "btnKalender"
        Me.HelpProvider1.SetShowHelp(Me.btnKalender, CType(resources.GetObject("btnKalender.ShowHelp"), Boolean))
        Me.btnKalender.UseVisualStyleBackColor = False
        '
        'Label10a
        '
        resources.ApplyResources(Me.Label10a, "Label10a")
        Me.Label10a.BackColor = System.Drawing.Color.Transparent
        Me.Label10a.ForeColor = System.Drawing.Color.White
        Me.Label10a.Name = "Label10a"
        Me.HelpProvider1.SetShowHelp(Me.Label10a, CType(resources.GetObject("Label10a.ShowHelp"), Boolean))
        '
        'txtBeleg
        '
        Me.txtBeleg.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBeleg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBeleg.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBeleg, "txtBeleg")
        Me.txtBeleg.Name = "txtBeleg"
        Me.HelpProvider1.SetShowHelp(Me.txtBeleg, CType(resources.GetObject("txtBeleg.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'PanBuchen
        '
        Me.PanBuchen.Controls.Add(Me.panBisherigeBuchungen)
        Me.PanBuchen.Controls.Add(Me.panBuchungDetails)
        Me.PanBuchen.Controls.Add(Me.panDoppelbuchung)
        resources.ApplyResources(Me.PanBuchen, "PanBuchen")
        Me.PanBuchen.Name = "PanBuchen"
        '
        'Buchen_EingabePrivat
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.PanBuchen)
        Me.Controls.Add(Me.panBuchen_Uebersicht)
        Me.Name = "Buchen_EingabePrivat"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.panBuchen_Uebersicht.ResumeLayout(False)
        Me.panBuchen_Uebersicht.PerformLayout()
        Me.panBuchungDetails.ResumeLayout(False)
        Me.panBuchungDetails.PerformLayout()
        Me.OP_Ansicht.ResumeLayout(False)
        Me.OP_Ansicht.PerformLayout()
        Me.panBisherigeBuchungen.ResumeLayout(False)
        Me.panBisherigeBuchungen.PerformLayout()
        Me.panDoppelbuchung.ResumeLayout(False)
        Me.panDoppelbuchung.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanBuchen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
