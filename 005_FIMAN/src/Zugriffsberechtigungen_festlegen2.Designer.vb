<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zugriffsberechtigungen_festlegen2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Zugriffsberechtigungen_festlegen2))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SSFrame1 = New System.Windows.Forms.GroupBox()
        Me.roCommand4 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.roCommand3 = New System.Windows.Forms.Button()
        Me.roCommand1 = New System.Windows.Forms.Button()
        Me.roCommand2 = New System.Windows.Forms.Button()
        Me.LbBenutzer = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnAbbrechen = New System.Windows.Forms.Button()
        Me.BtnSichern = New System.Windows.Forms.Button()
        Me.panNeuerBenutzer = New System.Windows.Forms.Panel()
        Me.lblTitelHinzufuegen = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnWeiter = New System.Windows.Forms.Button()
        Me.BtnAbbrechen2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panBerechtigungen = New System.Windows.Forms.Panel()
        Me.lblTitelBerechtigungenSetzen = New System.Windows.Forms.Label()
        Me.roCommand7 = New System.Windows.Forms.Button()
        Me.roCommand8 = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkEStSteuerErklaerung = New System.Windows.Forms.CheckBox()
        Me.SSCheck18 = New System.Windows.Forms.CheckBox()
        Me.SSCheck29 = New System.Windows.Forms.CheckBox()
        Me.SSCheck23 = New System.Windows.Forms.CheckBox()
        Me.SSCheck22 = New System.Windows.Forms.CheckBox()
        Me.SSCheck11 = New System.Windows.Forms.CheckBox()
        Me.SSCheck33 = New System.Windows.Forms.CheckBox()
        Me.SSCheck26 = New System.Windows.Forms.CheckBox()
        Me.SSCheck15 = New System.Windows.Forms.CheckBox()
        Me.SSCheck21 = New System.Windows.Forms.CheckBox()
        Me.SSCheck6 = New System.Windows.Forms.CheckBox()
        Me.SSCheck17 = New System.Windows.Forms.CheckBox()
        Me.SSCheck30 = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.SSCheck31 = New System.Windows.Forms.CheckBox()
        Me.SSCheck10 = New System.Windows.Forms.CheckBox()
        Me.SSCheck2 = New System.Windows.Forms.CheckBox()
        Me.SSCheck4 = New System.Windows.Forms.CheckBox()
        Me.SSCheck3 = New System.Windows.Forms.CheckBox()
        Me.SSCheck27 = New System.Windows.Forms.CheckBox()
        Me.SSCheck7 = New System.Windows.Forms.CheckBox()
        Me.SSCheck24 = New System.Windows.Forms.CheckBox()
        Me.SSCheck1 = New System.Windows.Forms.CheckBox()
        Me.SSCheck8 = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.SSCheck12 = New System.Windows.Forms.CheckBox()
        Me.SSCheck13 = New System.Windows.Forms.CheckBox()
        Me.SSCheck14 = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.SSCheck5 = New System.Windows.Forms.CheckBox()
        Me.SSCheck9 = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.chkLagerverwaltung = New System.Windows.Forms.CheckBox()
        Me.chkFahrzeugverwaltung = New System.Windows.Forms.CheckBox()
        Me.SSCheck16 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.panStart = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSFrame1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panNeuerBenutzer.SuspendLayout()
        Me.panBerechtigungen.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.panStart.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.RadioButton2)
        Me.TabPage2.Controls.Add(Me.RadioButton1)
        Me.TabPage2.Controls.Add(Me.PictureBox6)
        Me.TabPage2.Controls.Add(Me.PictureBox5)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Checked = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.DimGray
        Me.RadioButton2.Name = "RadioButton2"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton2, CType(resources.GetObject("RadioButton2.ShowHelp"), Boolean))
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.ForeColor = System.Drawing.Color.DimGray
        Me.RadioButton1.Name = "RadioButton1"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton1, CType(resources.GetObject("RadioButton1.ShowHelp"), Boolean))
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.Vista_Schild2
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox6, CType(resources.GetObject("PictureBox6.ShowHelp"), Boolean))
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Vista_Schild1
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox5, CType(resources.GetObject("PictureBox5.ShowHelp"), Boolean))
        Me.PictureBox5.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.SSFrame1)
        Me.TabPage1.Controls.Add(Me.roCommand3)
        Me.TabPage1.Controls.Add(Me.roCommand1)
        Me.TabPage1.Controls.Add(Me.roCommand2)
        Me.TabPage1.Controls.Add(Me.LbBenutzer)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.grVista_Benutzer
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'SSFrame1
        '
        Me.SSFrame1.Controls.Add(Me.roCommand4)
        Me.SSFrame1.Controls.Add(Me.Label9)
        Me.SSFrame1.Controls.Add(Me.PictureBox2)
        Me.SSFrame1.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.SSFrame1, "SSFrame1")
        Me.SSFrame1.Name = "SSFrame1"
        Me.HelpProvider1.SetShowHelp(Me.SSFrame1, CType(resources.GetObject("SSFrame1.ShowHelp"), Boolean))
        Me.SSFrame1.TabStop = False
        '
        'roCommand4
        '
        Me.roCommand4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.roCommand4, "roCommand4")
        Me.roCommand4.Name = "roCommand4"
        Me.HelpProvider1.SetShowHelp(Me.roCommand4, CType(resources.GetObject("roCommand4.ShowHelp"), Boolean))
        Me.roCommand4.UseVisualStyleBackColor = False
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.btnSecurity48
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox2, CType(resources.GetObject("PictureBox2.ShowHelp"), Boolean))
        Me.PictureBox2.TabStop = False
        '
        'roCommand3
        '
        Me.roCommand3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.roCommand3, "roCommand3")
        Me.roCommand3.Name = "roCommand3"
        Me.HelpProvider1.SetShowHelp(Me.roCommand3, CType(resources.GetObject("roCommand3.ShowHelp"), Boolean))
        Me.roCommand3.UseVisualStyleBackColor = False
        '
        'roCommand1
        '
        Me.roCommand1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.roCommand1, "roCommand1")
        Me.roCommand1.Name = "roCommand1"
        Me.HelpProvider1.SetShowHelp(Me.roCommand1, CType(resources.GetObject("roCommand1.ShowHelp"), Boolean))
        Me.roCommand1.UseVisualStyleBackColor = False
        '
        'roCommand2
        '
        Me.roCommand2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.roCommand2, "roCommand2")
        Me.roCommand2.Name = "roCommand2"
        Me.HelpProvider1.SetShowHelp(Me.roCommand2, CType(resources.GetObject("roCommand2.ShowHelp"), Boolean))
        Me.roCommand2.UseVisualStyleBackColor = False
        '
        'LbBenutzer
        '
        Me.LbBenutzer.BackColor = System.Drawing.Color.White
        Me.LbBenutzer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbBenutzer, "LbBenutzer")
        Me.LbBenutzer.ForeColor = System.Drawing.Color.Black
        Me.LbBenutzer.FormattingEnabled = True
        Me.LbBenutzer.Name = "LbBenutzer"
        Me.HelpProvider1.SetShowHelp(Me.LbBenutzer, CType(resources.GetObject("LbBenutzer.ShowHelp"), Boolean))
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
        'BtnAbbrechen
        '
        Me.BtnAbbrechen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAbbrechen, "BtnAbbrechen")
        Me.BtnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.BtnAbbrechen.Name = "BtnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.BtnAbbrechen, CType(resources.GetObject("BtnAbbrechen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnAbbrechen, resources.GetString("BtnAbbrechen.ToolTip"))
        Me.BtnAbbrechen.UseVisualStyleBackColor = False
        '
        'BtnSichern
        '
        Me.BtnSichern.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnSichern, "BtnSichern")
        Me.BtnSichern.Image = My.Resources.Resources.Vista_Diskette
        Me.BtnSichern.Name = "BtnSichern"
        Me.HelpProvider1.SetShowHelp(Me.BtnSichern, CType(resources.GetObject("BtnSichern.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnSichern, resources.GetString("BtnSichern.ToolTip"))
        Me.BtnSichern.UseVisualStyleBackColor = False
        '
        'panNeuerBenutzer
        '
        Me.panNeuerBenutzer.BackColor = System.Drawing.Color.Transparent
        Me.panNeuerBenutzer.Controls.Add(Me.lblTitelHinzufuegen)
        Me.panNeuerBenutzer.Controls.Add(Me.Text5)
        Me.panNeuerBenutzer.Controls.Add(Me.Text4)
        Me.panNeuerBenutzer.Controls.Add(Me.Text8)
        Me.panNeuerBenutzer.Controls.Add(Me.Text7)
        Me.panNeuerBenutzer.Controls.Add(Me.Text6)
        Me.panNeuerBenutzer.Controls.Add(Me.Label14)
        Me.panNeuerBenutzer.Controls.Add(Me.Label13)
        Me.panNeuerBenutzer.Controls.Add(Me.Label12)
        Me.panNeuerBenutzer.Controls.Add(Me.Label11)
        Me.panNeuerBenutzer.Controls.Add(Me.Label10)
        Me.panNeuerBenutzer.Controls.Add(Me.Label8)
        Me.panNeuerBenutzer.Controls.Add(Me.BtnWeiter)
        Me.panNeuerBenutzer.Controls.Add(Me.BtnAbbrechen2)
        Me.panNeuerBenutzer.Controls.Add(Me.Label4)
        Me.panNeuerBenutzer.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.panNeuerBenutzer, "panNeuerBenutzer")
        Me.panNeuerBenutzer.Name = "panNeuerBenutzer"
        Me.HelpProvider1.SetShowHelp(Me.panNeuerBenutzer, CType(resources.GetObject("panNeuerBenutzer.ShowHelp"), Boolean))
        '
        'lblTitelHinzufuegen
        '
        resources.ApplyResources(Me.lblTitelHinzufuegen, "lblTitelHinzufuegen")
        Me.lblTitelHinzufuegen.ForeColor = System.Drawing.Color.Black
        Me.lblTitelHinzufuegen.Name = "lblTitelHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelHinzufuegen, CType(resources.GetObject("lblTitelHinzufuegen.ShowHelp"), Boolean))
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
        'Text8
        '
        Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text8, "Text8")
        Me.Text8.ForeColor = System.Drawing.Color.Yellow
        Me.Text8.Name = "Text8"
        Me.HelpProvider1.SetShowHelp(Me.Text8, CType(resources.GetObject("Text8.ShowHelp"), Boolean))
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
        'Text6
        '
        Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text6, "Text6")
        Me.Text6.ForeColor = System.Drawing.Color.Yellow
        Me.Text6.Name = "Text6"
        Me.HelpProvider1.SetShowHelp(Me.Text6, CType(resources.GetObject("Text6.ShowHelp"), Boolean))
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
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'BtnWeiter
        '
        Me.BtnWeiter.BackColor = System.Drawing.Color.Transparent
        Me.BtnWeiter.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.BtnWeiter, "BtnWeiter")
        Me.BtnWeiter.Name = "BtnWeiter"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiter, CType(resources.GetObject("BtnWeiter.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnWeiter, resources.GetString("BtnWeiter.ToolTip"))
        Me.BtnWeiter.UseVisualStyleBackColor = False
        '
        'BtnAbbrechen2
        '
        Me.BtnAbbrechen2.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbbrechen2.Image = My.Resources.Resources.btnAbbrechen48
        resources.ApplyResources(Me.BtnAbbrechen2, "BtnAbbrechen2")
        Me.BtnAbbrechen2.Name = "BtnAbbrechen2"
        Me.HelpProvider1.SetShowHelp(Me.BtnAbbrechen2, CType(resources.GetObject("BtnAbbrechen2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnAbbrechen2, resources.GetString("BtnAbbrechen2.ToolTip"))
        Me.BtnAbbrechen2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'panBerechtigungen
        '
        Me.panBerechtigungen.BackColor = System.Drawing.Color.Transparent
        Me.panBerechtigungen.Controls.Add(Me.lblTitelBerechtigungenSetzen)
        Me.panBerechtigungen.Controls.Add(Me.roCommand7)
        Me.panBerechtigungen.Controls.Add(Me.roCommand8)
        Me.panBerechtigungen.Controls.Add(Me.TabControl2)
        Me.panBerechtigungen.Controls.Add(Me.Label6)
        Me.panBerechtigungen.Controls.Add(Me.Label7)
        Me.panBerechtigungen.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.panBerechtigungen, "panBerechtigungen")
        Me.panBerechtigungen.Name = "panBerechtigungen"
        Me.HelpProvider1.SetShowHelp(Me.panBerechtigungen, CType(resources.GetObject("panBerechtigungen.ShowHelp"), Boolean))
        '
        'lblTitelBerechtigungenSetzen
        '
        resources.ApplyResources(Me.lblTitelBerechtigungenSetzen, "lblTitelBerechtigungenSetzen")
        Me.lblTitelBerechtigungenSetzen.ForeColor = System.Drawing.Color.Black
        Me.lblTitelBerechtigungenSetzen.Name = "lblTitelBerechtigungenSetzen"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelBerechtigungenSetzen, CType(resources.GetObject("lblTitelBerechtigungenSetzen.ShowHelp"), Boolean))
        '
        'roCommand7
        '
        Me.roCommand7.BackColor = System.Drawing.Color.Transparent
        Me.roCommand7.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.roCommand7, "roCommand7")
        Me.roCommand7.Name = "roCommand7"
        Me.HelpProvider1.SetShowHelp(Me.roCommand7, CType(resources.GetObject("roCommand7.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.roCommand7, resources.GetString("roCommand7.ToolTip"))
        Me.roCommand7.UseVisualStyleBackColor = False
        '
        'roCommand8
        '
        Me.roCommand8.BackColor = System.Drawing.Color.Transparent
        Me.roCommand8.Image = My.Resources.Resources.btnAbbrechen48
        resources.ApplyResources(Me.roCommand8, "roCommand8")
        Me.roCommand8.Name = "roCommand8"
        Me.HelpProvider1.SetShowHelp(Me.roCommand8, CType(resources.GetObject("roCommand8.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.roCommand8, resources.GetString("roCommand8.ToolTip"))
        Me.roCommand8.UseVisualStyleBackColor = False
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        resources.ApplyResources(Me.TabControl2, "TabControl2")
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl2, CType(resources.GetObject("TabControl2.ShowHelp"), Boolean))
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.chkEStSteuerErklaerung)
        Me.TabPage3.Controls.Add(Me.SSCheck18)
        Me.TabPage3.Controls.Add(Me.SSCheck29)
        Me.TabPage3.Controls.Add(Me.SSCheck23)
        Me.TabPage3.Controls.Add(Me.SSCheck22)
        Me.TabPage3.Controls.Add(Me.SSCheck11)
        Me.TabPage3.Controls.Add(Me.SSCheck33)
        Me.TabPage3.Controls.Add(Me.SSCheck26)
        Me.TabPage3.Controls.Add(Me.SSCheck15)
        Me.TabPage3.Controls.Add(Me.SSCheck21)
        Me.TabPage3.Controls.Add(Me.SSCheck6)
        Me.TabPage3.Controls.Add(Me.SSCheck17)
        Me.TabPage3.Controls.Add(Me.SSCheck30)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
        '
        'chkEStSteuerErklaerung
        '
        resources.ApplyResources(Me.chkEStSteuerErklaerung, "chkEStSteuerErklaerung")
        Me.chkEStSteuerErklaerung.Name = "chkEStSteuerErklaerung"
        Me.HelpProvider1.SetShowHelp(Me.chkEStSteuerErklaerung, CType(resources.GetObject("chkEStSteuerErklaerung.ShowHelp"), Boolean))
        Me.chkEStSteuerErklaerung.UseVisualStyleBackColor = True
        '
        'SSCheck18
        '
        resources.ApplyResources(Me.SSCheck18, "SSCheck18")
        Me.SSCheck18.Name = "SSCheck18"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck18, CType(resources.GetObject("SSCheck18.ShowHelp"), Boolean))
        Me.SSCheck18.UseVisualStyleBackColor = True
        '
        'SSCheck29
        '
        resources.ApplyResources(Me.SSCheck29, "SSCheck29")
        Me.SSCheck29.Name = "SSCheck29"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck29, CType(resources.GetObject("SSCheck29.ShowHelp"), Boolean))
        Me.SSCheck29.UseVisualStyleBackColor = True
        '
        'SSCheck23
        '
        resources.ApplyResources(Me.SSCheck23, "SSCheck23")
        Me.SSCheck23.Name = "SSCheck23"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck23, CType(resources.GetObject("SSCheck23.ShowHelp"), Boolean))
        Me.SSCheck23.UseVisualStyleBackColor = True
        '
        'SSCheck22
        '
        resources.ApplyResources(Me.SSCheck22, "SSCheck22")
        Me.SSCheck22.Name = "SSCheck22"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck22, CType(resources.GetObject("SSCheck22.ShowHelp"), Boolean))
        Me.SSCheck22.UseVisualStyleBackColor = True
        '
        'SSCheck11
        '
        resources.ApplyResources(Me.SSCheck11, "SSCheck11")
        Me.SSCheck11.Name = "SSCheck11"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck11, CType(resources.GetObject("SSCheck11.ShowHelp"), Boolean))
        Me.SSCheck11.UseVisualStyleBackColor = True
        '
        'SSCheck33
        '
        resources.ApplyResources(Me.SSCheck33, "SSCheck33")
        Me.SSCheck33.Name = "SSCheck33"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck33, CType(resources.GetObject("SSCheck33.ShowHelp"), Boolean))
        Me.SSCheck33.UseVisualStyleBackColor = True
        '
        'SSCheck26
        '
        resources.ApplyResources(Me.SSCheck26, "SSCheck26")
        Me.SSCheck26.Name = "SSCheck26"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck26, CType(resources.GetObject("SSCheck26.ShowHelp"), Boolean))
        Me.SSCheck26.UseVisualStyleBackColor = True
        '
        'SSCheck15
        '
        resources.ApplyResources(Me.SSCheck15, "SSCheck15")
        Me.SSCheck15.Name = "SSCheck15"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck15, CType(resources.GetObject("SSCheck15.ShowHelp"), Boolean))
        Me.SSCheck15.UseVisualStyleBackColor = True
        '
        'SSCheck21
        '
        resources.ApplyResources(Me.SSCheck21, "SSCheck21")
        Me.SSCheck21.Name = "SSCheck21"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck21, CType(resources.GetObject("SSCheck21.ShowHelp"), Boolean))
        Me.SSCheck21.UseVisualStyleBackColor = True
        '
        'SSCheck6
        '
        resources.ApplyResources(Me.SSCheck6, "SSCheck6")
        Me.SSCheck6.Name = "SSCheck6"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck6, CType(resources.GetObject("SSCheck6.ShowHelp"), Boolean))
        Me.SSCheck6.UseVisualStyleBackColor = True
        '
        'SSCheck17
        '
        resources.ApplyResources(Me.SSCheck17, "SSCheck17")
        Me.SSCheck17.Name = "SSCheck17"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck17, CType(resources.GetObject("SSCheck17.ShowHelp"), Boolean))
        Me.SSCheck17.UseVisualStyleBackColor = True
        '
        'SSCheck30
        '
        resources.ApplyResources(Me.SSCheck30, "SSCheck30")
        Me.SSCheck30.Name = "SSCheck30"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck30, CType(resources.GetObject("SSCheck30.ShowHelp"), Boolean))
        Me.SSCheck30.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.SSCheck31)
        Me.TabPage4.Controls.Add(Me.SSCheck10)
        Me.TabPage4.Controls.Add(Me.SSCheck2)
        Me.TabPage4.Controls.Add(Me.SSCheck4)
        Me.TabPage4.Controls.Add(Me.SSCheck3)
        Me.TabPage4.Controls.Add(Me.SSCheck27)
        Me.TabPage4.Controls.Add(Me.SSCheck7)
        Me.TabPage4.Controls.Add(Me.SSCheck24)
        Me.TabPage4.Controls.Add(Me.SSCheck1)
        Me.TabPage4.Controls.Add(Me.SSCheck8)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.HelpProvider1.SetShowHelp(Me.TabPage4, CType(resources.GetObject("TabPage4.ShowHelp"), Boolean))
        '
        'SSCheck31
        '
        resources.ApplyResources(Me.SSCheck31, "SSCheck31")
        Me.SSCheck31.Name = "SSCheck31"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck31, CType(resources.GetObject("SSCheck31.ShowHelp"), Boolean))
        Me.SSCheck31.UseVisualStyleBackColor = True
        '
        'SSCheck10
        '
        resources.ApplyResources(Me.SSCheck10, "SSCheck10")
        Me.SSCheck10.Name = "SSCheck10"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck10, CType(resources.GetObject("SSCheck10.ShowHelp"), Boolean))
        Me.SSCheck10.UseVisualStyleBackColor = True
        '
        'SSCheck2
        '
        resources.ApplyResources(Me.SSCheck2, "SSCheck2")
        Me.SSCheck2.Name = "SSCheck2"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck2, CType(resources.GetObject("SSCheck2.ShowHelp"), Boolean))
        Me.SSCheck2.UseVisualStyleBackColor = True
        '
        'SSCheck4
        '
        resources.ApplyResources(Me.SSCheck4, "SSCheck4")
        Me.SSCheck4.Name = "SSCheck4"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck4, CType(resources.GetObject("SSCheck4.ShowHelp"), Boolean))
        Me.SSCheck4.UseVisualStyleBackColor = True
        '
        'SSCheck3
        '
        resources.ApplyResources(Me.SSCheck3, "SSCheck3")
        Me.SSCheck3.Name = "SSCheck3"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck3, CType(resources.GetObject("SSCheck3.ShowHelp"), Boolean))
        Me.SSCheck3.UseVisualStyleBackColor = True
        '
        'SSCheck27
        '
        resources.ApplyResources(Me.SSCheck27, "SSCheck27")
        Me.SSCheck27.Name = "SSCheck27"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck27, CType(resources.GetObject("SSCheck27.ShowHelp"), Boolean))
        Me.SSCheck27.UseVisualStyleBackColor = True
        '
        'SSCheck7
        '
        resources.ApplyResources(Me.SSCheck7, "SSCheck7")
        Me.SSCheck7.Name = "SSCheck7"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck7, CType(resources.GetObject("SSCheck7.ShowHelp"), Boolean))
        Me.SSCheck7.UseVisualStyleBackColor = True
        '
        'SSCheck24
        '
        resources.ApplyResources(Me.SSCheck24, "SSCheck24")
        Me.SSCheck24.Name = "SSCheck24"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck24, CType(resources.GetObject("SSCheck24.ShowHelp"), Boolean))
        Me.SSCheck24.UseVisualStyleBackColor = True
        '
        'SSCheck1
        '
        resources.ApplyResources(Me.SSCheck1, "SSCheck1")
        Me.SSCheck1.Name = "SSCheck1"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck1, CType(resources.GetObject("SSCheck1.ShowHelp"), Boolean))
        Me.SSCheck1.UseVisualStyleBackColor = True
        '
        'SSCheck8
        '
        resources.ApplyResources(Me.SSCheck8, "SSCheck8")
        Me.SSCheck8.Name = "SSCheck8"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck8, CType(resources.GetObject("SSCheck8.ShowHelp"), Boolean))
        Me.SSCheck8.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.SSCheck12)
        Me.TabPage5.Controls.Add(Me.SSCheck13)
        Me.TabPage5.Controls.Add(Me.SSCheck14)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.HelpProvider1.SetShowHelp(Me.TabPage5, CType(resources.GetObject("TabPage5.ShowHelp"), Boolean))
        '
        'SSCheck12
        '
        resources.ApplyResources(Me.SSCheck12, "SSCheck12")
        Me.SSCheck12.Name = "SSCheck12"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck12, CType(resources.GetObject("SSCheck12.ShowHelp"), Boolean))
        Me.SSCheck12.UseVisualStyleBackColor = True
        '
        'SSCheck13
        '
        resources.ApplyResources(Me.SSCheck13, "SSCheck13")
        Me.SSCheck13.Name = "SSCheck13"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck13, CType(resources.GetObject("SSCheck13.ShowHelp"), Boolean))
        Me.SSCheck13.UseVisualStyleBackColor = True
        '
        'SSCheck14
        '
        resources.ApplyResources(Me.SSCheck14, "SSCheck14")
        Me.SSCheck14.Name = "SSCheck14"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck14, CType(resources.GetObject("SSCheck14.ShowHelp"), Boolean))
        Me.SSCheck14.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Transparent
        Me.TabPage6.Controls.Add(Me.SSCheck5)
        Me.TabPage6.Controls.Add(Me.SSCheck9)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        Me.HelpProvider1.SetShowHelp(Me.TabPage6, CType(resources.GetObject("TabPage6.ShowHelp"), Boolean))
        '
        'SSCheck5
        '
        resources.ApplyResources(Me.SSCheck5, "SSCheck5")
        Me.SSCheck5.Name = "SSCheck5"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck5, CType(resources.GetObject("SSCheck5.ShowHelp"), Boolean))
        Me.SSCheck5.UseVisualStyleBackColor = True
        '
        'SSCheck9
        '
        resources.ApplyResources(Me.SSCheck9, "SSCheck9")
        Me.SSCheck9.Name = "SSCheck9"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck9, CType(resources.GetObject("SSCheck9.ShowHelp"), Boolean))
        Me.SSCheck9.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Transparent
        Me.TabPage7.Controls.Add(Me.chkLagerverwaltung)
        Me.TabPage7.Controls.Add(Me.chkFahrzeugverwaltung)
        Me.TabPage7.Controls.Add(Me.SSCheck16)
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.Name = "TabPage7"
        '
        'chkLagerverwaltung
        '
        resources.ApplyResources(Me.chkLagerverwaltung, "chkLagerverwaltung")
        Me.chkLagerverwaltung.Name = "chkLagerverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.chkLagerverwaltung, CType(resources.GetObject("chkLagerverwaltung.ShowHelp"), Boolean))
        Me.chkLagerverwaltung.UseVisualStyleBackColor = True
        '
        'chkFahrzeugverwaltung
        '
        resources.ApplyResources(Me.chkFahrzeugverwaltung, "chkFahrzeugverwaltung")
        Me.chkFahrzeugverwaltung.Name = "chkFahrzeugverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.chkFahrzeugverwaltung, CType(resources.GetObject("chkFahrzeugverwaltung.ShowHelp"), Boolean))
        Me.chkFahrzeugverwaltung.UseVisualStyleBackColor = True
        '
        'SSCheck16
        '
        resources.ApplyResources(Me.SSCheck16, "SSCheck16")
        Me.SSCheck16.Name = "SSCheck16"
        Me.HelpProvider1.SetShowHelp(Me.SSCheck16, CType(resources.GetObject("SSCheck16.ShowHelp"), Boolean))
        Me.SSCheck16.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'panStart
        '
        Me.panStart.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.panStart, "panStart")
        Me.panStart.Controls.Add(Me.BtnAbbrechen)
        Me.panStart.Controls.Add(Me.BtnSichern)
        Me.panStart.Controls.Add(Me.TabControl1)
        Me.panStart.ForeColor = System.Drawing.Color.Black
        Me.panStart.Name = "panStart"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Benutzerkonten"
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Zugriffsberechtigungen_festlegen2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.panStart)
        Me.Controls.Add(Me.panBerechtigungen)
        Me.Controls.Add(Me.panNeuerBenutzer)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Zugriffsberechtigungen_festlegen2"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panNeuerBenutzer.ResumeLayout(False)
        Me.panNeuerBenutzer.PerformLayout()
        Me.panBerechtigungen.ResumeLayout(False)
        Me.panBerechtigungen.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.panStart.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BtnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents BtnSichern As System.Windows.Forms.Button
    Friend WithEvents roCommand1 As System.Windows.Forms.Button
    Friend WithEvents roCommand2 As System.Windows.Forms.Button
    Friend WithEvents LbBenutzer As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents roCommand3 As System.Windows.Forms.Button
    Friend WithEvents SSFrame1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents roCommand4 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents panNeuerBenutzer As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents panBerechtigungen As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents roCommand7 As System.Windows.Forms.Button
    Friend WithEvents roCommand8 As System.Windows.Forms.Button
    Friend WithEvents SSCheck18 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck29 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck23 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck22 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck11 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck33 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck26 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck15 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck21 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck6 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck17 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck30 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck31 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck10 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck4 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck3 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck27 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck7 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck24 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck8 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck12 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck13 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck14 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck5 As System.Windows.Forms.CheckBox
    Friend WithEvents SSCheck9 As System.Windows.Forms.CheckBox
    Friend WithEvents lblTitelBerechtigungenSetzen As System.Windows.Forms.Label
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Text7 As System.Windows.Forms.TextBox
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnWeiter As System.Windows.Forms.Button
    Friend WithEvents BtnAbbrechen2 As System.Windows.Forms.Button
    Friend WithEvents lblTitelHinzufuegen As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents panStart As System.Windows.Forms.Panel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents SSCheck16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEStSteuerErklaerung As CheckBox
    Friend WithEvents chkFahrzeugverwaltung As CheckBox
    Friend WithEvents chkLagerverwaltung As CheckBox
End Class
