<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class OP_Debitoren_verwalten
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OP_Debitoren_verwalten))
        Me.lvForderungen = New System.Windows.Forms.ListView()
        Me.ColGlaeubiger = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColDummy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColBeleg = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColBemerkung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColDatum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColRestschuld = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBemerkung = New System.Windows.Forms.TextBox()
        Me.txtKD = New System.Windows.Forms.TextBox()
        Me.BtnAdresse = New System.Windows.Forms.Button()
        Me.dtpTermindatum = New System.Windows.Forms.DateTimePicker()
        Me.dtpForderungsdatum = New System.Windows.Forms.DateTimePicker()
        Me.Bemerkungen = New System.Windows.Forms.Label()
        Me.Label2a = New System.Windows.Forms.Label()
        Me.cboKontoHaben_Ausgleich = New System.Windows.Forms.ComboBox()
        Me.cboKontoSoll_Ausgleich = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnBuchen = New System.Windows.Forms.Button()
        Me.btnZahlungseingang = New System.Windows.Forms.Button()
        Me.btnTerminverwaltung = New System.Windows.Forms.Button()
        Me.btnKalender = New System.Windows.Forms.Button()
        Me.cboMahnstufe = New System.Windows.Forms.ComboBox()
        Me.lblKontoHaben_Erstellung = New System.Windows.Forms.Label()
        Me.Label6a = New System.Windows.Forms.Label()
        Me.lblKontoSoll_Erstellung = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Bezeichnung4 = New System.Windows.Forms.Label()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.txtBeleg = New System.Windows.Forms.TextBox()
        Me.txtAdresse = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Bezeichnung12 = New System.Windows.Forms.Label()
        Me.Bezeichnung3 = New System.Windows.Forms.Label()
        Me.Bezeichnung2 = New System.Windows.Forms.Label()
        Me.Bezeichnung1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lblAdresse = New System.Windows.Forms.Label()
        Me.lvAlleForderungen = New System.Windows.Forms.ListView()
        Me.lblSchuldner = New System.Windows.Forms.Label()
        Me.Bezeichnung10 = New System.Windows.Forms.Label()
        Me.Bezeichnung11 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvForderungen
        '
        resources.ApplyResources(Me.lvForderungen, "lvForderungen")
        Me.lvForderungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lvForderungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvForderungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColGlaeubiger, Me.ColDummy, Me.ColBeleg, Me.ColBemerkung, Me.ColDatum, Me.ColRestschuld})
        Me.lvForderungen.ForeColor = System.Drawing.Color.Yellow
        Me.lvForderungen.FullRowSelect = True
        Me.lvForderungen.HideSelection = False
        Me.lvForderungen.Name = "lvForderungen"
        Me.HelpProvider1.SetShowHelp(Me.lvForderungen, CType(resources.GetObject("lvForderungen.ShowHelp"), Boolean))
        Me.lvForderungen.UseCompatibleStateImageBehavior = False
        Me.lvForderungen.View = System.Windows.Forms.View.Details
        '
        'ColGlaeubiger
        '
        resources.ApplyResources(Me.ColGlaeubiger, "ColGlaeubiger")
        '
        'ColDummy
        '
        resources.ApplyResources(Me.ColDummy, "ColDummy")
        '
        'ColBeleg
        '
        resources.ApplyResources(Me.ColBeleg, "ColBeleg")
        '
        'ColBemerkung
        '
        resources.ApplyResources(Me.ColBemerkung, "ColBemerkung")
        '
        'ColDatum
        '
        resources.ApplyResources(Me.ColDatum, "ColDatum")
        '
        'ColRestschuld
        '
        resources.ApplyResources(Me.ColRestschuld, "ColRestschuld")
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtBemerkung)
        Me.TabPage1.Controls.Add(Me.txtKD)
        Me.TabPage1.Controls.Add(Me.BtnAdresse)
        Me.TabPage1.Controls.Add(Me.dtpTermindatum)
        Me.TabPage1.Controls.Add(Me.dtpForderungsdatum)
        Me.TabPage1.Controls.Add(Me.Bemerkungen)
        Me.TabPage1.Controls.Add(Me.Label2a)
        Me.TabPage1.Controls.Add(Me.cboKontoHaben_Ausgleich)
        Me.TabPage1.Controls.Add(Me.cboKontoSoll_Ausgleich)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.btnBuchen)
        Me.TabPage1.Controls.Add(Me.btnZahlungseingang)
        Me.TabPage1.Controls.Add(Me.btnTerminverwaltung)
        Me.TabPage1.Controls.Add(Me.btnKalender)
        Me.TabPage1.Controls.Add(Me.cboMahnstufe)
        Me.TabPage1.Controls.Add(Me.lblKontoHaben_Erstellung)
        Me.TabPage1.Controls.Add(Me.Label6a)
        Me.TabPage1.Controls.Add(Me.lblKontoSoll_Erstellung)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Bezeichnung4)
        Me.TabPage1.Controls.Add(Me.txtBetrag)
        Me.TabPage1.Controls.Add(Me.txtBeleg)
        Me.TabPage1.Controls.Add(Me.txtAdresse)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Bezeichnung12)
        Me.TabPage1.Controls.Add(Me.Bezeichnung3)
        Me.TabPage1.Controls.Add(Me.Bezeichnung2)
        Me.TabPage1.Controls.Add(Me.Bezeichnung1)
        Me.TabPage1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'txtBemerkung
        '
        Me.txtBemerkung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBemerkung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBemerkung.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBemerkung, "txtBemerkung")
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.HelpProvider1.SetShowHelp(Me.txtBemerkung, CType(resources.GetObject("txtBemerkung.ShowHelp"), Boolean))
        '
        'txtKD
        '
        Me.txtKD.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKD.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKD, "txtKD")
        Me.txtKD.Name = "txtKD"
        Me.HelpProvider1.SetShowHelp(Me.txtKD, CType(resources.GetObject("txtKD.ShowHelp"), Boolean))
        '
        'BtnAdresse
        '
        Me.BtnAdresse.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresse.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.BtnAdresse, "BtnAdresse")
        Me.BtnAdresse.Name = "BtnAdresse"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse, CType(resources.GetObject("BtnAdresse.ShowHelp"), Boolean))
        '
        'dtpTermindatum
        '
        Me.dtpTermindatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpTermindatum, "dtpTermindatum")
        Me.dtpTermindatum.Name = "dtpTermindatum"
        '
        'dtpForderungsdatum
        '
        Me.dtpForderungsdatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpForderungsdatum, "dtpForderungsdatum")
        Me.dtpForderungsdatum.Name = "dtpForderungsdatum"
        '
        'Bemerkungen
        '
        resources.ApplyResources(Me.Bemerkungen, "Bemerkungen")
        Me.Bemerkungen.Name = "Bemerkungen"
        Me.HelpProvider1.SetShowHelp(Me.Bemerkungen, CType(resources.GetObject("Bemerkungen.ShowHelp"), Boolean))
        '
        'Label2a
        '
        resources.ApplyResources(Me.Label2a, "Label2a")
        Me.Label2a.Name = "Label2a"
        Me.HelpProvider1.SetShowHelp(Me.Label2a, CType(resources.GetObject("Label2a.ShowHelp"), Boolean))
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
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'btnBuchen
        '
        Me.btnBuchen.BackColor = System.Drawing.Color.Transparent
        Me.btnBuchen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnBuchen.Image = My.Resources.Resources.i_buchen
        resources.ApplyResources(Me.btnBuchen, "btnBuchen")
        Me.btnBuchen.Name = "btnBuchen"
        Me.HelpProvider1.SetShowHelp(Me.btnBuchen, CType(resources.GetObject("btnBuchen.ShowHelp"), Boolean))
        '
        'btnZahlungseingang
        '
        Me.btnZahlungseingang.BackColor = System.Drawing.Color.Transparent
        Me.btnZahlungseingang.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.btnZahlungseingang, "btnZahlungseingang")
        Me.btnZahlungseingang.Name = "btnZahlungseingang"
        Me.HelpProvider1.SetShowHelp(Me.btnZahlungseingang, CType(resources.GetObject("btnZahlungseingang.ShowHelp"), Boolean))
        '
        'btnTerminverwaltung
        '
        Me.btnTerminverwaltung.BackColor = System.Drawing.Color.Transparent
        Me.btnTerminverwaltung.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.btnTerminverwaltung, "btnTerminverwaltung")
        Me.btnTerminverwaltung.Name = "btnTerminverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.btnTerminverwaltung, CType(resources.GetObject("btnTerminverwaltung.ShowHelp"), Boolean))
        '
        'btnKalender
        '
        Me.btnKalender.BackColor = System.Drawing.Color.Transparent
        Me.btnKalender.DialogResult = System.Windows.Forms.DialogResult.None
        resources.ApplyResources(Me.btnKalender, "btnKalender")
        Me.btnKalender.Name = "btnKalender"
        Me.HelpProvider1.SetShowHelp(Me.btnKalender, CType(resources.GetObject("btnKalender.ShowHelp"), Boolean))
        '
        'cboMahnstufe
        '
        Me.cboMahnstufe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboMahnstufe, "cboMahnstufe")
        Me.cboMahnstufe.ForeColor = System.Drawing.Color.Yellow
        Me.cboMahnstufe.FormattingEnabled = True
        Me.cboMahnstufe.Name = "cboMahnstufe"
        Me.HelpProvider1.SetShowHelp(Me.cboMahnstufe, CType(resources.GetObject("cboMahnstufe.ShowHelp"), Boolean))
        '
        'lblKontoHaben_Erstellung
        '
        Me.lblKontoHaben_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblKontoHaben_Erstellung, "lblKontoHaben_Erstellung")
        Me.lblKontoHaben_Erstellung.Name = "lblKontoHaben_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.lblKontoHaben_Erstellung, CType(resources.GetObject("lblKontoHaben_Erstellung.ShowHelp"), Boolean))
        '
        'Label6a
        '
        resources.ApplyResources(Me.Label6a, "Label6a")
        Me.Label6a.Name = "Label6a"
        Me.HelpProvider1.SetShowHelp(Me.Label6a, CType(resources.GetObject("Label6a.ShowHelp"), Boolean))
        '
        'lblKontoSoll_Erstellung
        '
        Me.lblKontoSoll_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblKontoSoll_Erstellung, "lblKontoSoll_Erstellung")
        Me.lblKontoSoll_Erstellung.Name = "lblKontoSoll_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.lblKontoSoll_Erstellung, CType(resources.GetObject("lblKontoSoll_Erstellung.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Bezeichnung4
        '
        resources.ApplyResources(Me.Bezeichnung4, "Bezeichnung4")
        Me.Bezeichnung4.Name = "Bezeichnung4"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung4, CType(resources.GetObject("Bezeichnung4.ShowHelp"), Boolean))
        '
        'txtBetrag
        '
        Me.txtBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBetrag.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtBetrag, "txtBetrag")
        Me.txtBetrag.Name = "txtBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtBetrag, CType(resources.GetObject("txtBetrag.ShowHelp"), Boolean))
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
        'txtAdresse
        '
        Me.txtAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAdresse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAdresse, "txtAdresse")
        Me.txtAdresse.ForeColor = System.Drawing.Color.Yellow
        Me.txtAdresse.Name = "txtAdresse"
        Me.HelpProvider1.SetShowHelp(Me.txtAdresse, CType(resources.GetObject("txtAdresse.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Bezeichnung12
        '
        resources.ApplyResources(Me.Bezeichnung12, "Bezeichnung12")
        Me.Bezeichnung12.Name = "Bezeichnung12"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung12, CType(resources.GetObject("Bezeichnung12.ShowHelp"), Boolean))
        '
        'Bezeichnung3
        '
        resources.ApplyResources(Me.Bezeichnung3, "Bezeichnung3")
        Me.Bezeichnung3.Name = "Bezeichnung3"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung3, CType(resources.GetObject("Bezeichnung3.ShowHelp"), Boolean))
        '
        'Bezeichnung2
        '
        resources.ApplyResources(Me.Bezeichnung2, "Bezeichnung2")
        Me.Bezeichnung2.Name = "Bezeichnung2"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung2, CType(resources.GetObject("Bezeichnung2.ShowHelp"), Boolean))
        '
        'Bezeichnung1
        '
        resources.ApplyResources(Me.Bezeichnung1, "Bezeichnung1")
        Me.Bezeichnung1.Name = "Bezeichnung1"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung1, CType(resources.GetObject("Bezeichnung1.ShowHelp"), Boolean))
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.lblAdresse)
        Me.TabPage3.Controls.Add(Me.lvAlleForderungen)
        Me.TabPage3.Controls.Add(Me.lblSchuldner)
        Me.TabPage3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
        '
        'lblAdresse
        '
        Me.lblAdresse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblAdresse, "lblAdresse")
        Me.lblAdresse.Name = "lblAdresse"
        Me.HelpProvider1.SetShowHelp(Me.lblAdresse, CType(resources.GetObject("lblAdresse.ShowHelp"), Boolean))
        '
        'lvAlleForderungen
        '
        resources.ApplyResources(Me.lvAlleForderungen, "lvAlleForderungen")
        Me.lvAlleForderungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lvAlleForderungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvAlleForderungen.ForeColor = System.Drawing.Color.Yellow
        Me.lvAlleForderungen.HideSelection = False
        Me.lvAlleForderungen.Name = "lvAlleForderungen"
        Me.HelpProvider1.SetShowHelp(Me.lvAlleForderungen, CType(resources.GetObject("lvAlleForderungen.ShowHelp"), Boolean))
        Me.lvAlleForderungen.UseCompatibleStateImageBehavior = False
        Me.lvAlleForderungen.View = System.Windows.Forms.View.Details
        '
        'lblSchuldner
        '
        resources.ApplyResources(Me.lblSchuldner, "lblSchuldner")
        Me.lblSchuldner.Name = "lblSchuldner"
        Me.HelpProvider1.SetShowHelp(Me.lblSchuldner, CType(resources.GetObject("lblSchuldner.ShowHelp"), Boolean))
        '
        'Bezeichnung10
        '
        resources.ApplyResources(Me.Bezeichnung10, "Bezeichnung10")
        Me.Bezeichnung10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Bezeichnung10.Name = "Bezeichnung10"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung10, CType(resources.GetObject("Bezeichnung10.ShowHelp"), Boolean))
        '
        'Bezeichnung11
        '
        resources.ApplyResources(Me.Bezeichnung11, "Bezeichnung11")
        Me.Bezeichnung11.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung11.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung11.Name = "Bezeichnung11"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung11, CType(resources.GetObject("Bezeichnung11.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'OP_Debitoren_verwalten
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Bezeichnung11)
        Me.Controls.Add(Me.Bezeichnung10)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lvForderungen)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OP_Debitoren_verwalten"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lvForderungen As ListView
    Friend WithEvents ColGlaeubiger As ColumnHeader
    Friend WithEvents ColDummy As ColumnHeader
    Friend WithEvents ColBeleg As ColumnHeader
    Friend WithEvents ColBemerkung As ColumnHeader
    Friend WithEvents ColDatum As ColumnHeader
    Friend WithEvents ColRestschuld As ColumnHeader
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label15 As Label
    Friend WithEvents Bezeichnung12 As Label
    Friend WithEvents Bezeichnung3 As Label
    Friend WithEvents Bezeichnung2 As Label
    Friend WithEvents Bezeichnung1 As Label
    Friend WithEvents cboMahnstufe As ComboBox
    Friend WithEvents lblKontoHaben_Erstellung As Label
    Friend WithEvents Label6a As Label
    Friend WithEvents lblKontoSoll_Erstellung As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Bezeichnung4 As Label
    Friend WithEvents txtBetrag As TextBox
    Friend WithEvents txtBeleg As TextBox
    Friend WithEvents txtAdresse As TextBox
    Friend WithEvents Bemerkungen As Label
    Friend WithEvents Label2a As Label
    Friend WithEvents cboKontoHaben_Ausgleich As ComboBox
    Friend WithEvents cboKontoSoll_Ausgleich As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents btnBuchen As Button
    Friend WithEvents btnZahlungseingang As Button
    Friend WithEvents btnTerminverwaltung As Button
    Friend WithEvents btnKalender As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents txtKD As TextBox
    Friend WithEvents lblAdresse As Label
    Friend WithEvents lvAlleForderungen As ListView
    Friend WithEvents lblSchuldner As Label
    Friend WithEvents Bezeichnung10 As Label
    Friend WithEvents Bezeichnung11 As Label
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents dtpTermindatum As DateTimePicker
    Friend WithEvents dtpForderungsdatum As DateTimePicker
    Friend WithEvents BtnAdresse As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBemerkung As TextBox
End Class
