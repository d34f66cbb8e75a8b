<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Schlußbilanz_erstellen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Schlußbilanz_erstellen))
        Me.panVorgaben = New System.Windows.Forms.Panel()
        Me.lblTitelVorgaben2 = New System.Windows.Forms.Label()
        Me.btnVorgabenZurueck = New System.Windows.Forms.Button()
        Me.btnVorgabenWeiter2 = New System.Windows.Forms.Button()
        Me.Panel3D4 = New System.Windows.Forms.Label()
        Me.Panel3D3 = New System.Windows.Forms.Label()
        Me.cboSBK = New System.Windows.Forms.ComboBox()
        Me.cboGuV = New System.Windows.Forms.ComboBox()
        Me.kontroll1 = New System.Windows.Forms.CheckBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Bild1 = New System.Windows.Forms.Panel()
        Me.Bezeichnung5 = New System.Windows.Forms.Label()
        Me.Bezeichnung4 = New System.Windows.Forms.Label()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LvAktiv = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LvPassiv = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LvGuV = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.panStart = New System.Windows.Forms.Panel()
        Me.lblTitelVorgaben = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnVorgabenWeiter = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panInfo = New System.Windows.Forms.Panel()
        Me.lblTitelSicherheitscheck1 = New System.Windows.Forms.Label()
        Me.btnSicherheitscheckZurueck = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnAbschlussDurchfuehren = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Bezeichnung2 = New System.Windows.Forms.Label()
        Me.Bezeichnung7 = New System.Windows.Forms.Label()
        Me.Bezeichnung8 = New System.Windows.Forms.Label()
        Me.Bezeichnung3 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnFertig = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTitelSicherheitscheck = New System.Windows.Forms.Label()
        Me.PanProtokol = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PanBilanz = New System.Windows.Forms.Panel()
        Me.panVorgaben.SuspendLayout()
        Me.Bild1.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.panStart.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panInfo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanProtokol.SuspendLayout()
        Me.PanBilanz.SuspendLayout()
        Me.SuspendLayout()
        '
        'panVorgaben
        '
        resources.ApplyResources(Me.panVorgaben, "panVorgaben")
        Me.panVorgaben.BackColor = System.Drawing.Color.Transparent
        Me.panVorgaben.Controls.Add(Me.lblTitelVorgaben2)
        Me.panVorgaben.Controls.Add(Me.btnVorgabenZurueck)
        Me.panVorgaben.Controls.Add(Me.btnVorgabenWeiter2)
        Me.panVorgaben.Controls.Add(Me.Panel3D4)
        Me.panVorgaben.Controls.Add(Me.Panel3D3)
        Me.panVorgaben.Controls.Add(Me.cboSBK)
        Me.panVorgaben.Controls.Add(Me.cboGuV)
        Me.panVorgaben.Controls.Add(Me.kontroll1)
        Me.panVorgaben.Controls.Add(Me.Text1)
        Me.panVorgaben.Controls.Add(Me.Label4)
        Me.panVorgaben.Controls.Add(Me.Label14)
        Me.panVorgaben.Controls.Add(Me.Label13)
        Me.panVorgaben.Controls.Add(Me.Label3)
        Me.panVorgaben.Controls.Add(Me.Label9)
        Me.panVorgaben.Name = "panVorgaben"
        Me.HelpProvider1.SetShowHelp(Me.panVorgaben, CType(resources.GetObject("panVorgaben.ShowHelp"), Boolean))
        '
        'lblTitelVorgaben2
        '
        resources.ApplyResources(Me.lblTitelVorgaben2, "lblTitelVorgaben2")
        Me.lblTitelVorgaben2.ForeColor = System.Drawing.Color.White
        Me.lblTitelVorgaben2.Name = "lblTitelVorgaben2"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelVorgaben2, CType(resources.GetObject("lblTitelVorgaben2.ShowHelp"), Boolean))
        '
        'btnVorgabenZurueck
        '
        resources.ApplyResources(Me.btnVorgabenZurueck, "btnVorgabenZurueck")
        Me.btnVorgabenZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnVorgabenZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnVorgabenZurueck.Name = "btnVorgabenZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnVorgabenZurueck, CType(resources.GetObject("btnVorgabenZurueck.ShowHelp"), Boolean))
        Me.btnVorgabenZurueck.UseVisualStyleBackColor = False
        '
        'btnVorgabenWeiter2
        '
        resources.ApplyResources(Me.btnVorgabenWeiter2, "btnVorgabenWeiter2")
        Me.btnVorgabenWeiter2.BackColor = System.Drawing.Color.Transparent
        Me.btnVorgabenWeiter2.Image = My.Resources.Resources.Vista_rechts
        Me.btnVorgabenWeiter2.Name = "btnVorgabenWeiter2"
        Me.HelpProvider1.SetShowHelp(Me.btnVorgabenWeiter2, CType(resources.GetObject("btnVorgabenWeiter2.ShowHelp"), Boolean))
        Me.btnVorgabenWeiter2.UseVisualStyleBackColor = False
        '
        'Panel3D4
        '
        Me.Panel3D4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel3D4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel3D4, "Panel3D4")
        Me.Panel3D4.ForeColor = System.Drawing.Color.White
        Me.Panel3D4.Name = "Panel3D4"
        Me.HelpProvider1.SetShowHelp(Me.Panel3D4, CType(resources.GetObject("Panel3D4.ShowHelp"), Boolean))
        '
        'Panel3D3
        '
        Me.Panel3D3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel3D3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel3D3, "Panel3D3")
        Me.Panel3D3.ForeColor = System.Drawing.Color.White
        Me.Panel3D3.Name = "Panel3D3"
        Me.HelpProvider1.SetShowHelp(Me.Panel3D3, CType(resources.GetObject("Panel3D3.ShowHelp"), Boolean))
        '
        'cboSBK
        '
        Me.cboSBK.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboSBK, "cboSBK")
        Me.cboSBK.ForeColor = System.Drawing.Color.Yellow
        Me.cboSBK.FormattingEnabled = True
        Me.cboSBK.Name = "cboSBK"
        Me.HelpProvider1.SetShowHelp(Me.cboSBK, CType(resources.GetObject("cboSBK.ShowHelp"), Boolean))
        '
        'cboGuV
        '
        Me.cboGuV.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboGuV, "cboGuV")
        Me.cboGuV.ForeColor = System.Drawing.Color.Yellow
        Me.cboGuV.FormattingEnabled = True
        Me.cboGuV.Name = "cboGuV"
        Me.HelpProvider1.SetShowHelp(Me.cboGuV, CType(resources.GetObject("cboGuV.ShowHelp"), Boolean))
        '
        'kontroll1
        '
        resources.ApplyResources(Me.kontroll1, "kontroll1")
        Me.kontroll1.ForeColor = System.Drawing.Color.White
        Me.kontroll1.Name = "kontroll1"
        Me.HelpProvider1.SetShowHelp(Me.kontroll1, CType(resources.GetObject("kontroll1.ShowHelp"), Boolean))
        Me.kontroll1.UseVisualStyleBackColor = True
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
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Bild1
        '
        resources.ApplyResources(Me.Bild1, "Bild1")
        Me.Bild1.BackColor = System.Drawing.Color.Yellow
        Me.Bild1.Controls.Add(Me.Bezeichnung5)
        Me.Bild1.Controls.Add(Me.Bezeichnung4)
        Me.Bild1.Name = "Bild1"
        Me.HelpProvider1.SetShowHelp(Me.Bild1, CType(resources.GetObject("Bild1.ShowHelp"), Boolean))
        '
        'Bezeichnung5
        '
        Me.Bezeichnung5.BackColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Bezeichnung5, "Bezeichnung5")
        Me.Bezeichnung5.Name = "Bezeichnung5"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung5, CType(resources.GetObject("Bezeichnung5.ShowHelp"), Boolean))
        '
        'Bezeichnung4
        '
        resources.ApplyResources(Me.Bezeichnung4, "Bezeichnung4")
        Me.Bezeichnung4.BackColor = System.Drawing.Color.Yellow
        Me.Bezeichnung4.Name = "Bezeichnung4"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung4, CType(resources.GetObject("Bezeichnung4.ShowHelp"), Boolean))
        '
        'SSTab1
        '
        resources.ApplyResources(Me.SSTab1, "SSTab1")
        Me.SSTab1.Controls.Add(Me.TabPage1)
        Me.SSTab1.Controls.Add(Me.TabPage2)
        Me.SSTab1.Controls.Add(Me.TabPage3)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.SSTab1, CType(resources.GetObject("SSTab1.ShowHelp"), Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.DimGray
        Me.TabPage1.Controls.Add(Me.LvAktiv)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'LvAktiv
        '
        Me.LvAktiv.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAktiv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvAktiv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        resources.ApplyResources(Me.LvAktiv, "LvAktiv")
        Me.LvAktiv.ForeColor = System.Drawing.Color.Yellow
        Me.LvAktiv.FullRowSelect = True
        Me.LvAktiv.HideSelection = False
        Me.LvAktiv.Name = "LvAktiv"
        Me.HelpProvider1.SetShowHelp(Me.LvAktiv, CType(resources.GetObject("LvAktiv.ShowHelp"), Boolean))
        Me.LvAktiv.UseCompatibleStateImageBehavior = False
        Me.LvAktiv.View = System.Windows.Forms.View.Details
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
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LvPassiv)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LvPassiv
        '
        Me.LvPassiv.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvPassiv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvPassiv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        resources.ApplyResources(Me.LvPassiv, "LvPassiv")
        Me.LvPassiv.ForeColor = System.Drawing.Color.Yellow
        Me.LvPassiv.FullRowSelect = True
        Me.LvPassiv.HideSelection = False
        Me.LvPassiv.Name = "LvPassiv"
        Me.HelpProvider1.SetShowHelp(Me.LvPassiv, CType(resources.GetObject("LvPassiv.ShowHelp"), Boolean))
        Me.LvPassiv.UseCompatibleStateImageBehavior = False
        Me.LvPassiv.View = System.Windows.Forms.View.Details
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
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.LvGuV)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'LvGuV
        '
        Me.LvGuV.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvGuV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvGuV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        resources.ApplyResources(Me.LvGuV, "LvGuV")
        Me.LvGuV.ForeColor = System.Drawing.Color.Yellow
        Me.LvGuV.FullRowSelect = True
        Me.LvGuV.HideSelection = False
        Me.LvGuV.Name = "LvGuV"
        Me.HelpProvider1.SetShowHelp(Me.LvGuV, CType(resources.GetObject("LvGuV.ShowHelp"), Boolean))
        Me.LvGuV.UseCompatibleStateImageBehavior = False
        Me.LvGuV.View = System.Windows.Forms.View.Details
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
        'panStart
        '
        resources.ApplyResources(Me.panStart, "panStart")
        Me.panStart.BackColor = System.Drawing.Color.Transparent
        Me.panStart.Controls.Add(Me.lblTitelVorgaben)
        Me.panStart.Controls.Add(Me.Image1)
        Me.panStart.Controls.Add(Me.Label5)
        Me.panStart.Controls.Add(Me.btnVorgabenWeiter)
        Me.panStart.Controls.Add(Me.Label2)
        Me.panStart.Name = "panStart"
        Me.HelpProvider1.SetShowHelp(Me.panStart, CType(resources.GetObject("panStart.ShowHelp"), Boolean))
        '
        'lblTitelVorgaben
        '
        resources.ApplyResources(Me.lblTitelVorgaben, "lblTitelVorgaben")
        Me.lblTitelVorgaben.ForeColor = System.Drawing.Color.White
        Me.lblTitelVorgaben.Name = "lblTitelVorgaben"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelVorgaben, CType(resources.GetObject("lblTitelVorgaben.ShowHelp"), Boolean))
        '
        'Image1
        '
        Me.Image1.Image = My.Resources.Resources.i_nadel
        resources.ApplyResources(Me.Image1, "Image1")
        Me.Image1.Name = "Image1"
        Me.HelpProvider1.SetShowHelp(Me.Image1, CType(resources.GetObject("Image1.ShowHelp"), Boolean))
        Me.Image1.TabStop = False
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'btnVorgabenWeiter
        '
        resources.ApplyResources(Me.btnVorgabenWeiter, "btnVorgabenWeiter")
        Me.btnVorgabenWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnVorgabenWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnVorgabenWeiter.Name = "btnVorgabenWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnVorgabenWeiter, CType(resources.GetObject("btnVorgabenWeiter.ShowHelp"), Boolean))
        Me.btnVorgabenWeiter.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'panInfo
        '
        resources.ApplyResources(Me.panInfo, "panInfo")
        Me.panInfo.BackColor = System.Drawing.Color.Transparent
        Me.panInfo.Controls.Add(Me.lblTitelSicherheitscheck1)
        Me.panInfo.Controls.Add(Me.btnSicherheitscheckZurueck)
        Me.panInfo.Controls.Add(Me.PictureBox1)
        Me.panInfo.Controls.Add(Me.btnAbschlussDurchfuehren)
        Me.panInfo.Controls.Add(Me.Label8)
        Me.panInfo.Name = "panInfo"
        Me.HelpProvider1.SetShowHelp(Me.panInfo, CType(resources.GetObject("panInfo.ShowHelp"), Boolean))
        '
        'lblTitelSicherheitscheck1
        '
        resources.ApplyResources(Me.lblTitelSicherheitscheck1, "lblTitelSicherheitscheck1")
        Me.lblTitelSicherheitscheck1.ForeColor = System.Drawing.Color.White
        Me.lblTitelSicherheitscheck1.Name = "lblTitelSicherheitscheck1"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelSicherheitscheck1, CType(resources.GetObject("lblTitelSicherheitscheck1.ShowHelp"), Boolean))
        '
        'btnSicherheitscheckZurueck
        '
        resources.ApplyResources(Me.btnSicherheitscheckZurueck, "btnSicherheitscheckZurueck")
        Me.btnSicherheitscheckZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnSicherheitscheckZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnSicherheitscheckZurueck.Name = "btnSicherheitscheckZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnSicherheitscheckZurueck, CType(resources.GetObject("btnSicherheitscheckZurueck.ShowHelp"), Boolean))
        Me.btnSicherheitscheckZurueck.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.i_nadel
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'btnAbschlussDurchfuehren
        '
        resources.ApplyResources(Me.btnAbschlussDurchfuehren, "btnAbschlussDurchfuehren")
        Me.btnAbschlussDurchfuehren.BackColor = System.Drawing.Color.Transparent
        Me.btnAbschlussDurchfuehren.Image = My.Resources.Resources.Vista_rechts
        Me.btnAbschlussDurchfuehren.Name = "btnAbschlussDurchfuehren"
        Me.HelpProvider1.SetShowHelp(Me.btnAbschlussDurchfuehren, CType(resources.GetObject("btnAbschlussDurchfuehren.ShowHelp"), Boolean))
        Me.btnAbschlussDurchfuehren.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Bezeichnung2
        '
        resources.ApplyResources(Me.Bezeichnung2, "Bezeichnung2")
        Me.Bezeichnung2.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung2.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung2.Name = "Bezeichnung2"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung2, CType(resources.GetObject("Bezeichnung2.ShowHelp"), Boolean))
        '
        'Bezeichnung7
        '
        resources.ApplyResources(Me.Bezeichnung7, "Bezeichnung7")
        Me.Bezeichnung7.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung7.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung7.Name = "Bezeichnung7"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung7, CType(resources.GetObject("Bezeichnung7.ShowHelp"), Boolean))
        '
        'Bezeichnung8
        '
        resources.ApplyResources(Me.Bezeichnung8, "Bezeichnung8")
        Me.Bezeichnung8.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung8.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung8.Name = "Bezeichnung8"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung8, CType(resources.GetObject("Bezeichnung8.ShowHelp"), Boolean))
        '
        'Bezeichnung3
        '
        resources.ApplyResources(Me.Bezeichnung3, "Bezeichnung3")
        Me.Bezeichnung3.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung3.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung3.Name = "Bezeichnung3"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung3, CType(resources.GetObject("Bezeichnung3.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'btnFertig
        '
        resources.ApplyResources(Me.btnFertig, "btnFertig")
        Me.btnFertig.BackColor = System.Drawing.Color.Transparent
        Me.btnFertig.Image = My.Resources.Resources.Vista_rechts
        Me.btnFertig.Name = "btnFertig"
        Me.HelpProvider1.SetShowHelp(Me.btnFertig, CType(resources.GetObject("btnFertig.ShowHelp"), Boolean))
        Me.btnFertig.UseVisualStyleBackColor = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'lblTitelSicherheitscheck
        '
        resources.ApplyResources(Me.lblTitelSicherheitscheck, "lblTitelSicherheitscheck")
        Me.lblTitelSicherheitscheck.ForeColor = System.Drawing.Color.White
        Me.lblTitelSicherheitscheck.Name = "lblTitelSicherheitscheck"
        Me.HelpProvider1.SetShowHelp(Me.lblTitelSicherheitscheck, CType(resources.GetObject("lblTitelSicherheitscheck.ShowHelp"), Boolean))
        '
        'PanProtokol
        '
        resources.ApplyResources(Me.PanProtokol, "PanProtokol")
        Me.PanProtokol.BackColor = System.Drawing.Color.Transparent
        Me.PanProtokol.Controls.Add(Me.Label10)
        Me.PanProtokol.Controls.Add(Me.btnFertig)
        Me.PanProtokol.Controls.Add(Me.ListBox1)
        Me.PanProtokol.Name = "PanProtokol"
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox1.ForeColor = System.Drawing.Color.Yellow
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'PanBilanz
        '
        resources.ApplyResources(Me.PanBilanz, "PanBilanz")
        Me.PanBilanz.BackColor = System.Drawing.Color.Transparent
        Me.PanBilanz.Controls.Add(Me.SSTab1)
        Me.PanBilanz.Controls.Add(Me.lblTitelSicherheitscheck)
        Me.PanBilanz.Controls.Add(Me.Bezeichnung3)
        Me.PanBilanz.Controls.Add(Me.Bezeichnung8)
        Me.PanBilanz.Controls.Add(Me.Bezeichnung7)
        Me.PanBilanz.Controls.Add(Me.Bezeichnung2)
        Me.PanBilanz.Name = "PanBilanz"
        '
        'Schlußbilanz_erstellen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Bild1)
        Me.Controls.Add(Me.PanBilanz)
        Me.Controls.Add(Me.panInfo)
        Me.Controls.Add(Me.panStart)
        Me.Controls.Add(Me.panVorgaben)
        Me.Controls.Add(Me.PanProtokol)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Schlußbilanz_erstellen"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.panVorgaben.ResumeLayout(False)
        Me.panVorgaben.PerformLayout()
        Me.Bild1.ResumeLayout(False)
        Me.Bild1.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.panStart.ResumeLayout(False)
        Me.panStart.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panInfo.ResumeLayout(False)
        Me.panInfo.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanProtokol.ResumeLayout(False)
        Me.PanProtokol.PerformLayout()
        Me.PanBilanz.ResumeLayout(False)
        Me.PanBilanz.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panVorgaben As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel3D4 As Label
    Friend WithEvents Panel3D3 As Label
    Friend WithEvents cboSBK As ComboBox
    Friend WithEvents cboGuV As ComboBox
    Friend WithEvents kontroll1 As CheckBox
    Friend WithEvents Text1 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnVorgabenZurueck As Button
    Friend WithEvents btnVorgabenWeiter2 As Button

    Friend WithEvents Bild1 As Panel
    Friend WithEvents Bezeichnung5 As Label
    Friend WithEvents Bezeichnung4 As Label
    Friend WithEvents SSTab1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents LvAktiv As ListView
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents LvPassiv As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents LvGuV As ListView
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents panStart As Panel
    Friend WithEvents Image1 As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnVorgabenWeiter As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents panInfo As Panel
    Friend WithEvents btnSicherheitscheckZurueck As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btnAbschlussDurchfuehren As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Bezeichnung2 As Label
    Friend WithEvents Bezeichnung7 As Label
    Friend WithEvents Bezeichnung8 As Label
    Friend WithEvents Bezeichnung3 As Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PanProtokol As Panel
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents btnFertig As Button
    Friend WithEvents PanBilanz As Panel
    Friend WithEvents lblTitelVorgaben2 As Label
    Friend WithEvents lblTitelVorgaben As Label
    Friend WithEvents lblTitelSicherheitscheck1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblTitelSicherheitscheck As Label
End Class
