<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EBK_aus_SBK_Übernahme
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EBK_aus_SBK_Übernahme))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.Text2 = New System.Windows.Forms.DateTimePicker()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Bezeichnung6 = New System.Windows.Forms.Label()
        Me.Bezeichnung5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BtnZurueck = New System.Windows.Forms.Button()
        Me.BtnWeiter = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Gitter0 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Bezeichnung3 = New System.Windows.Forms.Label()
        Me.bezeichnung7 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Gitter1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Bezeichnung4 = New System.Windows.Forms.Label()
        Me.bezeichnung8 = New System.Windows.Forms.Label()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnZurueckEBK = New System.Windows.Forms.Button()
        Me.btnFertig = New System.Windows.Forms.Button()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.befehl4 = New System.Windows.Forms.Button()
        Me.BtnWeiterMandant = New System.Windows.Forms.Button()
        Me.BtnZurueckMandant = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.NumericUpDown()
        Me.Command11 = New System.Windows.Forms.Button()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnStart = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.BtnAssistent = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Picture4.SuspendLayout()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Controls.Add(Me.lbFehler)
        Me.Picture1.Controls.Add(Me.Text2)
        Me.Picture1.Controls.Add(Me.Text1)
        Me.Picture1.Controls.Add(Me.Bezeichnung6)
        Me.Picture1.Controls.Add(Me.Bezeichnung5)
        Me.Picture1.Controls.Add(Me.Label15)
        Me.Picture1.Controls.Add(Me.BtnZurueck)
        Me.Picture1.Controls.Add(Me.BtnWeiter)
        Me.Picture1.Controls.Add(Me.TabControl1)
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.Name = "Picture1"
        Me.HelpProvider1.SetShowHelp(Me.Picture1, CType(resources.GetObject("Picture1.ShowHelp"), Boolean))
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'Text2
        '
        resources.ApplyResources(Me.Text2, "Text2")
        Me.Text2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Text2.Name = "Text2"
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
        'Bezeichnung6
        '
        resources.ApplyResources(Me.Bezeichnung6, "Bezeichnung6")
        Me.Bezeichnung6.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung6.Name = "Bezeichnung6"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung6, CType(resources.GetObject("Bezeichnung6.ShowHelp"), Boolean))
        '
        'Bezeichnung5
        '
        resources.ApplyResources(Me.Bezeichnung5, "Bezeichnung5")
        Me.Bezeichnung5.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung5.Name = "Bezeichnung5"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung5, CType(resources.GetObject("Bezeichnung5.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'BtnZurueck
        '
        Me.BtnZurueck.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnZurueck, "BtnZurueck")
        Me.BtnZurueck.ForeColor = System.Drawing.Color.Black
        Me.BtnZurueck.Image = My.Resources.Resources.Vista_links
        Me.BtnZurueck.Name = "BtnZurueck"
        Me.HelpProvider1.SetShowHelp(Me.BtnZurueck, CType(resources.GetObject("BtnZurueck.ShowHelp"), Boolean))
        Me.BtnZurueck.UseVisualStyleBackColor = False
        '
        'BtnWeiter
        '
        Me.BtnWeiter.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnWeiter, "BtnWeiter")
        Me.BtnWeiter.ForeColor = System.Drawing.Color.Black
        Me.BtnWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.BtnWeiter.Name = "BtnWeiter"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiter, CType(resources.GetObject("BtnWeiter.ShowHelp"), Boolean))
        Me.BtnWeiter.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.LvProtokoll)
        Me.TabPage1.Controls.Add(Me.Gitter0)
        Me.TabPage1.Controls.Add(Me.Bezeichnung3)
        Me.TabPage1.Controls.Add(Me.bezeichnung7)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.HideSelection = False
        Me.LvProtokoll.Name = "LvProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.LvProtokoll, CType(resources.GetObject("LvProtokoll.ShowHelp"), Boolean))
        Me.LvProtokoll.UseCompatibleStateImageBehavior = False
        Me.LvProtokoll.View = System.Windows.Forms.View.Details
        '
        'ChZeile
        '
        resources.ApplyResources(Me.ChZeile, "ChZeile")
        '
        'ChCode
        '
        resources.ApplyResources(Me.ChCode, "ChCode")
        '
        'ChProtokoll
        '
        resources.ApplyResources(Me.ChProtokoll, "ChProtokoll")
        '
        'Gitter0
        '
        resources.ApplyResources(Me.Gitter0, "Gitter0")
        Me.Gitter0.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Gitter0.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.Gitter0.ForeColor = System.Drawing.Color.Yellow
        Me.Gitter0.FullRowSelect = True
        Me.Gitter0.HideSelection = False
        Me.Gitter0.Name = "Gitter0"
        Me.HelpProvider1.SetShowHelp(Me.Gitter0, CType(resources.GetObject("Gitter0.ShowHelp"), Boolean))
        Me.Gitter0.UseCompatibleStateImageBehavior = False
        Me.Gitter0.View = System.Windows.Forms.View.Details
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
        'Bezeichnung3
        '
        Me.Bezeichnung3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Bezeichnung3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Bezeichnung3, "Bezeichnung3")
        Me.Bezeichnung3.Name = "Bezeichnung3"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung3, CType(resources.GetObject("Bezeichnung3.ShowHelp"), Boolean))
        '
        'bezeichnung7
        '
        Me.bezeichnung7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bezeichnung7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.bezeichnung7, "bezeichnung7")
        Me.bezeichnung7.Name = "bezeichnung7"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung7, CType(resources.GetObject("bezeichnung7.ShowHelp"), Boolean))
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Gitter1)
        Me.TabPage2.Controls.Add(Me.Bezeichnung4)
        Me.TabPage2.Controls.Add(Me.bezeichnung8)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        '
        'Gitter1
        '
        resources.ApplyResources(Me.Gitter1, "Gitter1")
        Me.Gitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Gitter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gitter1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.Gitter1.ForeColor = System.Drawing.Color.Yellow
        Me.Gitter1.FullRowSelect = True
        Me.Gitter1.HideSelection = False
        Me.Gitter1.Name = "Gitter1"
        Me.HelpProvider1.SetShowHelp(Me.Gitter1, CType(resources.GetObject("Gitter1.ShowHelp"), Boolean))
        Me.Gitter1.UseCompatibleStateImageBehavior = False
        Me.Gitter1.View = System.Windows.Forms.View.Details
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
        'Bezeichnung4
        '
        Me.Bezeichnung4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Bezeichnung4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Bezeichnung4, "Bezeichnung4")
        Me.Bezeichnung4.Name = "Bezeichnung4"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung4, CType(resources.GetObject("Bezeichnung4.ShowHelp"), Boolean))
        '
        'bezeichnung8
        '
        Me.bezeichnung8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bezeichnung8.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.bezeichnung8, "bezeichnung8")
        Me.bezeichnung8.Name = "bezeichnung8"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung8, CType(resources.GetObject("bezeichnung8.ShowHelp"), Boolean))
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.Transparent
        Me.Picture2.Controls.Add(Me.Label4)
        Me.Picture2.Controls.Add(Me.Label3)
        Me.Picture2.Controls.Add(Me.BtnZurueckEBK)
        Me.Picture2.Controls.Add(Me.btnFertig)
        resources.ApplyResources(Me.Picture2, "Picture2")
        Me.Picture2.Name = "Picture2"
        Me.HelpProvider1.SetShowHelp(Me.Picture2, CType(resources.GetObject("Picture2.ShowHelp"), Boolean))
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
        'BtnZurueckEBK
        '
        Me.BtnZurueckEBK.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnZurueckEBK, "BtnZurueckEBK")
        Me.BtnZurueckEBK.Image = My.Resources.Resources.Vista_links
        Me.BtnZurueckEBK.Name = "BtnZurueckEBK"
        Me.HelpProvider1.SetShowHelp(Me.BtnZurueckEBK, CType(resources.GetObject("BtnZurueckEBK.ShowHelp"), Boolean))
        Me.BtnZurueckEBK.UseVisualStyleBackColor = False
        '
        'btnFertig
        '
        Me.btnFertig.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnFertig, "btnFertig")
        Me.btnFertig.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnFertig.Name = "btnFertig"
        Me.HelpProvider1.SetShowHelp(Me.btnFertig, CType(resources.GetObject("btnFertig.ShowHelp"), Boolean))
        Me.btnFertig.UseVisualStyleBackColor = False
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Picture4.Controls.Add(Me.befehl4)
        Me.Picture4.Controls.Add(Me.BtnWeiterMandant)
        Me.Picture4.Controls.Add(Me.BtnZurueckMandant)
        Me.Picture4.Controls.Add(Me.Label9)
        Me.Picture4.Controls.Add(Me.Text5)
        Me.Picture4.Controls.Add(Me.Command11)
        Me.Picture4.Controls.Add(Me.List2)
        Me.Picture4.Controls.Add(Me.List1)
        Me.Picture4.Controls.Add(Me.Text3)
        Me.Picture4.Controls.Add(Me.Text4)
        Me.Picture4.Controls.Add(Me.Text6)
        Me.Picture4.Controls.Add(Me.Label14)
        Me.Picture4.Controls.Add(Me.Label11)
        Me.Picture4.Controls.Add(Me.Label10)
        Me.Picture4.Controls.Add(Me.Label13)
        Me.Picture4.Controls.Add(Me.Label7)
        Me.Picture4.Controls.Add(Me.Label6)
        Me.Picture4.Controls.Add(Me.Label5)
        Me.Picture4.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.Picture4, "Picture4")
        Me.Picture4.Name = "Picture4"
        Me.HelpProvider1.SetShowHelp(Me.Picture4, CType(resources.GetObject("Picture4.ShowHelp"), Boolean))
        '
        'befehl4
        '
        Me.befehl4.BackColor = System.Drawing.Color.Transparent
        Me.befehl4.Image = My.Resources.Resources._16OpenFile
        resources.ApplyResources(Me.befehl4, "befehl4")
        Me.befehl4.Name = "befehl4"
        Me.HelpProvider1.SetShowHelp(Me.befehl4, CType(resources.GetObject("befehl4.ShowHelp"), Boolean))
        Me.befehl4.UseVisualStyleBackColor = False
        '
        'BtnWeiterMandant
        '
        Me.BtnWeiterMandant.BackColor = System.Drawing.Color.Transparent
        Me.BtnWeiterMandant.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.BtnWeiterMandant, "BtnWeiterMandant")
        Me.BtnWeiterMandant.Name = "BtnWeiterMandant"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiterMandant, CType(resources.GetObject("BtnWeiterMandant.ShowHelp"), Boolean))
        Me.BtnWeiterMandant.UseVisualStyleBackColor = False
        '
        'BtnZurueckMandant
        '
        Me.BtnZurueckMandant.BackColor = System.Drawing.Color.Transparent
        Me.BtnZurueckMandant.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.BtnZurueckMandant, "BtnZurueckMandant")
        Me.BtnZurueckMandant.Name = "BtnZurueckMandant"
        Me.HelpProvider1.SetShowHelp(Me.BtnZurueckMandant, CType(resources.GetObject("BtnZurueckMandant.ShowHelp"), Boolean))
        Me.BtnZurueckMandant.UseVisualStyleBackColor = False
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Text5
        '
        resources.ApplyResources(Me.Text5, "Text5")
        Me.Text5.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.Text5.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.Text5.Name = "Text5"
        Me.HelpProvider1.SetShowHelp(Me.Text5, CType(resources.GetObject("Text5.ShowHelp"), Boolean))
        Me.Text5.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Command11, "Command11")
        Me.Command11.Name = "Command11"
        Me.HelpProvider1.SetShowHelp(Me.Command11, CType(resources.GetObject("Command11.ShowHelp"), Boolean))
        Me.Command11.UseVisualStyleBackColor = False
        '
        'List2
        '
        resources.ApplyResources(Me.List2, "List2")
        Me.List2.FormattingEnabled = True
        Me.List2.Name = "List2"
        Me.HelpProvider1.SetShowHelp(Me.List2, CType(resources.GetObject("List2.ShowHelp"), Boolean))
        '
        'List1
        '
        resources.ApplyResources(Me.List1, "List1")
        Me.List1.FormattingEnabled = True
        Me.List1.Name = "List1"
        Me.HelpProvider1.SetShowHelp(Me.List1, CType(resources.GetObject("List1.ShowHelp"), Boolean))
        '
        'Text3
        '
        resources.ApplyResources(Me.Text3, "Text3")
        Me.Text3.Name = "Text3"
        Me.HelpProvider1.SetShowHelp(Me.Text3, CType(resources.GetObject("Text3.ShowHelp"), Boolean))
        '
        'Text4
        '
        resources.ApplyResources(Me.Text4, "Text4")
        Me.Text4.Name = "Text4"
        Me.HelpProvider1.SetShowHelp(Me.Text4, CType(resources.GetObject("Text4.ShowHelp"), Boolean))
        '
        'Text6
        '
        resources.ApplyResources(Me.Text6, "Text6")
        Me.Text6.Name = "Text6"
        Me.HelpProvider1.SetShowHelp(Me.Text6, CType(resources.GetObject("Text6.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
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
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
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
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Picture3.Controls.Add(Me.BtnAssistent)
        Me.Picture3.Controls.Add(Me.Label2)
        Me.Picture3.Controls.Add(Me.Label1)
        Me.Picture3.Controls.Add(Me.BtnStart)
        resources.ApplyResources(Me.Picture3, "Picture3")
        Me.Picture3.Name = "Picture3"
        Me.HelpProvider1.SetShowHelp(Me.Picture3, CType(resources.GetObject("Picture3.ShowHelp"), Boolean))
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
        'BtnStart
        '
        resources.ApplyResources(Me.BtnStart, "BtnStart")
        Me.BtnStart.BackColor = System.Drawing.Color.Transparent
        Me.BtnStart.Image = My.Resources.Resources.Vista_rechts
        Me.BtnStart.Name = "BtnStart"
        Me.HelpProvider1.SetShowHelp(Me.BtnStart, CType(resources.GetObject("BtnStart.ShowHelp"), Boolean))
        Me.BtnStart.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'BtnAssistent
        '
        resources.ApplyResources(Me.BtnAssistent, "BtnAssistent")
        Me.BtnAssistent.BackColor = System.Drawing.Color.Transparent
        Me.BtnAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.BtnAssistent.Name = "BtnAssistent"
        Me.HelpProvider1.SetShowHelp(Me.BtnAssistent, CType(resources.GetObject("BtnAssistent.ShowHelp"), Boolean))
        Me.BtnAssistent.UseVisualStyleBackColor = False
        '
        'EBK_aus_SBK_Übernahme
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "EBK_aus_SBK_Übernahme"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Picture4.ResumeLayout(False)
        Me.Picture4.PerformLayout()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture3.ResumeLayout(False)
        Me.Picture3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents BtnZurueck As System.Windows.Forms.Button
    Friend WithEvents BtnWeiter As System.Windows.Forms.Button
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Bezeichnung6 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung5 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung3 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung7 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung4 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung8 As System.Windows.Forms.Label
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnZurueckEBK As System.Windows.Forms.Button
    Friend WithEvents btnFertig As System.Windows.Forms.Button
    Friend WithEvents Picture4 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BtnWeiterMandant As System.Windows.Forms.Button
    Friend WithEvents BtnZurueckMandant As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Command11 As System.Windows.Forms.Button
    Friend WithEvents befehl4 As System.Windows.Forms.Button
    Friend WithEvents Picture3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnStart As System.Windows.Forms.Button
    Friend WithEvents Gitter0 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Gitter1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Text2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
    Friend WithEvents BtnAssistent As System.Windows.Forms.Button
End Class
