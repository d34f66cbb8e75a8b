<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Konten_Info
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Konten_Info))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblKontonummer = New System.Windows.Forms.Label()
        Me.TxtKurzzeichen = New System.Windows.Forms.TextBox()
        Me.TxtText1 = New System.Windows.Forms.TextBox()
        Me.TxtText2 = New System.Windows.Forms.TextBox()
        Me.TxtText3 = New System.Windows.Forms.TextBox()
        Me.panSonstiges = New System.Windows.Forms.Panel()
        Me.chkKontosperre = New System.Windows.Forms.CheckBox()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.chkSparkonto = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnAdresse = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtAdresse = New System.Windows.Forms.TextBox()
        Me.Label9a = New System.Windows.Forms.Label()
        Me.cboErloesberichtigung = New System.Windows.Forms.ComboBox()
        Me.cboUnterkonto = New System.Windows.Forms.ComboBox()
        Me.konto2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.konto1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.panUmsatzsteuer = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label14a = New System.Windows.Forms.Label()
        Me.CbUmsatzsteuer = New System.Windows.Forms.ComboBox()
        Me.CkUmsatzsteuerabzug = New System.Windows.Forms.CheckBox()
        Me.panBilanzgliederung = New System.Windows.Forms.Panel()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TxtGliederungstext = New System.Windows.Forms.Label()
        Me.LbKomplexeGliederung = New System.Windows.Forms.ListBox()
        Me.LbEinfacheGliederung = New System.Windows.Forms.ListBox()
        Me.Label22a = New System.Windows.Forms.Label()
        Me.Label21a = New System.Windows.Forms.Label()
        Me.panKonteninfos = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblSaldoHaben = New System.Windows.Forms.Label()
        Me.LblSaldoSoll = New System.Windows.Forms.Label()
        Me.LblKontostandHaben = New System.Windows.Forms.Label()
        Me.LblKontostandSoll = New System.Windows.Forms.Label()
        Me.LblBisherigeBuchungen = New System.Windows.Forms.Label()
        Me.LblAnfangsbestand = New System.Windows.Forms.Label()
        Me.LblAngelegt = New System.Windows.Forms.Label()
        Me.LblKontenklasse = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.panOnlineBanking = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtBIC = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtIBAN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnHBCIKontakt = New System.Windows.Forms.Button()
        Me.CbContacts = New System.Windows.Forms.ComboBox()
        Me.BtnBankname = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtBankKontonummer = New System.Windows.Forms.TextBox()
        Me.TxtBLZ = New System.Windows.Forms.TextBox()
        Me.TxtBankname = New System.Windows.Forms.TextBox()
        Me.CbPinTan = New System.Windows.Forms.CheckBox()
        Me.CbHBCI = New System.Windows.Forms.CheckBox()
        Me.CbDTA = New System.Windows.Forms.CheckBox()
        Me.CbOnlineKonto = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.cboJahr = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblName2 = New System.Windows.Forms.Label()
        Me.LblName3 = New System.Windows.Forms.Label()
        Me.LblBelegt = New System.Windows.Forms.Label()
        Me.LblKennzahlJahr1 = New System.Windows.Forms.Label()
        Me.LblKennzahlJahr2 = New System.Windows.Forms.Label()
        Me.LblKennzahlVor1 = New System.Windows.Forms.Label()
        Me.LblKennzahlVor2 = New System.Windows.Forms.Label()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.BtnSichern = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.RbBilanzgliederung = New System.Windows.Forms.RibbonButton()
        Me.RbUmsatzsteuer = New System.Windows.Forms.RibbonButton()
        Me.RbKonteninfos = New System.Windows.Forms.RibbonButton()
        Me.RbOnlineBanking = New System.Windows.Forms.RibbonButton()
        Me.RbDokumente = New System.Windows.Forms.RibbonButton()
        Me.RbSonstiges = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.BtnHilfe = New System.Windows.Forms.RibbonButton()
        Me.LblKontoBelegt = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtBemerkungen = New System.Windows.Forms.TextBox()
        Me.TabAdresseDokument = New System.Windows.Forms.TabControl()
        Me.PagDokument = New System.Windows.Forms.TabPage()
        Me.LblPfad = New System.Windows.Forms.Label()
        Me.BtnDokumentSave = New System.Windows.Forms.Button()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.TxtBeschreibung = New System.Windows.Forms.TextBox()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtTitel = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.BtnDokumentHinzufuegen = New System.Windows.Forms.Button()
        Me.BtnDokumentAnsehen = New System.Windows.Forms.Button()
        Me.PanKonto = New System.Windows.Forms.Panel()
        Me.PanDokumente = New System.Windows.Forms.Panel()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator()
        Me.RibbonSeparator2 = New System.Windows.Forms.RibbonSeparator()
        Me.panSonstiges.SuspendLayout()
        Me.panUmsatzsteuer.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panBilanzgliederung.SuspendLayout()
        Me.panKonteninfos.SuspendLayout()
        Me.panOnlineBanking.SuspendLayout()
        Me.TabAdresseDokument.SuspendLayout()
        Me.PagDokument.SuspendLayout()
        Me.PanKonto.SuspendLayout()
        Me.PanDokumente.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'LblKontonummer
        '
        resources.ApplyResources(Me.LblKontonummer, "LblKontonummer")
        Me.LblKontonummer.ForeColor = System.Drawing.Color.White
        Me.LblKontonummer.Name = "LblKontonummer"
        Me.HelpProvider1.SetShowHelp(Me.LblKontonummer, CType(resources.GetObject("LblKontonummer.ShowHelp"), Boolean))
        '
        'TxtKurzzeichen
        '
        Me.TxtKurzzeichen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtKurzzeichen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKurzzeichen, "TxtKurzzeichen")
        Me.TxtKurzzeichen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKurzzeichen.Name = "TxtKurzzeichen"
        Me.HelpProvider1.SetShowHelp(Me.TxtKurzzeichen, CType(resources.GetObject("TxtKurzzeichen.ShowHelp"), Boolean))
        '
        'TxtText1
        '
        resources.ApplyResources(Me.TxtText1, "TxtText1")
        Me.TxtText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtText1.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText1.Name = "TxtText1"
        Me.HelpProvider1.SetShowHelp(Me.TxtText1, CType(resources.GetObject("TxtText1.ShowHelp"), Boolean))
        '
        'TxtText2
        '
        resources.ApplyResources(Me.TxtText2, "TxtText2")
        Me.TxtText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtText2.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText2.Name = "TxtText2"
        Me.HelpProvider1.SetShowHelp(Me.TxtText2, CType(resources.GetObject("TxtText2.ShowHelp"), Boolean))
        '
        'TxtText3
        '
        resources.ApplyResources(Me.TxtText3, "TxtText3")
        Me.TxtText3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtText3.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText3.Name = "TxtText3"
        Me.HelpProvider1.SetShowHelp(Me.TxtText3, CType(resources.GetObject("TxtText3.ShowHelp"), Boolean))
        '
        'panSonstiges
        '
        resources.ApplyResources(Me.panSonstiges, "panSonstiges")
        Me.panSonstiges.BackColor = System.Drawing.Color.Transparent
        Me.panSonstiges.Controls.Add(Me.chkKontosperre)
        Me.panSonstiges.Controls.Add(Me.lbFehler)
        Me.panSonstiges.Controls.Add(Me.chkSparkonto)
        Me.panSonstiges.Controls.Add(Me.Label13)
        Me.panSonstiges.Controls.Add(Me.btnAdresse)
        Me.panSonstiges.Controls.Add(Me.Label19)
        Me.panSonstiges.Controls.Add(Me.Label18)
        Me.panSonstiges.Controls.Add(Me.Label17)
        Me.panSonstiges.Controls.Add(Me.Label16)
        Me.panSonstiges.Controls.Add(Me.TxtAdresse)
        Me.panSonstiges.Controls.Add(Me.Label9a)
        Me.panSonstiges.Controls.Add(Me.cboErloesberichtigung)
        Me.panSonstiges.Controls.Add(Me.cboUnterkonto)
        Me.panSonstiges.Controls.Add(Me.konto2)
        Me.panSonstiges.Controls.Add(Me.Label6)
        Me.panSonstiges.Controls.Add(Me.konto1)
        Me.panSonstiges.Controls.Add(Me.Label5)
        Me.panSonstiges.Name = "panSonstiges"
        Me.HelpProvider1.SetShowHelp(Me.panSonstiges, CType(resources.GetObject("panSonstiges.ShowHelp"), Boolean))
        '
        'chkKontosperre
        '
        resources.ApplyResources(Me.chkKontosperre, "chkKontosperre")
        Me.chkKontosperre.ForeColor = System.Drawing.Color.White
        Me.chkKontosperre.Name = "chkKontosperre"
        Me.HelpProvider1.SetShowHelp(Me.chkKontosperre, CType(resources.GetObject("chkKontosperre.ShowHelp"), Boolean))
        Me.chkKontosperre.UseVisualStyleBackColor = True
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'chkSparkonto
        '
        resources.ApplyResources(Me.chkSparkonto, "chkSparkonto")
        Me.chkSparkonto.ForeColor = System.Drawing.Color.White
        Me.chkSparkonto.Name = "chkSparkonto"
        Me.chkSparkonto.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'btnAdresse
        '
        resources.ApplyResources(Me.btnAdresse, "btnAdresse")
        Me.btnAdresse.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresse.Name = "btnAdresse"
        Me.HelpProvider1.SetShowHelp(Me.btnAdresse, CType(resources.GetObject("btnAdresse.ShowHelp"), Boolean))
        Me.btnAdresse.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'TxtAdresse
        '
        resources.ApplyResources(Me.TxtAdresse, "TxtAdresse")
        Me.TxtAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAdresse.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAdresse.Name = "TxtAdresse"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresse, CType(resources.GetObject("TxtAdresse.ShowHelp"), Boolean))
        '
        'Label9a
        '
        resources.ApplyResources(Me.Label9a, "Label9a")
        Me.Label9a.ForeColor = System.Drawing.Color.White
        Me.Label9a.Name = "Label9a"
        Me.HelpProvider1.SetShowHelp(Me.Label9a, CType(resources.GetObject("Label9a.ShowHelp"), Boolean))
        '
        'cboErloesberichtigung
        '
        Me.cboErloesberichtigung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboErloesberichtigung, "cboErloesberichtigung")
        Me.cboErloesberichtigung.ForeColor = System.Drawing.Color.Yellow
        Me.cboErloesberichtigung.FormattingEnabled = True
        Me.cboErloesberichtigung.Name = "cboErloesberichtigung"
        Me.HelpProvider1.SetShowHelp(Me.cboErloesberichtigung, CType(resources.GetObject("cboErloesberichtigung.ShowHelp"), Boolean))
        '
        'cboUnterkonto
        '
        Me.cboUnterkonto.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboUnterkonto, "cboUnterkonto")
        Me.cboUnterkonto.ForeColor = System.Drawing.Color.Yellow
        Me.cboUnterkonto.FormattingEnabled = True
        Me.cboUnterkonto.Name = "cboUnterkonto"
        Me.HelpProvider1.SetShowHelp(Me.cboUnterkonto, CType(resources.GetObject("cboUnterkonto.ShowHelp"), Boolean))
        '
        'konto2
        '
        resources.ApplyResources(Me.konto2, "konto2")
        Me.konto2.ForeColor = System.Drawing.Color.Yellow
        Me.konto2.Name = "konto2"
        Me.HelpProvider1.SetShowHelp(Me.konto2, CType(resources.GetObject("konto2.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'konto1
        '
        resources.ApplyResources(Me.konto1, "konto1")
        Me.konto1.ForeColor = System.Drawing.Color.Yellow
        Me.konto1.Name = "konto1"
        Me.HelpProvider1.SetShowHelp(Me.konto1, CType(resources.GetObject("konto1.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'panUmsatzsteuer
        '
        resources.ApplyResources(Me.panUmsatzsteuer, "panUmsatzsteuer")
        Me.panUmsatzsteuer.BackColor = System.Drawing.Color.Transparent
        Me.panUmsatzsteuer.Controls.Add(Me.Label7)
        Me.panUmsatzsteuer.Controls.Add(Me.Label9)
        Me.panUmsatzsteuer.Controls.Add(Me.Label22)
        Me.panUmsatzsteuer.Controls.Add(Me.Label21)
        Me.panUmsatzsteuer.Controls.Add(Me.Combo4)
        Me.panUmsatzsteuer.Controls.Add(Me.GroupBox2)
        Me.panUmsatzsteuer.Controls.Add(Me.GroupBox1)
        Me.panUmsatzsteuer.Controls.Add(Me.Label8)
        Me.panUmsatzsteuer.Controls.Add(Me.Label20)
        Me.panUmsatzsteuer.Controls.Add(Me.Label14)
        Me.panUmsatzsteuer.Controls.Add(Me.Label14a)
        Me.panUmsatzsteuer.Controls.Add(Me.LblKennzahlJahr1)
        Me.panUmsatzsteuer.Controls.Add(Me.LblKennzahlJahr2)
        Me.panUmsatzsteuer.Controls.Add(Me.LblKennzahlVor1)
        Me.panUmsatzsteuer.Controls.Add(Me.LblKennzahlVor2)
        Me.panUmsatzsteuer.Controls.Add(Me.CbUmsatzsteuer)
        Me.panUmsatzsteuer.Controls.Add(Me.CkUmsatzsteuerabzug)
        Me.panUmsatzsteuer.Name = "panUmsatzsteuer"
        Me.HelpProvider1.SetShowHelp(Me.panUmsatzsteuer, CType(resources.GetObject("panUmsatzsteuer.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Combo4
        '
        resources.ApplyResources(Me.Combo4, "Combo4")
        Me.Combo4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Combo4.ForeColor = System.Drawing.Color.Yellow
        Me.Combo4.FormattingEnabled = True
        Me.Combo4.Name = "Combo4"
        Me.HelpProvider1.SetShowHelp(Me.Combo4, CType(resources.GetObject("Combo4.ShowHelp"), Boolean))
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox2, CType(resources.GetObject("GroupBox2.ShowHelp"), Boolean))
        Me.GroupBox2.TabStop = False
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.ForeColor = System.Drawing.Color.White
        Me.RadioButton4.Name = "RadioButton4"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton4, CType(resources.GetObject("RadioButton4.ShowHelp"), Boolean))
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.ForeColor = System.Drawing.Color.White
        Me.RadioButton3.Name = "RadioButton3"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton3, CType(resources.GetObject("RadioButton3.ShowHelp"), Boolean))
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.ForeColor = System.Drawing.Color.White
        Me.RadioButton2.Name = "RadioButton2"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton2, CType(resources.GetObject("RadioButton2.ShowHelp"), Boolean))
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.ForeColor = System.Drawing.Color.White
        Me.RadioButton1.Name = "RadioButton1"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton1, CType(resources.GetObject("RadioButton1.ShowHelp"), Boolean))
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label14a
        '
        resources.ApplyResources(Me.Label14a, "Label14a")
        Me.Label14a.ForeColor = System.Drawing.Color.White
        Me.Label14a.Name = "Label14a"
        Me.HelpProvider1.SetShowHelp(Me.Label14a, CType(resources.GetObject("Label14a.ShowHelp"), Boolean))
        '
        'CbUmsatzsteuer
        '
        resources.ApplyResources(Me.CbUmsatzsteuer, "CbUmsatzsteuer")
        Me.CbUmsatzsteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbUmsatzsteuer.ForeColor = System.Drawing.Color.Yellow
        Me.CbUmsatzsteuer.FormattingEnabled = True
        Me.CbUmsatzsteuer.Name = "CbUmsatzsteuer"
        Me.HelpProvider1.SetShowHelp(Me.CbUmsatzsteuer, CType(resources.GetObject("CbUmsatzsteuer.ShowHelp"), Boolean))
        '
        'CkUmsatzsteuerabzug
        '
        resources.ApplyResources(Me.CkUmsatzsteuerabzug, "CkUmsatzsteuerabzug")
        Me.CkUmsatzsteuerabzug.ForeColor = System.Drawing.Color.White
        Me.CkUmsatzsteuerabzug.Name = "CkUmsatzsteuerabzug"
        Me.HelpProvider1.SetShowHelp(Me.CkUmsatzsteuerabzug, CType(resources.GetObject("CkUmsatzsteuerabzug.ShowHelp"), Boolean))
        Me.CkUmsatzsteuerabzug.UseVisualStyleBackColor = True
        '
        'panBilanzgliederung
        '
        resources.ApplyResources(Me.panBilanzgliederung, "panBilanzgliederung")
        Me.panBilanzgliederung.BackColor = System.Drawing.Color.Transparent
        Me.panBilanzgliederung.Controls.Add(Me.Label72)
        Me.panBilanzgliederung.Controls.Add(Me.TxtGliederungstext)
        Me.panBilanzgliederung.Controls.Add(Me.LbKomplexeGliederung)
        Me.panBilanzgliederung.Controls.Add(Me.LbEinfacheGliederung)
        Me.panBilanzgliederung.Controls.Add(Me.Label22a)
        Me.panBilanzgliederung.Controls.Add(Me.Label21a)
        Me.panBilanzgliederung.Name = "panBilanzgliederung"
        Me.HelpProvider1.SetShowHelp(Me.panBilanzgliederung, CType(resources.GetObject("panBilanzgliederung.ShowHelp"), Boolean))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"), Boolean))
        '
        'TxtGliederungstext
        '
        resources.ApplyResources(Me.TxtGliederungstext, "TxtGliederungstext")
        Me.TxtGliederungstext.ForeColor = System.Drawing.Color.Yellow
        Me.TxtGliederungstext.Name = "TxtGliederungstext"
        Me.HelpProvider1.SetShowHelp(Me.TxtGliederungstext, CType(resources.GetObject("TxtGliederungstext.ShowHelp"), Boolean))
        '
        'LbKomplexeGliederung
        '
        resources.ApplyResources(Me.LbKomplexeGliederung, "LbKomplexeGliederung")
        Me.LbKomplexeGliederung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbKomplexeGliederung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbKomplexeGliederung.ForeColor = System.Drawing.Color.Yellow
        Me.LbKomplexeGliederung.FormattingEnabled = True
        Me.LbKomplexeGliederung.Name = "LbKomplexeGliederung"
        Me.HelpProvider1.SetShowHelp(Me.LbKomplexeGliederung, CType(resources.GetObject("LbKomplexeGliederung.ShowHelp"), Boolean))
        '
        'LbEinfacheGliederung
        '
        resources.ApplyResources(Me.LbEinfacheGliederung, "LbEinfacheGliederung")
        Me.LbEinfacheGliederung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbEinfacheGliederung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbEinfacheGliederung.ForeColor = System.Drawing.Color.Yellow
        Me.LbEinfacheGliederung.FormattingEnabled = True
        Me.LbEinfacheGliederung.Name = "LbEinfacheGliederung"
        Me.HelpProvider1.SetShowHelp(Me.LbEinfacheGliederung, CType(resources.GetObject("LbEinfacheGliederung.ShowHelp"), Boolean))
        '
        'Label22a
        '
        Me.Label22a.BackColor = System.Drawing.Color.Cyan
        Me.Label22a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label22a, "Label22a")
        Me.Label22a.ForeColor = System.Drawing.Color.Black
        Me.Label22a.Name = "Label22a"
        Me.HelpProvider1.SetShowHelp(Me.Label22a, CType(resources.GetObject("Label22a.ShowHelp"), Boolean))
        '
        'Label21a
        '
        Me.Label21a.BackColor = System.Drawing.Color.Cyan
        Me.Label21a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label21a, "Label21a")
        Me.Label21a.ForeColor = System.Drawing.Color.Black
        Me.Label21a.Name = "Label21a"
        Me.HelpProvider1.SetShowHelp(Me.Label21a, CType(resources.GetObject("Label21a.ShowHelp"), Boolean))
        '
        'panKonteninfos
        '
        resources.ApplyResources(Me.panKonteninfos, "panKonteninfos")
        Me.panKonteninfos.BackColor = System.Drawing.Color.Transparent
        Me.panKonteninfos.Controls.Add(Me.Label15)
        Me.panKonteninfos.Controls.Add(Me.LblSaldoHaben)
        Me.panKonteninfos.Controls.Add(Me.LblSaldoSoll)
        Me.panKonteninfos.Controls.Add(Me.LblKontostandHaben)
        Me.panKonteninfos.Controls.Add(Me.LblKontostandSoll)
        Me.panKonteninfos.Controls.Add(Me.LblBisherigeBuchungen)
        Me.panKonteninfos.Controls.Add(Me.LblAnfangsbestand)
        Me.panKonteninfos.Controls.Add(Me.LblAngelegt)
        Me.panKonteninfos.Controls.Add(Me.LblKontenklasse)
        Me.panKonteninfos.Controls.Add(Me.Label29)
        Me.panKonteninfos.Controls.Add(Me.Label28)
        Me.panKonteninfos.Controls.Add(Me.Label27)
        Me.panKonteninfos.Controls.Add(Me.Label26)
        Me.panKonteninfos.Controls.Add(Me.Label25)
        Me.panKonteninfos.Controls.Add(Me.Label24)
        Me.panKonteninfos.Name = "panKonteninfos"
        Me.HelpProvider1.SetShowHelp(Me.panKonteninfos, CType(resources.GetObject("panKonteninfos.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'LblSaldoHaben
        '
        Me.LblSaldoHaben.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblSaldoHaben, "LblSaldoHaben")
        Me.LblSaldoHaben.Name = "LblSaldoHaben"
        Me.HelpProvider1.SetShowHelp(Me.LblSaldoHaben, CType(resources.GetObject("LblSaldoHaben.ShowHelp"), Boolean))
        '
        'LblSaldoSoll
        '
        Me.LblSaldoSoll.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblSaldoSoll, "LblSaldoSoll")
        Me.LblSaldoSoll.Name = "LblSaldoSoll"
        Me.HelpProvider1.SetShowHelp(Me.LblSaldoSoll, CType(resources.GetObject("LblSaldoSoll.ShowHelp"), Boolean))
        '
        'LblKontostandHaben
        '
        Me.LblKontostandHaben.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblKontostandHaben, "LblKontostandHaben")
        Me.LblKontostandHaben.Name = "LblKontostandHaben"
        Me.HelpProvider1.SetShowHelp(Me.LblKontostandHaben, CType(resources.GetObject("LblKontostandHaben.ShowHelp"), Boolean))
        '
        'LblKontostandSoll
        '
        Me.LblKontostandSoll.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblKontostandSoll, "LblKontostandSoll")
        Me.LblKontostandSoll.Name = "LblKontostandSoll"
        Me.HelpProvider1.SetShowHelp(Me.LblKontostandSoll, CType(resources.GetObject("LblKontostandSoll.ShowHelp"), Boolean))
        '
        'LblBisherigeBuchungen
        '
        Me.LblBisherigeBuchungen.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblBisherigeBuchungen, "LblBisherigeBuchungen")
        Me.LblBisherigeBuchungen.Name = "LblBisherigeBuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LblBisherigeBuchungen, CType(resources.GetObject("LblBisherigeBuchungen.ShowHelp"), Boolean))
        '
        'LblAnfangsbestand
        '
        Me.LblAnfangsbestand.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblAnfangsbestand, "LblAnfangsbestand")
        Me.LblAnfangsbestand.Name = "LblAnfangsbestand"
        Me.HelpProvider1.SetShowHelp(Me.LblAnfangsbestand, CType(resources.GetObject("LblAnfangsbestand.ShowHelp"), Boolean))
        '
        'LblAngelegt
        '
        Me.LblAngelegt.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblAngelegt, "LblAngelegt")
        Me.LblAngelegt.Name = "LblAngelegt"
        Me.HelpProvider1.SetShowHelp(Me.LblAngelegt, CType(resources.GetObject("LblAngelegt.ShowHelp"), Boolean))
        '
        'LblKontenklasse
        '
        Me.LblKontenklasse.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.LblKontenklasse, "LblKontenklasse")
        Me.LblKontenklasse.Name = "LblKontenklasse"
        Me.HelpProvider1.SetShowHelp(Me.LblKontenklasse, CType(resources.GetObject("LblKontenklasse.ShowHelp"), Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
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
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'panOnlineBanking
        '
        resources.ApplyResources(Me.panOnlineBanking, "panOnlineBanking")
        Me.panOnlineBanking.BackColor = System.Drawing.Color.Transparent
        Me.panOnlineBanking.Controls.Add(Me.Label30)
        Me.panOnlineBanking.Controls.Add(Me.TxtBIC)
        Me.panOnlineBanking.Controls.Add(Me.Label23)
        Me.panOnlineBanking.Controls.Add(Me.TxtIBAN)
        Me.panOnlineBanking.Controls.Add(Me.Label4)
        Me.panOnlineBanking.Controls.Add(Me.BtnHBCIKontakt)
        Me.panOnlineBanking.Controls.Add(Me.CbContacts)
        Me.panOnlineBanking.Controls.Add(Me.BtnBankname)
        Me.panOnlineBanking.Controls.Add(Me.Label12)
        Me.panOnlineBanking.Controls.Add(Me.Label11)
        Me.panOnlineBanking.Controls.Add(Me.Label10)
        Me.panOnlineBanking.Controls.Add(Me.TxtBankKontonummer)
        Me.panOnlineBanking.Controls.Add(Me.TxtBLZ)
        Me.panOnlineBanking.Controls.Add(Me.TxtBankname)
        Me.panOnlineBanking.Controls.Add(Me.CbPinTan)
        Me.panOnlineBanking.Controls.Add(Me.CbHBCI)
        Me.panOnlineBanking.Controls.Add(Me.CbDTA)
        Me.panOnlineBanking.Controls.Add(Me.CbOnlineKonto)
        Me.panOnlineBanking.Name = "panOnlineBanking"
        Me.HelpProvider1.SetShowHelp(Me.panOnlineBanking, CType(resources.GetObject("panOnlineBanking.ShowHelp"), Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'TxtBIC
        '
        Me.TxtBIC.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBIC, "TxtBIC")
        Me.TxtBIC.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBIC.Name = "TxtBIC"
        Me.HelpProvider1.SetShowHelp(Me.TxtBIC, CType(resources.GetObject("TxtBIC.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'TxtIBAN
        '
        Me.TxtIBAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtIBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtIBAN, "TxtIBAN")
        Me.TxtIBAN.ForeColor = System.Drawing.Color.Yellow
        Me.TxtIBAN.Name = "TxtIBAN"
        Me.HelpProvider1.SetShowHelp(Me.TxtIBAN, CType(resources.GetObject("TxtIBAN.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'BtnHBCIKontakt
        '
        resources.ApplyResources(Me.BtnHBCIKontakt, "BtnHBCIKontakt")
        Me.BtnHBCIKontakt.BackColor = System.Drawing.Color.Transparent
        Me.BtnHBCIKontakt.Name = "BtnHBCIKontakt"
        Me.HelpProvider1.SetShowHelp(Me.BtnHBCIKontakt, CType(resources.GetObject("BtnHBCIKontakt.ShowHelp"), Boolean))
        Me.BtnHBCIKontakt.UseVisualStyleBackColor = False
        '
        'CbContacts
        '
        resources.ApplyResources(Me.CbContacts, "CbContacts")
        Me.CbContacts.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbContacts.ForeColor = System.Drawing.Color.Yellow
        Me.CbContacts.FormattingEnabled = True
        Me.CbContacts.Name = "CbContacts"
        Me.HelpProvider1.SetShowHelp(Me.CbContacts, CType(resources.GetObject("CbContacts.ShowHelp"), Boolean))
        '
        'BtnBankname
        '
        resources.ApplyResources(Me.BtnBankname, "BtnBankname")
        Me.BtnBankname.BackColor = System.Drawing.Color.Transparent
        Me.BtnBankname.Name = "BtnBankname"
        Me.HelpProvider1.SetShowHelp(Me.BtnBankname, CType(resources.GetObject("BtnBankname.ShowHelp"), Boolean))
        Me.BtnBankname.UseVisualStyleBackColor = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'TxtBankKontonummer
        '
        Me.TxtBankKontonummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBankKontonummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBankKontonummer, "TxtBankKontonummer")
        Me.TxtBankKontonummer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBankKontonummer.Name = "TxtBankKontonummer"
        Me.HelpProvider1.SetShowHelp(Me.TxtBankKontonummer, CType(resources.GetObject("TxtBankKontonummer.ShowHelp"), Boolean))
        '
        'TxtBLZ
        '
        Me.TxtBLZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBLZ, "TxtBLZ")
        Me.TxtBLZ.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBLZ.Name = "TxtBLZ"
        Me.HelpProvider1.SetShowHelp(Me.TxtBLZ, CType(resources.GetObject("TxtBLZ.ShowHelp"), Boolean))
        '
        'TxtBankname
        '
        resources.ApplyResources(Me.TxtBankname, "TxtBankname")
        Me.TxtBankname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBankname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBankname.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBankname.Name = "TxtBankname"
        Me.HelpProvider1.SetShowHelp(Me.TxtBankname, CType(resources.GetObject("TxtBankname.ShowHelp"), Boolean))
        '
        'CbPinTan
        '
        resources.ApplyResources(Me.CbPinTan, "CbPinTan")
        Me.CbPinTan.ForeColor = System.Drawing.Color.White
        Me.CbPinTan.Name = "CbPinTan"
        Me.HelpProvider1.SetShowHelp(Me.CbPinTan, CType(resources.GetObject("CbPinTan.ShowHelp"), Boolean))
        Me.CbPinTan.UseVisualStyleBackColor = True
        '
        'CbHBCI
        '
        resources.ApplyResources(Me.CbHBCI, "CbHBCI")
        Me.CbHBCI.ForeColor = System.Drawing.Color.White
        Me.CbHBCI.Name = "CbHBCI"
        Me.HelpProvider1.SetShowHelp(Me.CbHBCI, CType(resources.GetObject("CbHBCI.ShowHelp"), Boolean))
        Me.CbHBCI.UseVisualStyleBackColor = True
        '
        'CbDTA
        '
        resources.ApplyResources(Me.CbDTA, "CbDTA")
        Me.CbDTA.ForeColor = System.Drawing.Color.White
        Me.CbDTA.Name = "CbDTA"
        Me.HelpProvider1.SetShowHelp(Me.CbDTA, CType(resources.GetObject("CbDTA.ShowHelp"), Boolean))
        Me.CbDTA.UseVisualStyleBackColor = True
        '
        'CbOnlineKonto
        '
        resources.ApplyResources(Me.CbOnlineKonto, "CbOnlineKonto")
        Me.CbOnlineKonto.ForeColor = System.Drawing.Color.White
        Me.CbOnlineKonto.Name = "CbOnlineKonto"
        Me.HelpProvider1.SetShowHelp(Me.CbOnlineKonto, CType(resources.GetObject("CbOnlineKonto.ShowHelp"), Boolean))
        Me.CbOnlineKonto.UseVisualStyleBackColor = True
        '
        'cboJahr
        '
        Me.cboJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboJahr, "cboJahr")
        Me.cboJahr.ForeColor = System.Drawing.Color.Yellow
        Me.cboJahr.FormattingEnabled = True
        Me.cboJahr.Name = "cboJahr"
        Me.HelpProvider1.SetShowHelp(Me.cboJahr, CType(resources.GetObject("cboJahr.ShowHelp"), Boolean))
        '
        'LblName2
        '
        resources.ApplyResources(Me.LblName2, "LblName2")
        Me.LblName2.Name = "LblName2"
        '
        'LblName3
        '
        resources.ApplyResources(Me.LblName3, "LblName3")
        Me.LblName3.Name = "LblName3"
        '
        'LblKennzahlJahr1
        '
        resources.ApplyResources(Me.LblKennzahlJahr1, "LblKennzahlJahr1")
        Me.LblKennzahlJahr1.ForeColor = System.Drawing.Color.White
        Me.LblKennzahlJahr1.Name = "LblKennzahlJahr1"
        '
        'LblKennzahlJahr2
        '
        resources.ApplyResources(Me.LblKennzahlJahr2, "LblKennzahlJahr2")
        Me.LblKennzahlJahr2.ForeColor = System.Drawing.Color.White
        Me.LblKennzahlJahr2.Name = "LblKennzahlJahr2"
        '
        'LblKennzahlVor1
        '
        resources.ApplyResources(Me.LblKennzahlVor1, "LblKennzahlVor1")
        Me.LblKennzahlVor1.ForeColor = System.Drawing.Color.White
        Me.LblKennzahlVor1.Name = "LblKennzahlVor1"
        '
        'LblKennzahlVor2
        '
        resources.ApplyResources(Me.LblKennzahlVor2, "LblKennzahlVor2")
        Me.LblKennzahlVor2.ForeColor = System.Drawing.Color.White
        Me.LblKennzahlVor2.Name = "LblKennzahlVor2"
        '
        'LblBelegt
        '
        resources.ApplyResources(Me.LblBelegt, "LblBelegt")
        Me.LblBelegt.Name = "LblBelegt"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel4)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnModul)
        Me.RibbonPanel1.Items.Add(Me.BtnSichern)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnModul
        '
        Me.BtnModul.Image = Global.FIMAN.My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = CType(resources.GetObject("BtnModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'BtnSichern
        '
        Me.BtnSichern.Image = Global.FIMAN.My.Resources.Resources.Vista_Diskette
        Me.BtnSichern.SmallImage = CType(resources.GetObject("BtnSichern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnSichern, "BtnSichern")
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Items.Add(Me.RbBilanzgliederung)
        Me.RibbonPanel4.Items.Add(Me.RbUmsatzsteuer)
        Me.RibbonPanel4.Items.Add(Me.RibbonSeparator1)
        Me.RibbonPanel4.Items.Add(Me.RbKonteninfos)
        Me.RibbonPanel4.Items.Add(Me.RbOnlineBanking)
        Me.RibbonPanel4.Items.Add(Me.RibbonSeparator2)
        Me.RibbonPanel4.Items.Add(Me.RbDokumente)
        Me.RibbonPanel4.Items.Add(Me.RbSonstiges)
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        '
        'RbBilanzgliederung
        '
        Me.RbBilanzgliederung.Image = CType(resources.GetObject("RbBilanzgliederung.Image"), System.Drawing.Image)
        Me.RbBilanzgliederung.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.RbBilanzgliederung.SmallImage = CType(resources.GetObject("RbBilanzgliederung.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbBilanzgliederung, "RbBilanzgliederung")
        '
        'RbUmsatzsteuer
        '
        Me.RbUmsatzsteuer.Image = CType(resources.GetObject("RbUmsatzsteuer.Image"), System.Drawing.Image)
        Me.RbUmsatzsteuer.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.RbUmsatzsteuer.SmallImage = CType(resources.GetObject("RbUmsatzsteuer.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbUmsatzsteuer, "RbUmsatzsteuer")
        '
        'RbKonteninfos
        '
        Me.RbKonteninfos.Image = CType(resources.GetObject("RbKonteninfos.Image"), System.Drawing.Image)
        Me.RbKonteninfos.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.RbKonteninfos.SmallImage = CType(resources.GetObject("RbKonteninfos.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbKonteninfos, "RbKonteninfos")
        '
        'RbOnlineBanking
        '
        Me.RbOnlineBanking.Image = CType(resources.GetObject("RbOnlineBanking.Image"), System.Drawing.Image)
        Me.RbOnlineBanking.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.RbOnlineBanking.SmallImage = CType(resources.GetObject("RbOnlineBanking.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbOnlineBanking, "RbOnlineBanking")
        '
        'RbDokumente
        '
        Me.RbDokumente.Image = CType(resources.GetObject("RbDokumente.Image"), System.Drawing.Image)
        Me.RbDokumente.SmallImage = CType(resources.GetObject("RbDokumente.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbDokumente, "RbDokumente")
        '
        'RbSonstiges
        '
        Me.RbSonstiges.Image = CType(resources.GetObject("RbSonstiges.Image"), System.Drawing.Image)
        Me.RbSonstiges.SmallImage = CType(resources.GetObject("RbSonstiges.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbSonstiges, "RbSonstiges")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.BtnHilfe)
        Me.RibbonPanel2.Items.Add(Me.RbAssistent)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'BtnHilfe
        '
        Me.BtnHilfe.Image = Global.FIMAN.My.Resources.Resources.btnHilfe48
        Me.BtnHilfe.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Overflow
        Me.BtnHilfe.SmallImage = CType(resources.GetObject("BtnHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnHilfe, "BtnHilfe")
        '
        'LblKontoBelegt
        '
        resources.ApplyResources(Me.LblKontoBelegt, "LblKontoBelegt")
        Me.LblKontoBelegt.ForeColor = System.Drawing.Color.White
        Me.LblKontoBelegt.Name = "LblKontoBelegt"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoBelegt, CType(resources.GetObject("LblKontoBelegt.ShowHelp"), Boolean))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'TxtBemerkungen
        '
        resources.ApplyResources(Me.TxtBemerkungen, "TxtBemerkungen")
        Me.TxtBemerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBemerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBemerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBemerkungen.Name = "TxtBemerkungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtBemerkungen, CType(resources.GetObject("TxtBemerkungen.ShowHelp"), Boolean))
        '
        'TabAdresseDokument
        '
        resources.ApplyResources(Me.TabAdresseDokument, "TabAdresseDokument")
        Me.TabAdresseDokument.Controls.Add(Me.PagDokument)
        Me.TabAdresseDokument.Name = "TabAdresseDokument"
        Me.TabAdresseDokument.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabAdresseDokument, CType(resources.GetObject("TabAdresseDokument.ShowHelp"), Boolean))
        '
        'PagDokument
        '
        Me.PagDokument.BackColor = System.Drawing.Color.Gray
        Me.PagDokument.Controls.Add(Me.LblPfad)
        Me.PagDokument.Controls.Add(Me.BtnDokumentSave)
        Me.PagDokument.Controls.Add(Me.BtnLink)
        Me.PagDokument.Controls.Add(Me.TxtBeschreibung)
        Me.PagDokument.Controls.Add(Me.TxtLink)
        Me.PagDokument.Controls.Add(Me.Label33)
        Me.PagDokument.Controls.Add(Me.TxtTitel)
        Me.PagDokument.Controls.Add(Me.Label34)
        Me.PagDokument.Controls.Add(Me.Label35)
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
        'BtnDokumentSave
        '
        resources.ApplyResources(Me.BtnDokumentSave, "BtnDokumentSave")
        Me.BtnDokumentSave.BackColor = System.Drawing.Color.Transparent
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
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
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
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'BtnDokumentHinzufuegen
        '
        resources.ApplyResources(Me.BtnDokumentHinzufuegen, "BtnDokumentHinzufuegen")
        Me.BtnDokumentHinzufuegen.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentHinzufuegen.Image = Global.FIMAN.My.Resources.Resources.Vista_Plus
        Me.BtnDokumentHinzufuegen.Name = "BtnDokumentHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentHinzufuegen, CType(resources.GetObject("BtnDokumentHinzufuegen.ShowHelp"), Boolean))
        Me.BtnDokumentHinzufuegen.UseVisualStyleBackColor = False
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
        'PanKonto
        '
        resources.ApplyResources(Me.PanKonto, "PanKonto")
        Me.PanKonto.BackColor = System.Drawing.Color.Transparent
        Me.PanKonto.Controls.Add(Me.TxtBemerkungen)
        Me.PanKonto.Controls.Add(Me.Label32)
        Me.PanKonto.Controls.Add(Me.LblKontoBelegt)
        Me.PanKonto.Controls.Add(Me.Label31)
        Me.PanKonto.Controls.Add(Me.LblName2)
        Me.PanKonto.Controls.Add(Me.LblName3)
        Me.PanKonto.Controls.Add(Me.LblBelegt)
        Me.PanKonto.Controls.Add(Me.cboJahr)
        Me.PanKonto.Controls.Add(Me.LblKontonummer)
        Me.PanKonto.Controls.Add(Me.Label1)
        Me.PanKonto.Controls.Add(Me.Label2)
        Me.PanKonto.Controls.Add(Me.Label3)
        Me.PanKonto.Controls.Add(Me.TxtKurzzeichen)
        Me.PanKonto.Controls.Add(Me.TxtText1)
        Me.PanKonto.Controls.Add(Me.TxtText2)
        Me.PanKonto.Controls.Add(Me.TxtText3)
        Me.PanKonto.Name = "PanKonto"
        '
        'PanDokumente
        '
        resources.ApplyResources(Me.PanDokumente, "PanDokumente")
        Me.PanDokumente.Controls.Add(Me.BtnDokumentHinzufuegen)
        Me.PanDokumente.Controls.Add(Me.BtnDokumentAnsehen)
        Me.PanDokumente.Controls.Add(Me.TabAdresseDokument)
        Me.PanDokumente.Name = "PanDokumente"
        '
        'RbAssistent
        '
        Me.RbAssistent.Image = Global.FIMAN.My.Resources.Resources.i_Assistent48
        Me.RbAssistent.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Overflow
        Me.RbAssistent.SmallImage = Global.FIMAN.My.Resources.Resources.i_Assistent32
        resources.ApplyResources(Me.RbAssistent, "RbAssistent")
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        '
        'Konten_Info
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.panKonteninfos)
        Me.Controls.Add(Me.panBilanzgliederung)
        Me.Controls.Add(Me.panOnlineBanking)
        Me.Controls.Add(Me.PanDokumente)
        Me.Controls.Add(Me.panUmsatzsteuer)
        Me.Controls.Add(Me.panSonstiges)
        Me.Controls.Add(Me.PanKonto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Konten_Info"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.panSonstiges.ResumeLayout(False)
        Me.panSonstiges.PerformLayout()
        Me.panUmsatzsteuer.ResumeLayout(False)
        Me.panUmsatzsteuer.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.panBilanzgliederung.ResumeLayout(False)
        Me.panBilanzgliederung.PerformLayout()
        Me.panKonteninfos.ResumeLayout(False)
        Me.panKonteninfos.PerformLayout()
        Me.panOnlineBanking.ResumeLayout(False)
        Me.panOnlineBanking.PerformLayout()
        Me.TabAdresseDokument.ResumeLayout(False)
        Me.PagDokument.ResumeLayout(False)
        Me.PagDokument.PerformLayout()
        Me.PanKonto.ResumeLayout(False)
        Me.PanKonto.PerformLayout()
        Me.PanDokumente.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblKontonummer As System.Windows.Forms.Label
    Friend WithEvents TxtKurzzeichen As System.Windows.Forms.TextBox
    Friend WithEvents TxtText1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtText2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtText3 As System.Windows.Forms.TextBox
    Friend WithEvents panSonstiges As System.Windows.Forms.Panel
    Friend WithEvents cboErloesberichtigung As System.Windows.Forms.ComboBox
    Friend WithEvents cboUnterkonto As System.Windows.Forms.ComboBox
    Friend WithEvents konto2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents konto1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtAdresse As System.Windows.Forms.TextBox
    Friend WithEvents Label9a As System.Windows.Forms.Label
    Friend WithEvents panUmsatzsteuer As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label14a As System.Windows.Forms.Label
    Friend WithEvents CbUmsatzsteuer As System.Windows.Forms.ComboBox
    Friend WithEvents CkUmsatzsteuerabzug As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Combo4 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents panBilanzgliederung As System.Windows.Forms.Panel
    Friend WithEvents TxtGliederungstext As System.Windows.Forms.Label
    Friend WithEvents LbKomplexeGliederung As System.Windows.Forms.ListBox
    Friend WithEvents LbEinfacheGliederung As System.Windows.Forms.ListBox
    Friend WithEvents Label22a As System.Windows.Forms.Label
    Friend WithEvents Label21a As System.Windows.Forms.Label
    Friend WithEvents panKonteninfos As System.Windows.Forms.Panel
    Friend WithEvents LblAngelegt As System.Windows.Forms.Label
    Friend WithEvents LblKontenklasse As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LblSaldoHaben As System.Windows.Forms.Label
    Friend WithEvents LblSaldoSoll As System.Windows.Forms.Label
    Friend WithEvents LblKontostandHaben As System.Windows.Forms.Label
    Friend WithEvents LblKontostandSoll As System.Windows.Forms.Label
    Friend WithEvents LblBisherigeBuchungen As System.Windows.Forms.Label
    Friend WithEvents LblAnfangsbestand As System.Windows.Forms.Label
    Friend WithEvents panOnlineBanking As System.Windows.Forms.Panel
    Friend WithEvents CbPinTan As System.Windows.Forms.CheckBox
    Friend WithEvents CbHBCI As System.Windows.Forms.CheckBox
    Friend WithEvents CbDTA As System.Windows.Forms.CheckBox
    Friend WithEvents CbOnlineKonto As System.Windows.Forms.CheckBox
    Friend WithEvents BtnBankname As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtBankKontonummer As System.Windows.Forms.TextBox
    Friend WithEvents TxtBLZ As System.Windows.Forms.TextBox
    Friend WithEvents TxtBankname As System.Windows.Forms.TextBox
    Friend WithEvents BtnHBCIKontakt As System.Windows.Forms.Button
    Friend WithEvents CbContacts As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdresse As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PanKonto As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtIBAN As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtBIC As System.Windows.Forms.TextBox
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents chkSparkonto As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LblName2 As System.Windows.Forms.Label
    Friend WithEvents LblName3 As System.Windows.Forms.Label
    Friend WithEvents LblBelegt As System.Windows.Forms.Label
    Friend WithEvents LblKennzahlJahr1 As System.Windows.Forms.Label
    Friend WithEvents LblKennzahlJahr2 As System.Windows.Forms.Label
    Friend WithEvents LblKennzahlVor1 As System.Windows.Forms.Label
    Friend WithEvents LblKennzahlVor2 As System.Windows.Forms.Label
    Friend WithEvents cboJahr As System.Windows.Forms.ComboBox
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonTab1 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnModul As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnSichern As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel2 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnHilfe As System.Windows.Forms.RibbonButton
    Friend WithEvents LblKontoBelegt As System.Windows.Forms.Label
    Friend WithEvents RibbonPanel4 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbBilanzgliederung As System.Windows.Forms.RibbonButton
    Friend WithEvents RbUmsatzsteuer As System.Windows.Forms.RibbonButton
    Friend WithEvents RbKonteninfos As System.Windows.Forms.RibbonButton
    Friend WithEvents RbSonstiges As System.Windows.Forms.RibbonButton
    Friend WithEvents chkKontosperre As System.Windows.Forms.CheckBox
    Friend WithEvents TxtBemerkungen As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents RbOnlineBanking As System.Windows.Forms.RibbonButton
    Friend WithEvents RbDokumente As System.Windows.Forms.RibbonButton
    Friend WithEvents PanDokumente As System.Windows.Forms.Panel
    Friend WithEvents TabAdresseDokument As System.Windows.Forms.TabControl
    Friend WithEvents PagDokument As System.Windows.Forms.TabPage
    Friend WithEvents LblPfad As System.Windows.Forms.Label
    Friend WithEvents BtnDokumentSave As System.Windows.Forms.Button
    Friend WithEvents BtnLink As System.Windows.Forms.Button
    Friend WithEvents TxtBeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents TxtLink As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtTitel As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents BtnDokumentHinzufuegen As System.Windows.Forms.Button
    Friend WithEvents BtnDokumentAnsehen As System.Windows.Forms.Button
    Friend WithEvents RbAssistent As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator1 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonSeparator2 As System.Windows.Forms.RibbonSeparator
End Class
