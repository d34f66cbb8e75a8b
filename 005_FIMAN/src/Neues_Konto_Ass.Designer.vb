<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Neues_Konto_Ass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Neues_Konto_Ass))
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.btnWeiter = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.txtKurzzeichen = New System.Windows.Forms.TextBox()
        Me.txtKontoNummer = New System.Windows.Forms.TextBox()
        Me.Bezeichnung5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4a = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command11 = New System.Windows.Forms.Button()
        Me.Picture5 = New System.Windows.Forms.Panel()
        Me.cboKontenklasse = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Picture9 = New System.Windows.Forms.Panel()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.txtBIC = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Combo6 = New System.Windows.Forms.ComboBox()
        Me.btnHBCIEinrichten = New System.Windows.Forms.Button()
        Me.Command18 = New System.Windows.Forms.Button()
        Me.Command17 = New System.Windows.Forms.Button()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.txtBLZ = New System.Windows.Forms.TextBox()
        Me.txtBankname = New System.Windows.Forms.TextBox()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.Check5 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnKontoWeiter = New System.Windows.Forms.Button()
        Me.btnKontoZurueck = New System.Windows.Forms.Button()
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Picture8 = New System.Windows.Forms.Panel()
        Me.btnZuordnungWeiter = New System.Windows.Forms.Button()
        Me.btnZuordnungZurueck = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Option_spalte_VZ1 = New System.Windows.Forms.RadioButton()
        Me.Option_spalte_VZ0 = New System.Windows.Forms.RadioButton()
        Me.cboUmsatzsteuerVorauszahlungKennung = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Option_spalte1 = New System.Windows.Forms.RadioButton()
        Me.Option_spalte0 = New System.Windows.Forms.RadioButton()
        Me.cboUmsatzsteuerkennung = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Picture7 = New System.Windows.Forms.Panel()
        Me.Command10 = New System.Windows.Forms.Button()
        Me.Command13 = New System.Windows.Forms.Button()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.SSPanel1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Command16 = New System.Windows.Forms.Button()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Picture6 = New System.Windows.Forms.Panel()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.Command9 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAssistent = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Picture1.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Picture5.SuspendLayout()
        Me.Picture9.SuspendLayout()
        Me.Picture3.SuspendLayout()
        Me.Picture8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Picture7.SuspendLayout()
        Me.Picture4.SuspendLayout()
        Me.Picture6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Controls.Add(Me.btnWeiter)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.Name = "Picture1"
        Me.HelpProvider1.SetShowHelp(Me.Picture1, CType(resources.GetObject("Picture1.ShowHelp"), Boolean))
        '
        'btnWeiter
        '
        Me.btnWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnWeiter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnWeiter.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.btnWeiter, "btnWeiter")
        Me.btnWeiter.Name = "btnWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiter, CType(resources.GetObject("btnWeiter.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnWeiter, resources.GetString("btnWeiter.ToolTip"))
        Me.btnWeiter.UseVisualStyleBackColor = False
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
        Me.Label1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Check2
        '
        resources.ApplyResources(Me.Check2, "Check2")
        Me.Check2.Name = "Check2"
        Me.HelpProvider1.SetShowHelp(Me.Check2, CType(resources.GetObject("Check2.ShowHelp"), Boolean))
        Me.Check2.UseVisualStyleBackColor = True
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.Transparent
        Me.Picture2.Controls.Add(Me.txtKurzzeichen)
        Me.Picture2.Controls.Add(Me.txtKontoNummer)
        Me.Picture2.Controls.Add(Me.Bezeichnung5)
        Me.Picture2.Controls.Add(Me.Label6)
        Me.Picture2.Controls.Add(Me.Label5)
        Me.Picture2.Controls.Add(Me.Label4a)
        Me.Picture2.Controls.Add(Me.Label3)
        Me.Picture2.Controls.Add(Me.Command1)
        Me.Picture2.Controls.Add(Me.Command11)
        Me.Picture2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture2, "Picture2")
        Me.Picture2.Name = "Picture2"
        Me.HelpProvider1.SetShowHelp(Me.Picture2, CType(resources.GetObject("Picture2.ShowHelp"), Boolean))
        '
        'txtKurzzeichen
        '
        Me.txtKurzzeichen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKurzzeichen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKurzzeichen, "txtKurzzeichen")
        Me.txtKurzzeichen.ForeColor = System.Drawing.Color.Yellow
        Me.txtKurzzeichen.Name = "txtKurzzeichen"
        Me.HelpProvider1.SetShowHelp(Me.txtKurzzeichen, CType(resources.GetObject("txtKurzzeichen.ShowHelp"), Boolean))
        '
        'txtKontoNummer
        '
        Me.txtKontoNummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKontoNummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKontoNummer, "txtKontoNummer")
        Me.txtKontoNummer.ForeColor = System.Drawing.Color.Yellow
        Me.txtKontoNummer.Name = "txtKontoNummer"
        Me.HelpProvider1.SetShowHelp(Me.txtKontoNummer, CType(resources.GetObject("txtKontoNummer.ShowHelp"), Boolean))
        '
        'Bezeichnung5
        '
        Me.Bezeichnung5.BackColor = System.Drawing.Color.Blue
        Me.Bezeichnung5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Bezeichnung5, "Bezeichnung5")
        Me.Bezeichnung5.Name = "Bezeichnung5"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung5, CType(resources.GetObject("Bezeichnung5.ShowHelp"), Boolean))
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
        'Label4a
        '
        resources.ApplyResources(Me.Label4a, "Label4a")
        Me.Label4a.Name = "Label4a"
        Me.HelpProvider1.SetShowHelp(Me.Label4a, CType(resources.GetObject("Label4a.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.Transparent
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.Command1, "Command1")
        Me.Command1.Name = "Command1"
        Me.HelpProvider1.SetShowHelp(Me.Command1, CType(resources.GetObject("Command1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command1, resources.GetString("Command1.ToolTip"))
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.Color.Transparent
        Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command11.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.Command11, "Command11")
        Me.Command11.Name = "Command11"
        Me.HelpProvider1.SetShowHelp(Me.Command11, CType(resources.GetObject("Command11.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command11, resources.GetString("Command11.ToolTip"))
        Me.Command11.UseVisualStyleBackColor = False
        '
        'Picture5
        '
        Me.Picture5.BackColor = System.Drawing.Color.Transparent
        Me.Picture5.Controls.Add(Me.cboKontenklasse)
        Me.Picture5.Controls.Add(Me.Label8)
        Me.Picture5.Controls.Add(Me.Label7)
        Me.Picture5.Controls.Add(Me.Command6)
        Me.Picture5.Controls.Add(Me.Command7)
        Me.Picture5.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture5, "Picture5")
        Me.Picture5.Name = "Picture5"
        Me.HelpProvider1.SetShowHelp(Me.Picture5, CType(resources.GetObject("Picture5.ShowHelp"), Boolean))
        '
        'cboKontenklasse
        '
        Me.cboKontenklasse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKontenklasse, "cboKontenklasse")
        Me.cboKontenklasse.ForeColor = System.Drawing.Color.Yellow
        Me.cboKontenklasse.FormattingEnabled = True
        Me.cboKontenklasse.Name = "cboKontenklasse"
        Me.HelpProvider1.SetShowHelp(Me.cboKontenklasse, CType(resources.GetObject("cboKontenklasse.ShowHelp"), Boolean))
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
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.Color.Transparent
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.Command6, "Command6")
        Me.Command6.Name = "Command6"
        Me.HelpProvider1.SetShowHelp(Me.Command6, CType(resources.GetObject("Command6.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command6, resources.GetString("Command6.ToolTip"))
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.Color.Transparent
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.Command7, "Command7")
        Me.Command7.Name = "Command7"
        Me.HelpProvider1.SetShowHelp(Me.Command7, CType(resources.GetObject("Command7.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command7, resources.GetString("Command7.ToolTip"))
        Me.Command7.UseVisualStyleBackColor = False
        '
        'Picture9
        '
        Me.Picture9.BackColor = System.Drawing.Color.Transparent
        Me.Picture9.Controls.Add(Me.lbFehler)
        Me.Picture9.Controls.Add(Me.txtIBAN)
        Me.Picture9.Controls.Add(Me.txtBIC)
        Me.Picture9.Controls.Add(Me.Label23)
        Me.Picture9.Controls.Add(Me.Label24)
        Me.Picture9.Controls.Add(Me.Combo6)
        Me.Picture9.Controls.Add(Me.btnHBCIEinrichten)
        Me.Picture9.Controls.Add(Me.Command18)
        Me.Picture9.Controls.Add(Me.Command17)
        Me.Picture9.Controls.Add(Me.Text9)
        Me.Picture9.Controls.Add(Me.txtBLZ)
        Me.Picture9.Controls.Add(Me.txtBankname)
        Me.Picture9.Controls.Add(Me.Check3)
        Me.Picture9.Controls.Add(Me.Check4)
        Me.Picture9.Controls.Add(Me.Check5)
        Me.Picture9.Controls.Add(Me.Check1)
        Me.Picture9.Controls.Add(Me.Label12)
        Me.Picture9.Controls.Add(Me.Label11)
        Me.Picture9.Controls.Add(Me.Label10)
        Me.Picture9.Controls.Add(Me.Label9)
        Me.Picture9.Controls.Add(Me.btnKontoWeiter)
        Me.Picture9.Controls.Add(Me.btnKontoZurueck)
        Me.Picture9.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture9, "Picture9")
        Me.Picture9.Name = "Picture9"
        Me.HelpProvider1.SetShowHelp(Me.Picture9, CType(resources.GetObject("Picture9.ShowHelp"), Boolean))
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'txtIBAN
        '
        Me.txtIBAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtIBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtIBAN, "txtIBAN")
        Me.txtIBAN.ForeColor = System.Drawing.Color.Yellow
        Me.txtIBAN.Name = "txtIBAN"
        Me.HelpProvider1.SetShowHelp(Me.txtIBAN, CType(resources.GetObject("txtIBAN.ShowHelp"), Boolean))
        '
        'txtBIC
        '
        Me.txtBIC.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBIC, "txtBIC")
        Me.txtBIC.ForeColor = System.Drawing.Color.Yellow
        Me.txtBIC.Name = "txtBIC"
        Me.HelpProvider1.SetShowHelp(Me.txtBIC, CType(resources.GetObject("txtBIC.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Combo6
        '
        Me.Combo6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo6, "Combo6")
        Me.Combo6.ForeColor = System.Drawing.Color.Yellow
        Me.Combo6.FormattingEnabled = True
        Me.Combo6.Name = "Combo6"
        Me.HelpProvider1.SetShowHelp(Me.Combo6, CType(resources.GetObject("Combo6.ShowHelp"), Boolean))
        '
        'btnHBCIEinrichten
        '
        Me.btnHBCIEinrichten.BackColor = System.Drawing.Color.Transparent
        Me.btnHBCIEinrichten.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnHBCIEinrichten, "btnHBCIEinrichten")
        Me.btnHBCIEinrichten.Name = "btnHBCIEinrichten"
        Me.HelpProvider1.SetShowHelp(Me.btnHBCIEinrichten, CType(resources.GetObject("btnHBCIEinrichten.ShowHelp"), Boolean))
        Me.btnHBCIEinrichten.UseVisualStyleBackColor = False
        '
        'Command18
        '
        Me.Command18.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Command18, "Command18")
        Me.Command18.Name = "Command18"
        Me.HelpProvider1.SetShowHelp(Me.Command18, CType(resources.GetObject("Command18.ShowHelp"), Boolean))
        Me.Command18.UseVisualStyleBackColor = False
        '
        'Command17
        '
        Me.Command17.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Command17, "Command17")
        Me.Command17.Name = "Command17"
        Me.HelpProvider1.SetShowHelp(Me.Command17, CType(resources.GetObject("Command17.ShowHelp"), Boolean))
        Me.Command17.UseVisualStyleBackColor = False
        '
        'Text9
        '
        Me.Text9.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text9, "Text9")
        Me.Text9.ForeColor = System.Drawing.Color.Yellow
        Me.Text9.Name = "Text9"
        Me.HelpProvider1.SetShowHelp(Me.Text9, CType(resources.GetObject("Text9.ShowHelp"), Boolean))
        '
        'txtBLZ
        '
        Me.txtBLZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBLZ, "txtBLZ")
        Me.txtBLZ.ForeColor = System.Drawing.Color.Yellow
        Me.txtBLZ.Name = "txtBLZ"
        Me.HelpProvider1.SetShowHelp(Me.txtBLZ, CType(resources.GetObject("txtBLZ.ShowHelp"), Boolean))
        '
        'txtBankname
        '
        Me.txtBankname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBankname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankname, "txtBankname")
        Me.txtBankname.ForeColor = System.Drawing.Color.Yellow
        Me.txtBankname.Name = "txtBankname"
        Me.HelpProvider1.SetShowHelp(Me.txtBankname, CType(resources.GetObject("txtBankname.ShowHelp"), Boolean))
        '
        'Check3
        '
        resources.ApplyResources(Me.Check3, "Check3")
        Me.Check3.Name = "Check3"
        Me.HelpProvider1.SetShowHelp(Me.Check3, CType(resources.GetObject("Check3.ShowHelp"), Boolean))
        Me.Check3.UseVisualStyleBackColor = True
        '
        'Check4
        '
        resources.ApplyResources(Me.Check4, "Check4")
        Me.Check4.Name = "Check4"
        Me.HelpProvider1.SetShowHelp(Me.Check4, CType(resources.GetObject("Check4.ShowHelp"), Boolean))
        Me.Check4.UseVisualStyleBackColor = True
        '
        'Check5
        '
        resources.ApplyResources(Me.Check5, "Check5")
        Me.Check5.Name = "Check5"
        Me.HelpProvider1.SetShowHelp(Me.Check5, CType(resources.GetObject("Check5.ShowHelp"), Boolean))
        Me.Check5.UseVisualStyleBackColor = True
        '
        'Check1
        '
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.Name = "Check1"
        Me.HelpProvider1.SetShowHelp(Me.Check1, CType(resources.GetObject("Check1.ShowHelp"), Boolean))
        Me.Check1.UseVisualStyleBackColor = True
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
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'btnKontoWeiter
        '
        Me.btnKontoWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnKontoWeiter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKontoWeiter.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.btnKontoWeiter, "btnKontoWeiter")
        Me.btnKontoWeiter.Name = "btnKontoWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnKontoWeiter, CType(resources.GetObject("btnKontoWeiter.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnKontoWeiter, resources.GetString("btnKontoWeiter.ToolTip"))
        Me.btnKontoWeiter.UseVisualStyleBackColor = False
        '
        'btnKontoZurueck
        '
        Me.btnKontoZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnKontoZurueck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKontoZurueck.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnKontoZurueck, "btnKontoZurueck")
        Me.btnKontoZurueck.Name = "btnKontoZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnKontoZurueck, CType(resources.GetObject("btnKontoZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnKontoZurueck, resources.GetString("btnKontoZurueck.ToolTip"))
        Me.btnKontoZurueck.UseVisualStyleBackColor = False
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.Color.Transparent
        Me.Picture3.Controls.Add(Me.Command2)
        Me.Picture3.Controls.Add(Me.Command3)
        Me.Picture3.Controls.Add(Me.Text5)
        Me.Picture3.Controls.Add(Me.Text4)
        Me.Picture3.Controls.Add(Me.Text3)
        Me.Picture3.Controls.Add(Me.Label14)
        Me.Picture3.Controls.Add(Me.Label13)
        Me.Picture3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture3, "Picture3")
        Me.Picture3.Name = "Picture3"
        Me.HelpProvider1.SetShowHelp(Me.Picture3, CType(resources.GetObject("Picture3.ShowHelp"), Boolean))
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.Transparent
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.Command2, "Command2")
        Me.Command2.Name = "Command2"
        Me.HelpProvider1.SetShowHelp(Me.Command2, CType(resources.GetObject("Command2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command2, resources.GetString("Command2.ToolTip"))
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.Color.Transparent
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.Command3, "Command3")
        Me.Command3.Name = "Command3"
        Me.HelpProvider1.SetShowHelp(Me.Command3, CType(resources.GetObject("Command3.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command3, resources.GetString("Command3.ToolTip"))
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text5, "Text5")
        Me.Text5.ForeColor = System.Drawing.Color.Yellow
        Me.Text5.Name = "Text5"
        Me.HelpProvider1.SetShowHelp(Me.Text5, CType(resources.GetObject("Text5.ShowHelp"), Boolean))
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text4, "Text4")
        Me.Text4.ForeColor = System.Drawing.Color.Yellow
        Me.Text4.Name = "Text4"
        Me.HelpProvider1.SetShowHelp(Me.Text4, CType(resources.GetObject("Text4.ShowHelp"), Boolean))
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
        'Picture8
        '
        Me.Picture8.BackColor = System.Drawing.Color.Transparent
        Me.Picture8.Controls.Add(Me.btnZuordnungWeiter)
        Me.Picture8.Controls.Add(Me.btnZuordnungZurueck)
        Me.Picture8.Controls.Add(Me.GroupBox2)
        Me.Picture8.Controls.Add(Me.GroupBox1)
        Me.Picture8.Controls.Add(Me.Label15)
        Me.Picture8.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture8, "Picture8")
        Me.Picture8.Name = "Picture8"
        Me.HelpProvider1.SetShowHelp(Me.Picture8, CType(resources.GetObject("Picture8.ShowHelp"), Boolean))
        '
        'btnZuordnungWeiter
        '
        Me.btnZuordnungWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnZuordnungWeiter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZuordnungWeiter.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.btnZuordnungWeiter, "btnZuordnungWeiter")
        Me.btnZuordnungWeiter.Name = "btnZuordnungWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnZuordnungWeiter, CType(resources.GetObject("btnZuordnungWeiter.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnZuordnungWeiter, resources.GetString("btnZuordnungWeiter.ToolTip"))
        Me.btnZuordnungWeiter.UseVisualStyleBackColor = False
        '
        'btnZuordnungZurueck
        '
        Me.btnZuordnungZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnZuordnungZurueck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZuordnungZurueck.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnZuordnungZurueck, "btnZuordnungZurueck")
        Me.btnZuordnungZurueck.Name = "btnZuordnungZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnZuordnungZurueck, CType(resources.GetObject("btnZuordnungZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnZuordnungZurueck, resources.GetString("btnZuordnungZurueck.ToolTip"))
        Me.btnZuordnungZurueck.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Option_spalte_VZ1)
        Me.GroupBox2.Controls.Add(Me.Option_spalte_VZ0)
        Me.GroupBox2.Controls.Add(Me.cboUmsatzsteuerVorauszahlungKennung)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox2, CType(resources.GetObject("GroupBox2.ShowHelp"), Boolean))
        Me.GroupBox2.TabStop = False
        '
        'Option_spalte_VZ1
        '
        resources.ApplyResources(Me.Option_spalte_VZ1, "Option_spalte_VZ1")
        Me.Option_spalte_VZ1.Name = "Option_spalte_VZ1"
        Me.HelpProvider1.SetShowHelp(Me.Option_spalte_VZ1, CType(resources.GetObject("Option_spalte_VZ1.ShowHelp"), Boolean))
        Me.Option_spalte_VZ1.TabStop = True
        Me.Option_spalte_VZ1.UseVisualStyleBackColor = True
        '
        'Option_spalte_VZ0
        '
        resources.ApplyResources(Me.Option_spalte_VZ0, "Option_spalte_VZ0")
        Me.Option_spalte_VZ0.Name = "Option_spalte_VZ0"
        Me.HelpProvider1.SetShowHelp(Me.Option_spalte_VZ0, CType(resources.GetObject("Option_spalte_VZ0.ShowHelp"), Boolean))
        Me.Option_spalte_VZ0.TabStop = True
        Me.Option_spalte_VZ0.UseVisualStyleBackColor = True
        '
        'cboUmsatzsteuerVorauszahlungKennung
        '
        Me.cboUmsatzsteuerVorauszahlungKennung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboUmsatzsteuerVorauszahlungKennung, "cboUmsatzsteuerVorauszahlungKennung")
        Me.cboUmsatzsteuerVorauszahlungKennung.ForeColor = System.Drawing.Color.Yellow
        Me.cboUmsatzsteuerVorauszahlungKennung.FormattingEnabled = True
        Me.cboUmsatzsteuerVorauszahlungKennung.Name = "cboUmsatzsteuerVorauszahlungKennung"
        Me.HelpProvider1.SetShowHelp(Me.cboUmsatzsteuerVorauszahlungKennung, CType(resources.GetObject("cboUmsatzsteuerVorauszahlungKennung.ShowHelp"), Boolean))
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Option_spalte1)
        Me.GroupBox1.Controls.Add(Me.Option_spalte0)
        Me.GroupBox1.Controls.Add(Me.cboUmsatzsteuerkennung)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        '
        'Option_spalte1
        '
        resources.ApplyResources(Me.Option_spalte1, "Option_spalte1")
        Me.Option_spalte1.Name = "Option_spalte1"
        Me.HelpProvider1.SetShowHelp(Me.Option_spalte1, CType(resources.GetObject("Option_spalte1.ShowHelp"), Boolean))
        Me.Option_spalte1.TabStop = True
        Me.Option_spalte1.UseVisualStyleBackColor = True
        '
        'Option_spalte0
        '
        resources.ApplyResources(Me.Option_spalte0, "Option_spalte0")
        Me.Option_spalte0.Name = "Option_spalte0"
        Me.HelpProvider1.SetShowHelp(Me.Option_spalte0, CType(resources.GetObject("Option_spalte0.ShowHelp"), Boolean))
        Me.Option_spalte0.TabStop = True
        Me.Option_spalte0.UseVisualStyleBackColor = True
        '
        'cboUmsatzsteuerkennung
        '
        Me.cboUmsatzsteuerkennung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboUmsatzsteuerkennung, "cboUmsatzsteuerkennung")
        Me.cboUmsatzsteuerkennung.ForeColor = System.Drawing.Color.Yellow
        Me.cboUmsatzsteuerkennung.FormattingEnabled = True
        Me.cboUmsatzsteuerkennung.Name = "cboUmsatzsteuerkennung"
        Me.HelpProvider1.SetShowHelp(Me.cboUmsatzsteuerkennung, CType(resources.GetObject("cboUmsatzsteuerkennung.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Picture7
        '
        Me.Picture7.BackColor = System.Drawing.Color.Transparent
        Me.Picture7.Controls.Add(Me.Command10)
        Me.Picture7.Controls.Add(Me.Command13)
        Me.Picture7.Controls.Add(Me.Text7)
        Me.Picture7.Controls.Add(Me.SSPanel1)
        Me.Picture7.Controls.Add(Me.Label16)
        Me.Picture7.Controls.Add(Me.List1)
        Me.Picture7.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture7, "Picture7")
        Me.Picture7.Name = "Picture7"
        Me.HelpProvider1.SetShowHelp(Me.Picture7, CType(resources.GetObject("Picture7.ShowHelp"), Boolean))
        '
        'Command10
        '
        Me.Command10.BackColor = System.Drawing.Color.Transparent
        Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command10.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.Command10, "Command10")
        Me.Command10.Name = "Command10"
        Me.HelpProvider1.SetShowHelp(Me.Command10, CType(resources.GetObject("Command10.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command10, resources.GetString("Command10.ToolTip"))
        Me.Command10.UseVisualStyleBackColor = False
        '
        'Command13
        '
        Me.Command13.BackColor = System.Drawing.Color.Transparent
        Me.Command13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command13.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.Command13, "Command13")
        Me.Command13.Name = "Command13"
        Me.HelpProvider1.SetShowHelp(Me.Command13, CType(resources.GetObject("Command13.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command13, resources.GetString("Command13.ToolTip"))
        Me.Command13.UseVisualStyleBackColor = False
        '
        'Text7
        '
        Me.Text7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text7, "Text7")
        Me.Text7.ForeColor = System.Drawing.Color.Yellow
        Me.Text7.Name = "Text7"
        Me.HelpProvider1.SetShowHelp(Me.Text7, CType(resources.GetObject("Text7.ShowHelp"), Boolean))
        '
        'SSPanel1
        '
        resources.ApplyResources(Me.SSPanel1, "SSPanel1")
        Me.SSPanel1.Name = "SSPanel1"
        Me.HelpProvider1.SetShowHelp(Me.SSPanel1, CType(resources.GetObject("SSPanel1.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.List1, "List1")
        Me.List1.ForeColor = System.Drawing.Color.Yellow
        Me.List1.FormattingEnabled = True
        Me.List1.Name = "List1"
        Me.HelpProvider1.SetShowHelp(Me.List1, CType(resources.GetObject("List1.ShowHelp"), Boolean))
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.Color.Transparent
        Me.Picture4.Controls.Add(Me.Command5)
        Me.Picture4.Controls.Add(Me.Command4)
        Me.Picture4.Controls.Add(Me.Command16)
        Me.Picture4.Controls.Add(Me.Text6)
        Me.Picture4.Controls.Add(Me.Label18)
        Me.Picture4.Controls.Add(Me.Label17)
        Me.Picture4.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture4, "Picture4")
        Me.Picture4.Name = "Picture4"
        Me.HelpProvider1.SetShowHelp(Me.Picture4, CType(resources.GetObject("Picture4.ShowHelp"), Boolean))
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.Color.Transparent
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Image = My.Resources.Resources.Vista_Oeffnen2
        resources.ApplyResources(Me.Command5, "Command5")
        Me.Command5.Name = "Command5"
        Me.HelpProvider1.SetShowHelp(Me.Command5, CType(resources.GetObject("Command5.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command5, resources.GetString("Command5.ToolTip"))
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.Color.Transparent
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.Command4, "Command4")
        Me.Command4.Name = "Command4"
        Me.HelpProvider1.SetShowHelp(Me.Command4, CType(resources.GetObject("Command4.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Command4, resources.GetString("Command4.ToolTip"))
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command16
        '
        Me.Command16.BackColor = System.Drawing.Color.Transparent
        Me.Command16.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Command16, "Command16")
        Me.Command16.Name = "Command16"
        Me.HelpProvider1.SetShowHelp(Me.Command16, CType(resources.GetObject("Command16.ShowHelp"), Boolean))
        Me.Command16.UseVisualStyleBackColor = False
        '
        'Text6
        '
        Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text6, "Text6")
        Me.Text6.ForeColor = System.Drawing.Color.Yellow
        Me.Text6.Name = "Text6"
        Me.HelpProvider1.SetShowHelp(Me.Text6, CType(resources.GetObject("Text6.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Picture6
        '
        Me.Picture6.BackColor = System.Drawing.Color.Transparent
        Me.Picture6.Controls.Add(Me.Combo1)
        Me.Picture6.Controls.Add(Me.Combo3)
        Me.Picture6.Controls.Add(Me.Label4)
        Me.Picture6.Controls.Add(Me.Label22)
        Me.Picture6.Controls.Add(Me.Label21)
        Me.Picture6.Controls.Add(Me.Label20)
        Me.Picture6.Controls.Add(Me.Label19)
        Me.Picture6.Controls.Add(Me.Command8)
        Me.Picture6.Controls.Add(Me.Command9)
        Me.Picture6.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture6, "Picture6")
        Me.Picture6.Name = "Picture6"
        Me.HelpProvider1.SetShowHelp(Me.Picture6, CType(resources.GetObject("Picture6.ShowHelp"), Boolean))
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo1, "Combo1")
        Me.Combo1.ForeColor = System.Drawing.Color.Yellow
        Me.Combo1.FormattingEnabled = True
        Me.Combo1.Name = "Combo1"
        Me.HelpProvider1.SetShowHelp(Me.Combo1, CType(resources.GetObject("Combo1.ShowHelp"), Boolean))
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo3, "Combo3")
        Me.Combo3.ForeColor = System.Drawing.Color.Yellow
        Me.Combo3.FormattingEnabled = True
        Me.Combo3.Name = "Combo3"
        Me.HelpProvider1.SetShowHelp(Me.Combo3, CType(resources.GetObject("Combo3.ShowHelp"), Boolean))
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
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
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.Color.Transparent
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.Command8, "Command8")
        Me.Command8.Name = "Command8"
        Me.HelpProvider1.SetShowHelp(Me.Command8, CType(resources.GetObject("Command8.ShowHelp"), Boolean))
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.Color.Transparent
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.Command9, "Command9")
        Me.Command9.Name = "Command9"
        Me.HelpProvider1.SetShowHelp(Me.Command9, CType(resources.GetObject("Command9.ShowHelp"), Boolean))
        Me.Command9.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Neues Konto anlegen"
        '
        'btnAssistent
        '
        resources.ApplyResources(Me.btnAssistent, "btnAssistent")
        Me.btnAssistent.BackColor = System.Drawing.Color.Transparent
        Me.btnAssistent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAssistent.Name = "btnAssistent"
        Me.HelpProvider1.SetShowHelp(Me.btnAssistent, CType(resources.GetObject("btnAssistent.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnAssistent, resources.GetString("btnAssistent.ToolTip"))
        Me.btnAssistent.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnAssistent)
        Me.Panel1.Controls.Add(Me.Check2)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Neues_Konto_Ass
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Picture7)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Picture6)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture5)
        Me.Controls.Add(Me.Picture9)
        Me.Controls.Add(Me.Picture8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Neues_Konto_Ass"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Picture5.ResumeLayout(False)
        Me.Picture5.PerformLayout()
        Me.Picture9.ResumeLayout(False)
        Me.Picture9.PerformLayout()
        Me.Picture3.ResumeLayout(False)
        Me.Picture3.PerformLayout()
        Me.Picture8.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Picture7.ResumeLayout(False)
        Me.Picture7.PerformLayout()
        Me.Picture4.ResumeLayout(False)
        Me.Picture4.PerformLayout()
        Me.Picture6.ResumeLayout(False)
        Me.Picture6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Picture1 As Panel
    Friend WithEvents btnWeiter As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Check2 As CheckBox
    Friend WithEvents Picture2 As Panel
    Friend WithEvents txtKurzzeichen As TextBox
    Friend WithEvents txtKontoNummer As TextBox
    Friend WithEvents Bezeichnung5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4a As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Command1 As Button
    Friend WithEvents Command11 As Button
    Friend WithEvents Picture5 As Panel
    Friend WithEvents cboKontenklasse As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Command6 As Button
    Friend WithEvents Command7 As Button
    Friend WithEvents Picture9 As Panel
    Friend WithEvents btnKontoWeiter As Button
    Friend WithEvents btnKontoZurueck As Button
    Friend WithEvents btnHBCIEinrichten As Button
    Friend WithEvents Command18 As Button
    Friend WithEvents Command17 As Button
    Friend WithEvents Text9 As TextBox
    Friend WithEvents txtBLZ As TextBox
    Friend WithEvents txtBankname As TextBox
    Friend WithEvents Check3 As CheckBox
    Friend WithEvents Check4 As CheckBox
    Friend WithEvents Check5 As CheckBox
    Friend WithEvents Check1 As CheckBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Picture3 As Panel
    Friend WithEvents Command2 As Button
    Friend WithEvents Command3 As Button
    Friend WithEvents Text5 As TextBox
    Friend WithEvents Text4 As TextBox
    Friend WithEvents Text3 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Picture8 As Panel
    Friend WithEvents btnZuordnungWeiter As Button
    Friend WithEvents btnZuordnungZurueck As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Option_spalte_VZ1 As RadioButton
    Friend WithEvents Option_spalte_VZ0 As RadioButton
    Friend WithEvents cboUmsatzsteuerVorauszahlungKennung As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Option_spalte1 As RadioButton
    Friend WithEvents Option_spalte0 As RadioButton
    Friend WithEvents cboUmsatzsteuerkennung As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Picture7 As Panel
    Friend WithEvents Command10 As Button
    Friend WithEvents Command13 As Button
    Friend WithEvents Text7 As TextBox
    Friend WithEvents SSPanel1 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents List1 As ListBox
    Friend WithEvents Picture4 As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents Command5 As Button
    Friend WithEvents Command4 As Button
    Friend WithEvents Command16 As Button
    Friend WithEvents Text6 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Picture6 As Panel
    Friend WithEvents Combo1 As ComboBox
    Friend WithEvents Combo3 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Command8 As Button
    Friend WithEvents Command9 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Combo6 As ComboBox
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtIBAN As TextBox
    Friend WithEvents txtBIC As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents lbFehler As ListBox
    Friend WithEvents btnAssistent As Button
End Class
