Imports FIMAN
Namespace Global.FENROLOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OP_Kreditoren_verwalten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OP_Kreditoren_verwalten))
        Me.LvOPK = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Bezeichnung15 = New System.Windows.Forms.Label()
        Me.lblSumme = New System.Windows.Forms.Label()
        Me.LblSummeText = New System.Windows.Forms.Label()
        Me.LblRestschuldText = New System.Windows.Forms.Label()
        Me.LblKundennummer = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CboMahnstufe = New System.Windows.Forms.ComboBox()
        Me.BtnAdresseSchluessel = New System.Windows.Forms.Button()
        Me.TxtAdresseSchluessel = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpTermin = New System.Windows.Forms.DateTimePicker()
        Me.dtpRechnungsdatum = New System.Windows.Forms.DateTimePicker()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Bezeichnung13 = New System.Windows.Forms.Label()
        Me.btnUeberweisung = New System.Windows.Forms.Button()
        Me.btnTerminverwaltung = New System.Windows.Forms.Button()
        Me.btnKalender = New System.Windows.Forms.Button()
        Me.lblRestschuld = New System.Windows.Forms.Label()
        Me.Bezeichnung14 = New System.Windows.Forms.Label()
        Me.txtBemerkung = New System.Windows.Forms.TextBox()
        Me.txtZahlungen = New System.Windows.Forms.TextBox()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.txtBeleg = New System.Windows.Forms.TextBox()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.txtNachname = New System.Windows.Forms.TextBox()
        Me.Bezeichnung11 = New System.Windows.Forms.Label()
        Me.Bezeichnung10 = New System.Windows.Forms.Label()
        Me.Bezeichnung9 = New System.Windows.Forms.Label()
        Me.Bezeichnung8 = New System.Windows.Forms.Label()
        Me.Bezeichnung7 = New System.Windows.Forms.Label()
        Me.Bezeichnung6 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTelefax = New System.Windows.Forms.TextBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.txtBemerkung2 = New System.Windows.Forms.TextBox()
        Me.txtKundennummer = New System.Windows.Forms.TextBox()
        Me.txtTelefon = New System.Windows.Forms.TextBox()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.txtTitel = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LvOPK
        '
        resources.ApplyResources(Me.LvOPK, "LvOPK")
        Me.LvOPK.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvOPK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvOPK.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.LvOPK.ForeColor = System.Drawing.Color.Yellow
        Me.LvOPK.FullRowSelect = True
        Me.LvOPK.HideSelection = False
        Me.LvOPK.Name = "LvOPK"
        Me.HelpProvider1.SetShowHelp(Me.LvOPK, CType(resources.GetObject("LvOPK.ShowHelp"), Boolean))
        Me.LvOPK.UseCompatibleStateImageBehavior = False
        Me.LvOPK.View = System.Windows.Forms.View.Details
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
        'Bezeichnung15
        '
        resources.ApplyResources(Me.Bezeichnung15, "Bezeichnung15")
        Me.Bezeichnung15.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung15.Name = "Bezeichnung15"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung15, CType(resources.GetObject("Bezeichnung15.ShowHelp"), Boolean))
        '
        'LblSummeText
        '
        resources.ApplyResources(Me.LblSummeText, "LblSummeText")
        Me.LblSummeText.Name = "LblSummeText"
        '
        'LblRestschuldText
        '
        resources.ApplyResources(Me.LblRestschuldText, "LblRestschuldText")
        Me.LblRestschuldText.Name = "LblRestschuldText"
        '
        'LblKundennummer
        '
        resources.ApplyResources(Me.LblKundennummer, "LblKundennummer")
        Me.LblKundennummer.Name = "LblKundennummer"
        '
        'lblSumme
        '
        resources.ApplyResources(Me.lblSumme, "lblSumme")
        Me.lblSumme.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSumme.Name = "lblSumme"
        Me.HelpProvider1.SetShowHelp(Me.lblSumme, CType(resources.GetObject("lblSumme.ShowHelp"), Boolean))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.LblRestschuldText)
        Me.TabPage1.Controls.Add(Me.CboMahnstufe)
        Me.TabPage1.Controls.Add(Me.BtnAdresseSchluessel)
        Me.TabPage1.Controls.Add(Me.TxtAdresseSchluessel)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.dtpTermin)
        Me.TabPage1.Controls.Add(Me.dtpRechnungsdatum)
        Me.TabPage1.Controls.Add(Me.Command3)
        Me.TabPage1.Controls.Add(Me.Bezeichnung13)
        Me.TabPage1.Controls.Add(Me.btnUeberweisung)
        Me.TabPage1.Controls.Add(Me.btnTerminverwaltung)
        Me.TabPage1.Controls.Add(Me.btnKalender)
        Me.TabPage1.Controls.Add(Me.lblRestschuld)
        Me.TabPage1.Controls.Add(Me.Bezeichnung14)
        Me.TabPage1.Controls.Add(Me.txtBemerkung)
        Me.TabPage1.Controls.Add(Me.txtZahlungen)
        Me.TabPage1.Controls.Add(Me.txtBetrag)
        Me.TabPage1.Controls.Add(Me.txtBeleg)
        Me.TabPage1.Controls.Add(Me.txtVorname)
        Me.TabPage1.Controls.Add(Me.txtNachname)
        Me.TabPage1.Controls.Add(Me.Bezeichnung11)
        Me.TabPage1.Controls.Add(Me.Bezeichnung10)
        Me.TabPage1.Controls.Add(Me.Bezeichnung9)
        Me.TabPage1.Controls.Add(Me.Bezeichnung8)
        Me.TabPage1.Controls.Add(Me.Bezeichnung7)
        Me.TabPage1.Controls.Add(Me.Bezeichnung6)
        Me.TabPage1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'CboMahnstufe
        '
        Me.CboMahnstufe.FormattingEnabled = True
        resources.ApplyResources(Me.CboMahnstufe, "CboMahnstufe")
        Me.CboMahnstufe.Name = "CboMahnstufe"
        '
        'BtnAdresseSchluessel
        '
        Me.BtnAdresseSchluessel.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresseSchluessel.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.BtnAdresseSchluessel, "BtnAdresseSchluessel")
        Me.BtnAdresseSchluessel.Name = "BtnAdresseSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresseSchluessel, CType(resources.GetObject("BtnAdresseSchluessel.ShowHelp"), Boolean))
        Me.BtnAdresseSchluessel.UseVisualStyleBackColor = False
        '
        'TxtAdresseSchluessel
        '
        Me.TxtAdresseSchluessel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAdresseSchluessel, "TxtAdresseSchluessel")
        Me.TxtAdresseSchluessel.Name = "TxtAdresseSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel, CType(resources.GetObject("TxtAdresseSchluessel.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'dtpTermin
        '
        Me.dtpTermin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpTermin, "dtpTermin")
        Me.dtpTermin.Name = "dtpTermin"
        '
        'dtpRechnungsdatum
        '
        Me.dtpRechnungsdatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpRechnungsdatum, "dtpRechnungsdatum")
        Me.dtpRechnungsdatum.Name = "dtpRechnungsdatum"
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.Color.Transparent
        Me.Command3.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Command3, "Command3")
        Me.Command3.Name = "Command3"
        Me.HelpProvider1.SetShowHelp(Me.Command3, CType(resources.GetObject("Command3.ShowHelp"), Boolean))
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Bezeichnung13
        '
        resources.ApplyResources(Me.Bezeichnung13, "Bezeichnung13")
        Me.Bezeichnung13.Name = "Bezeichnung13"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung13, CType(resources.GetObject("Bezeichnung13.ShowHelp"), Boolean))
        '
        'btnUeberweisung
        '
        Me.btnUeberweisung.BackColor = System.Drawing.Color.Transparent
        Me.btnUeberweisung.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btnUeberweisung, "btnUeberweisung")
        Me.btnUeberweisung.Name = "btnUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.btnUeberweisung, CType(resources.GetObject("btnUeberweisung.ShowHelp"), Boolean))
        Me.btnUeberweisung.UseVisualStyleBackColor = False
        '
        'btnTerminverwaltung
        '
        Me.btnTerminverwaltung.BackColor = System.Drawing.Color.Transparent
        Me.btnTerminverwaltung.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btnTerminverwaltung, "btnTerminverwaltung")
        Me.btnTerminverwaltung.Name = "btnTerminverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.btnTerminverwaltung, CType(resources.GetObject("btnTerminverwaltung.ShowHelp"), Boolean))
        Me.btnTerminverwaltung.UseVisualStyleBackColor = False
        '
        'btnKalender
        '
        Me.btnKalender.BackColor = System.Drawing.Color.Transparent
        Me.btnKalender.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btnKalender, "btnKalender")
        Me.btnKalender.Name = "btnKalender"
        Me.HelpProvider1.SetShowHelp(Me.btnKalender, CType(resources.GetObject("btnKalender.ShowHelp"), Boolean))
        Me.btnKalender.UseVisualStyleBackColor = False
        '
        'lblRestschuld
        '
        Me.lblRestschuld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblRestschuld, "lblRestschuld")
        Me.lblRestschuld.Name = "lblRestschuld"
        Me.HelpProvider1.SetShowHelp(Me.lblRestschuld, CType(resources.GetObject("lblRestschuld.ShowHelp"), Boolean))
        '
        'Bezeichnung14
        '
        resources.ApplyResources(Me.Bezeichnung14, "Bezeichnung14")
        Me.Bezeichnung14.Name = "Bezeichnung14"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung14, CType(resources.GetObject("Bezeichnung14.ShowHelp"), Boolean))
        '
        'txtBemerkung
        '
        Me.txtBemerkung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBemerkung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBemerkung, "txtBemerkung")
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.HelpProvider1.SetShowHelp(Me.txtBemerkung, CType(resources.GetObject("txtBemerkung.ShowHelp"), Boolean))
        '
        'txtZahlungen
        '
        Me.txtZahlungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZahlungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZahlungen, "txtZahlungen")
        Me.txtZahlungen.Name = "txtZahlungen"
        Me.HelpProvider1.SetShowHelp(Me.txtZahlungen, CType(resources.GetObject("txtZahlungen.ShowHelp"), Boolean))
        '
        'txtBetrag
        '
        Me.txtBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetrag, "txtBetrag")
        Me.txtBetrag.Name = "txtBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtBetrag, CType(resources.GetObject("txtBetrag.ShowHelp"), Boolean))
        '
        'txtBeleg
        '
        Me.txtBeleg.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBeleg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBeleg, "txtBeleg")
        Me.txtBeleg.Name = "txtBeleg"
        Me.HelpProvider1.SetShowHelp(Me.txtBeleg, CType(resources.GetObject("txtBeleg.ShowHelp"), Boolean))
        '
        'txtVorname
        '
        Me.txtVorname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVorname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVorname, "txtVorname")
        Me.txtVorname.Name = "txtVorname"
        Me.HelpProvider1.SetShowHelp(Me.txtVorname, CType(resources.GetObject("txtVorname.ShowHelp"), Boolean))
        '
        'txtNachname
        '
        Me.txtNachname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtNachname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNachname, "txtNachname")
        Me.txtNachname.Name = "txtNachname"
        Me.HelpProvider1.SetShowHelp(Me.txtNachname, CType(resources.GetObject("txtNachname.ShowHelp"), Boolean))
        '
        'Bezeichnung11
        '
        resources.ApplyResources(Me.Bezeichnung11, "Bezeichnung11")
        Me.Bezeichnung11.Name = "Bezeichnung11"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung11, CType(resources.GetObject("Bezeichnung11.ShowHelp"), Boolean))
        '
        'Bezeichnung10
        '
        resources.ApplyResources(Me.Bezeichnung10, "Bezeichnung10")
        Me.Bezeichnung10.Name = "Bezeichnung10"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung10, CType(resources.GetObject("Bezeichnung10.ShowHelp"), Boolean))
        '
        'Bezeichnung9
        '
        resources.ApplyResources(Me.Bezeichnung9, "Bezeichnung9")
        Me.Bezeichnung9.Name = "Bezeichnung9"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung9, CType(resources.GetObject("Bezeichnung9.ShowHelp"), Boolean))
        '
        'Bezeichnung8
        '
        resources.ApplyResources(Me.Bezeichnung8, "Bezeichnung8")
        Me.Bezeichnung8.Name = "Bezeichnung8"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung8, CType(resources.GetObject("Bezeichnung8.ShowHelp"), Boolean))
        '
        'Bezeichnung7
        '
        resources.ApplyResources(Me.Bezeichnung7, "Bezeichnung7")
        Me.Bezeichnung7.Name = "Bezeichnung7"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung7, CType(resources.GetObject("Bezeichnung7.ShowHelp"), Boolean))
        '
        'Bezeichnung6
        '
        resources.ApplyResources(Me.Bezeichnung6, "Bezeichnung6")
        Me.Bezeichnung6.Name = "Bezeichnung6"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung6, CType(resources.GetObject("Bezeichnung6.ShowHelp"), Boolean))
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.LblKundennummer)
        Me.TabPage2.Controls.Add(Me.txtTelefax)
        Me.TabPage2.Controls.Add(Me.txtOrt)
        Me.TabPage2.Controls.Add(Me.txtName2)
        Me.TabPage2.Controls.Add(Me.txtBemerkung2)
        Me.TabPage2.Controls.Add(Me.txtKundennummer)
        Me.TabPage2.Controls.Add(Me.txtTelefon)
        Me.TabPage2.Controls.Add(Me.txtPLZ)
        Me.TabPage2.Controls.Add(Me.txtStrasse)
        Me.TabPage2.Controls.Add(Me.txtName1)
        Me.TabPage2.Controls.Add(Me.txtTitel)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'txtTelefax
        '
        Me.txtTelefax.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTelefax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTelefax, "txtTelefax")
        Me.txtTelefax.Name = "txtTelefax"
        Me.HelpProvider1.SetShowHelp(Me.txtTelefax, CType(resources.GetObject("txtTelefax.ShowHelp"), Boolean))
        '
        'txtOrt
        '
        Me.txtOrt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOrt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtOrt, "txtOrt")
        Me.txtOrt.Name = "txtOrt"
        Me.HelpProvider1.SetShowHelp(Me.txtOrt, CType(resources.GetObject("txtOrt.ShowHelp"), Boolean))
        '
        'txtName2
        '
        Me.txtName2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtName2, "txtName2")
        Me.txtName2.Name = "txtName2"
        Me.HelpProvider1.SetShowHelp(Me.txtName2, CType(resources.GetObject("txtName2.ShowHelp"), Boolean))
        '
        'txtBemerkung2
        '
        Me.txtBemerkung2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBemerkung2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBemerkung2, "txtBemerkung2")
        Me.txtBemerkung2.Name = "txtBemerkung2"
        Me.HelpProvider1.SetShowHelp(Me.txtBemerkung2, CType(resources.GetObject("txtBemerkung2.ShowHelp"), Boolean))
        '
        'txtKundennummer
        '
        Me.txtKundennummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKundennummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKundennummer, "txtKundennummer")
        Me.txtKundennummer.Name = "txtKundennummer"
        Me.HelpProvider1.SetShowHelp(Me.txtKundennummer, CType(resources.GetObject("txtKundennummer.ShowHelp"), Boolean))
        '
        'txtTelefon
        '
        Me.txtTelefon.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTelefon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTelefon, "txtTelefon")
        Me.txtTelefon.Name = "txtTelefon"
        Me.HelpProvider1.SetShowHelp(Me.txtTelefon, CType(resources.GetObject("txtTelefon.ShowHelp"), Boolean))
        '
        'txtPLZ
        '
        Me.txtPLZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPLZ, "txtPLZ")
        Me.txtPLZ.Name = "txtPLZ"
        Me.HelpProvider1.SetShowHelp(Me.txtPLZ, CType(resources.GetObject("txtPLZ.ShowHelp"), Boolean))
        '
        'txtStrasse
        '
        Me.txtStrasse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtStrasse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtStrasse, "txtStrasse")
        Me.txtStrasse.Name = "txtStrasse"
        Me.HelpProvider1.SetShowHelp(Me.txtStrasse, CType(resources.GetObject("txtStrasse.ShowHelp"), Boolean))
        '
        'txtName1
        '
        Me.txtName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtName1, "txtName1")
        Me.txtName1.Name = "txtName1"
        Me.HelpProvider1.SetShowHelp(Me.txtName1, CType(resources.GetObject("txtName1.ShowHelp"), Boolean))
        '
        'txtTitel
        '
        Me.txtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTitel, "txtTitel")
        Me.txtTitel.Name = "txtTitel"
        Me.HelpProvider1.SetShowHelp(Me.txtTitel, CType(resources.GetObject("txtTitel.ShowHelp"), Boolean))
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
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
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'OP_Kreditoren_verwalten
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.lbFehler)
        Me.Controls.Add(Me.Bezeichnung15)
        Me.Controls.Add(Me.lblSumme)
        Me.Controls.Add(Me.LblSummeText)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.LvOPK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OP_Kreditoren_verwalten"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LvOPK As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Bezeichnung15 As System.Windows.Forms.Label
    Friend WithEvents lblSumme As System.Windows.Forms.Label
    Friend WithEvents LblSummeText As System.Windows.Forms.Label
    Friend WithEvents LblRestschuldText As System.Windows.Forms.Label
    Friend WithEvents LblKundennummer As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Bezeichnung13 As System.Windows.Forms.Label
    Friend WithEvents btnUeberweisung As System.Windows.Forms.Button
    Friend WithEvents btnTerminverwaltung As System.Windows.Forms.Button
    Friend WithEvents btnKalender As System.Windows.Forms.Button
    Friend WithEvents lblRestschuld As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung14 As System.Windows.Forms.Label
    Friend WithEvents txtBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents txtZahlungen As System.Windows.Forms.TextBox
    Friend WithEvents txtBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtBeleg As System.Windows.Forms.TextBox
    Friend WithEvents txtVorname As System.Windows.Forms.TextBox
    Friend WithEvents txtNachname As System.Windows.Forms.TextBox
    Friend WithEvents Bezeichnung11 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung10 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung9 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung8 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung7 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung6 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTelefax As System.Windows.Forms.TextBox
    Friend WithEvents txtOrt As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBemerkung2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKundennummer As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefon As System.Windows.Forms.TextBox
    Friend WithEvents txtPLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtStrasse As System.Windows.Forms.TextBox
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTitel As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dtpTermin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpRechnungsdatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents BtnAdresseSchluessel As System.Windows.Forms.Button
    Friend WithEvents TxtAdresseSchluessel As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents CboMahnstufe As ComboBox
End Class
End Namespace
