<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartAssistent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartAssistent))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ModulStarter1 = New System.Windows.Forms.Panel()
        Me.PanSprache = New System.Windows.Forms.Panel()
        Me.LblSpracheText = New System.Windows.Forms.Label()
        Me.LblSpracheTitel = New System.Windows.Forms.Label()
        Me.PicSprache = New System.Windows.Forms.PictureBox()
        Me.PanUpdate = New System.Windows.Forms.Panel()
        Me.LblUpdateText = New System.Windows.Forms.Label()
        Me.LblUpdateTitel = New System.Windows.Forms.Label()
        Me.PicUpdate = New System.Windows.Forms.PictureBox()
        Me.PanLizenz = New System.Windows.Forms.Panel()
        Me.LblLizenzText = New System.Windows.Forms.Label()
        Me.LblLizenzTitel = New System.Windows.Forms.Label()
        Me.PicLizenz = New System.Windows.Forms.PictureBox()
        Me.PanStart = New System.Windows.Forms.Panel()
        Me.LblStartText = New System.Windows.Forms.Label()
        Me.LblStartTitel = New System.Windows.Forms.Label()
        Me.PicStart = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ModulStarter2 = New System.Windows.Forms.Panel()
        Me.PanAnlagen = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PanBanking = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PanBoerse = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PanFinanzen = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.picAblehnungAnlagen = New System.Windows.Forms.PictureBox()
        Me.picAblehnungBanking = New System.Windows.Forms.PictureBox()
        Me.picAblehnungBoerse = New System.Windows.Forms.PictureBox()
        Me.picAblehnungFibu = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.BtnWeiter = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ChkBoerse = New System.Windows.Forms.CheckBox()
        Me.PicAnlagen = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ChkBanking = New System.Windows.Forms.CheckBox()
        Me.ChkFinanzen = New System.Windows.Forms.CheckBox()
        Me.PicFinanzen = New System.Windows.Forms.PictureBox()
        Me.PicBanking = New System.Windows.Forms.PictureBox()
        Me.ChkAnlagen = New System.Windows.Forms.CheckBox()
        Me.PicBoerse = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ModulStarter3 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.BtnZurueckInfo = New System.Windows.Forms.Button()
        Me.BtnWeiterInfo = New System.Windows.Forms.Button()
        Me.ModulProfi = New System.Windows.Forms.Panel()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.RbBenutzerAnlegen = New System.Windows.Forms.RibbonButton()
        Me.RbBenutzerFortsetzen = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RbAssistentEBKAufrufen = New System.Windows.Forms.RibbonButton()
        Me.RbEBKausSBK = New System.Windows.Forms.RibbonButton()
        Me.RbModulauswahl = New System.Windows.Forms.RibbonButton()
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator()
        Me.RbProgrammUpdate = New System.Windows.Forms.RibbonButton()
        Me.RbSprache = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.RbRegistrierung = New System.Windows.Forms.RibbonButton()
        Me.RbAktivieren = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.RbWieBeginneIch = New System.Windows.Forms.RibbonButton()
        Me.RbHilfe = New System.Windows.Forms.RibbonButton()
        Me.RbFarben = New System.Windows.Forms.RibbonButton()
        Me.RbDatenbankTools = New System.Windows.Forms.RibbonButton()
        Me.Label7 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.PictureBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.ModulStarter_Titel = New System.Windows.Forms.Panel()
        Me.LblPfeilZurueck = New System.Windows.Forms.Label()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.LblAktivitaetenInfo = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ModulStarter1.SuspendLayout()
        Me.PanSprache.SuspendLayout()
        CType(Me.PicSprache, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanUpdate.SuspendLayout()
        CType(Me.PicUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanLizenz.SuspendLayout()
        CType(Me.PicLizenz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanStart.SuspendLayout()
        CType(Me.PicStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ModulStarter2.SuspendLayout()
        Me.PanAnlagen.SuspendLayout()
        Me.PanBanking.SuspendLayout()
        Me.PanBoerse.SuspendLayout()
        Me.PanFinanzen.SuspendLayout()
        CType(Me.picAblehnungAnlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAblehnungBanking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAblehnungBoerse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAblehnungFibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAnlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFinanzen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBanking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoerse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ModulStarter3.SuspendLayout()
        Me.ModulProfi.SuspendLayout()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ModulStarter_Titel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Name = "CheckBox1"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox1, CType(resources.GetObject("CheckBox1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Name = "CheckBox2"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox2, CType(resources.GetObject("CheckBox2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CheckBox2, resources.GetString("CheckBox2.ToolTip"))
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Name = "CheckBox3"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox3, CType(resources.GetObject("CheckBox3.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CheckBox3, resources.GetString("CheckBox3.ToolTip"))
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.ForeColor = System.Drawing.Color.White
        Me.CheckBox4.Name = "CheckBox4"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox4, CType(resources.GetObject("CheckBox4.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CheckBox4, resources.GetString("CheckBox4.ToolTip"))
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.ForeColor = System.Drawing.Color.White
        Me.CheckBox5.Name = "CheckBox5"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox5, CType(resources.GetObject("CheckBox5.ShowHelp"), Boolean))
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'ModulStarter1
        '
        resources.ApplyResources(Me.ModulStarter1, "ModulStarter1")
        Me.ModulStarter1.BackColor = System.Drawing.Color.Transparent
        Me.ModulStarter1.Controls.Add(Me.PanSprache)
        Me.ModulStarter1.Controls.Add(Me.PanUpdate)
        Me.ModulStarter1.Controls.Add(Me.PanLizenz)
        Me.ModulStarter1.Controls.Add(Me.PanStart)
        Me.ModulStarter1.Controls.Add(Me.Label12)
        Me.ModulStarter1.Controls.Add(Me.Label11)
        Me.ModulStarter1.Name = "ModulStarter1"
        Me.HelpProvider1.SetShowHelp(Me.ModulStarter1, CType(resources.GetObject("ModulStarter1.ShowHelp"), Boolean))
        '
        'PanSprache
        '
        Me.PanSprache.BackColor = System.Drawing.Color.Teal
        Me.PanSprache.Controls.Add(Me.LblSpracheText)
        Me.PanSprache.Controls.Add(Me.LblSpracheTitel)
        Me.PanSprache.Controls.Add(Me.PicSprache)
        resources.ApplyResources(Me.PanSprache, "PanSprache")
        Me.PanSprache.Name = "PanSprache"
        Me.HelpProvider1.SetShowHelp(Me.PanSprache, CType(resources.GetObject("PanSprache.ShowHelp"), Boolean))
        '
        'LblSpracheText
        '
        resources.ApplyResources(Me.LblSpracheText, "LblSpracheText")
        Me.LblSpracheText.ForeColor = System.Drawing.Color.White
        Me.LblSpracheText.Name = "LblSpracheText"
        Me.HelpProvider1.SetShowHelp(Me.LblSpracheText, CType(resources.GetObject("LblSpracheText.ShowHelp"), Boolean))
        '
        'LblSpracheTitel
        '
        resources.ApplyResources(Me.LblSpracheTitel, "LblSpracheTitel")
        Me.LblSpracheTitel.BackColor = System.Drawing.Color.Teal
        Me.LblSpracheTitel.ForeColor = System.Drawing.Color.Yellow
        Me.LblSpracheTitel.Name = "LblSpracheTitel"
        Me.HelpProvider1.SetShowHelp(Me.LblSpracheTitel, CType(resources.GetObject("LblSpracheTitel.ShowHelp"), Boolean))
        '
        'PicSprache
        '
        Me.PicSprache.Image = My.Resources.Resources.i_Deutschland
        resources.ApplyResources(Me.PicSprache, "PicSprache")
        Me.PicSprache.Name = "PicSprache"
        Me.HelpProvider1.SetShowHelp(Me.PicSprache, CType(resources.GetObject("PicSprache.ShowHelp"), Boolean))
        Me.PicSprache.TabStop = False
        '
        'PanUpdate
        '
        Me.PanUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(8, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.PanUpdate.Controls.Add(Me.LblUpdateText)
        Me.PanUpdate.Controls.Add(Me.LblUpdateTitel)
        Me.PanUpdate.Controls.Add(Me.PicUpdate)
        resources.ApplyResources(Me.PanUpdate, "PanUpdate")
        Me.PanUpdate.Name = "PanUpdate"
        Me.HelpProvider1.SetShowHelp(Me.PanUpdate, CType(resources.GetObject("PanUpdate.ShowHelp"), Boolean))
        '
        'LblUpdateText
        '
        resources.ApplyResources(Me.LblUpdateText, "LblUpdateText")
        Me.LblUpdateText.ForeColor = System.Drawing.Color.White
        Me.LblUpdateText.Name = "LblUpdateText"
        Me.HelpProvider1.SetShowHelp(Me.LblUpdateText, CType(resources.GetObject("LblUpdateText.ShowHelp"), Boolean))
        '
        'LblUpdateTitel
        '
        resources.ApplyResources(Me.LblUpdateTitel, "LblUpdateTitel")
        Me.LblUpdateTitel.ForeColor = System.Drawing.Color.Yellow
        Me.LblUpdateTitel.Name = "LblUpdateTitel"
        Me.HelpProvider1.SetShowHelp(Me.LblUpdateTitel, CType(resources.GetObject("LblUpdateTitel.ShowHelp"), Boolean))
        '
        'PicUpdate
        '
        Me.PicUpdate.Image = My.Resources.Resources.i_update2
        resources.ApplyResources(Me.PicUpdate, "PicUpdate")
        Me.PicUpdate.Name = "PicUpdate"
        Me.HelpProvider1.SetShowHelp(Me.PicUpdate, CType(resources.GetObject("PicUpdate.ShowHelp"), Boolean))
        Me.PicUpdate.TabStop = False
        '
        'PanLizenz
        '
        Me.PanLizenz.BackColor = System.Drawing.Color.Red
        Me.PanLizenz.Controls.Add(Me.LblLizenzText)
        Me.PanLizenz.Controls.Add(Me.LblLizenzTitel)
        Me.PanLizenz.Controls.Add(Me.PicLizenz)
        resources.ApplyResources(Me.PanLizenz, "PanLizenz")
        Me.PanLizenz.Name = "PanLizenz"
        Me.HelpProvider1.SetShowHelp(Me.PanLizenz, CType(resources.GetObject("PanLizenz.ShowHelp"), Boolean))
        '
        'LblLizenzText
        '
        resources.ApplyResources(Me.LblLizenzText, "LblLizenzText")
        Me.LblLizenzText.ForeColor = System.Drawing.Color.White
        Me.LblLizenzText.Name = "LblLizenzText"
        Me.HelpProvider1.SetShowHelp(Me.LblLizenzText, CType(resources.GetObject("LblLizenzText.ShowHelp"), Boolean))
        '
        'LblLizenzTitel
        '
        resources.ApplyResources(Me.LblLizenzTitel, "LblLizenzTitel")
        Me.LblLizenzTitel.ForeColor = System.Drawing.Color.Yellow
        Me.LblLizenzTitel.Name = "LblLizenzTitel"
        Me.HelpProvider1.SetShowHelp(Me.LblLizenzTitel, CType(resources.GetObject("LblLizenzTitel.ShowHelp"), Boolean))
        '
        'PicLizenz
        '
        Me.PicLizenz.Image = My.Resources.Resources.Pfeil_rechts
        resources.ApplyResources(Me.PicLizenz, "PicLizenz")
        Me.PicLizenz.Name = "PicLizenz"
        Me.HelpProvider1.SetShowHelp(Me.PicLizenz, CType(resources.GetObject("PicLizenz.ShowHelp"), Boolean))
        Me.PicLizenz.TabStop = False
        '
        'PanStart
        '
        Me.PanStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PanStart.Controls.Add(Me.LblStartText)
        Me.PanStart.Controls.Add(Me.LblStartTitel)
        Me.PanStart.Controls.Add(Me.PicStart)
        resources.ApplyResources(Me.PanStart, "PanStart")
        Me.PanStart.Name = "PanStart"
        Me.HelpProvider1.SetShowHelp(Me.PanStart, CType(resources.GetObject("PanStart.ShowHelp"), Boolean))
        '
        'LblStartText
        '
        resources.ApplyResources(Me.LblStartText, "LblStartText")
        Me.LblStartText.ForeColor = System.Drawing.Color.White
        Me.LblStartText.Name = "LblStartText"
        Me.HelpProvider1.SetShowHelp(Me.LblStartText, CType(resources.GetObject("LblStartText.ShowHelp"), Boolean))
        '
        'LblStartTitel
        '
        resources.ApplyResources(Me.LblStartTitel, "LblStartTitel")
        Me.LblStartTitel.ForeColor = System.Drawing.Color.Yellow
        Me.LblStartTitel.Name = "LblStartTitel"
        Me.HelpProvider1.SetShowHelp(Me.LblStartTitel, CType(resources.GetObject("LblStartTitel.ShowHelp"), Boolean))
        '
        'PicStart
        '
        Me.PicStart.Image = My.Resources.Resources.Pfeil_rechts
        resources.ApplyResources(Me.PicStart, "PicStart")
        Me.PicStart.Name = "PicStart"
        Me.HelpProvider1.SetShowHelp(Me.PicStart, CType(resources.GetObject("PicStart.ShowHelp"), Boolean))
        Me.PicStart.TabStop = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.DarkKhaki
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Khaki
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'ModulStarter2
        '
        resources.ApplyResources(Me.ModulStarter2, "ModulStarter2")
        Me.ModulStarter2.BackColor = System.Drawing.Color.Transparent
        Me.ModulStarter2.Controls.Add(Me.PanAnlagen)
        Me.ModulStarter2.Controls.Add(Me.PanBanking)
        Me.ModulStarter2.Controls.Add(Me.PanBoerse)
        Me.ModulStarter2.Controls.Add(Me.PanFinanzen)
        Me.ModulStarter2.Controls.Add(Me.Label21)
        Me.ModulStarter2.Controls.Add(Me.picAblehnungAnlagen)
        Me.ModulStarter2.Controls.Add(Me.picAblehnungBanking)
        Me.ModulStarter2.Controls.Add(Me.picAblehnungBoerse)
        Me.ModulStarter2.Controls.Add(Me.picAblehnungFibu)
        Me.ModulStarter2.Controls.Add(Me.PictureBox7)
        Me.ModulStarter2.Controls.Add(Me.BtnWeiter)
        Me.ModulStarter2.Controls.Add(Me.Label14)
        Me.ModulStarter2.Controls.Add(Me.Label15)
        Me.ModulStarter2.Controls.Add(Me.Label16)
        Me.ModulStarter2.Controls.Add(Me.ChkBoerse)
        Me.ModulStarter2.Controls.Add(Me.PicAnlagen)
        Me.ModulStarter2.Controls.Add(Me.Label10)
        Me.ModulStarter2.Controls.Add(Me.ChkBanking)
        Me.ModulStarter2.Controls.Add(Me.ChkFinanzen)
        Me.ModulStarter2.Controls.Add(Me.PicFinanzen)
        Me.ModulStarter2.Controls.Add(Me.PicBanking)
        Me.ModulStarter2.Controls.Add(Me.ChkAnlagen)
        Me.ModulStarter2.Controls.Add(Me.PicBoerse)
        Me.ModulStarter2.Controls.Add(Me.Label13)
        Me.ModulStarter2.Name = "ModulStarter2"
        Me.HelpProvider1.SetShowHelp(Me.ModulStarter2, CType(resources.GetObject("ModulStarter2.ShowHelp"), Boolean))
        '
        'PanAnlagen
        '
        resources.ApplyResources(Me.PanAnlagen, "PanAnlagen")
        Me.PanAnlagen.BackColor = System.Drawing.Color.Blue
        Me.PanAnlagen.Controls.Add(Me.Label25)
        Me.PanAnlagen.Controls.Add(Me.Label26)
        Me.PanAnlagen.Name = "PanAnlagen"
        Me.PanAnlagen.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.PanAnlagen, CType(resources.GetObject("PanAnlagen.ShowHelp"), Boolean))
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'PanBanking
        '
        resources.ApplyResources(Me.PanBanking, "PanBanking")
        Me.PanBanking.BackColor = System.Drawing.Color.YellowGreen
        Me.PanBanking.Controls.Add(Me.Label23)
        Me.PanBanking.Controls.Add(Me.Label24)
        Me.PanBanking.Name = "PanBanking"
        Me.PanBanking.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.PanBanking, CType(resources.GetObject("PanBanking.ShowHelp"), Boolean))
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'PanBoerse
        '
        resources.ApplyResources(Me.PanBoerse, "PanBoerse")
        Me.PanBoerse.BackColor = System.Drawing.Color.Red
        Me.PanBoerse.Controls.Add(Me.Label20)
        Me.PanBoerse.Controls.Add(Me.Label22)
        Me.PanBoerse.Name = "PanBoerse"
        Me.PanBoerse.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.PanBoerse, CType(resources.GetObject("PanBoerse.ShowHelp"), Boolean))
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'PanFinanzen
        '
        resources.ApplyResources(Me.PanFinanzen, "PanFinanzen")
        Me.PanFinanzen.BackColor = System.Drawing.Color.Gray
        Me.PanFinanzen.Controls.Add(Me.Label19)
        Me.PanFinanzen.Controls.Add(Me.Label1)
        Me.PanFinanzen.Name = "PanFinanzen"
        Me.PanFinanzen.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.PanFinanzen, CType(resources.GetObject("PanFinanzen.ShowHelp"), Boolean))
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Khaki
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'picAblehnungAnlagen
        '
        resources.ApplyResources(Me.picAblehnungAnlagen, "picAblehnungAnlagen")
        Me.picAblehnungAnlagen.Image = My.Resources.Resources.Vista_Schild2
        Me.picAblehnungAnlagen.Name = "picAblehnungAnlagen"
        Me.HelpProvider1.SetShowHelp(Me.picAblehnungAnlagen, CType(resources.GetObject("picAblehnungAnlagen.ShowHelp"), Boolean))
        Me.picAblehnungAnlagen.TabStop = False
        '
        'picAblehnungBanking
        '
        resources.ApplyResources(Me.picAblehnungBanking, "picAblehnungBanking")
        Me.picAblehnungBanking.Image = My.Resources.Resources.Vista_Schild2
        Me.picAblehnungBanking.Name = "picAblehnungBanking"
        Me.HelpProvider1.SetShowHelp(Me.picAblehnungBanking, CType(resources.GetObject("picAblehnungBanking.ShowHelp"), Boolean))
        Me.picAblehnungBanking.TabStop = False
        '
        'picAblehnungBoerse
        '
        resources.ApplyResources(Me.picAblehnungBoerse, "picAblehnungBoerse")
        Me.picAblehnungBoerse.Image = My.Resources.Resources.Vista_Schild2
        Me.picAblehnungBoerse.Name = "picAblehnungBoerse"
        Me.HelpProvider1.SetShowHelp(Me.picAblehnungBoerse, CType(resources.GetObject("picAblehnungBoerse.ShowHelp"), Boolean))
        Me.picAblehnungBoerse.TabStop = False
        '
        'picAblehnungFibu
        '
        resources.ApplyResources(Me.picAblehnungFibu, "picAblehnungFibu")
        Me.picAblehnungFibu.Image = My.Resources.Resources.Vista_Schild2
        Me.picAblehnungFibu.Name = "picAblehnungFibu"
        Me.HelpProvider1.SetShowHelp(Me.picAblehnungFibu, CType(resources.GetObject("picAblehnungFibu.ShowHelp"), Boolean))
        Me.picAblehnungFibu.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.I_Info2
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox7, CType(resources.GetObject("PictureBox7.ShowHelp"), Boolean))
        Me.PictureBox7.TabStop = False
        '
        'BtnWeiter
        '
        resources.ApplyResources(Me.BtnWeiter, "BtnWeiter")
        Me.BtnWeiter.BackColor = System.Drawing.Color.Transparent
        Me.BtnWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.BtnWeiter.Name = "BtnWeiter"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiter, CType(resources.GetObject("BtnWeiter.ShowHelp"), Boolean))
        Me.BtnWeiter.UseVisualStyleBackColor = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'ChkBoerse
        '
        resources.ApplyResources(Me.ChkBoerse, "ChkBoerse")
        Me.ChkBoerse.ForeColor = System.Drawing.Color.Blue
        Me.ChkBoerse.Name = "ChkBoerse"
        Me.HelpProvider1.SetShowHelp(Me.ChkBoerse, CType(resources.GetObject("ChkBoerse.ShowHelp"), Boolean))
        Me.ChkBoerse.UseVisualStyleBackColor = True
        '
        'PicAnlagen
        '
        resources.ApplyResources(Me.PicAnlagen, "PicAnlagen")
        Me.PicAnlagen.BackColor = System.Drawing.Color.White
        Me.PicAnlagen.Image = My.Resources.Resources.fotoAnlagen
        Me.PicAnlagen.Name = "PicAnlagen"
        Me.HelpProvider1.SetShowHelp(Me.PicAnlagen, CType(resources.GetObject("PicAnlagen.ShowHelp"), Boolean))
        Me.PicAnlagen.TabStop = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'ChkBanking
        '
        resources.ApplyResources(Me.ChkBanking, "ChkBanking")
        Me.ChkBanking.ForeColor = System.Drawing.Color.Blue
        Me.ChkBanking.Name = "ChkBanking"
        Me.HelpProvider1.SetShowHelp(Me.ChkBanking, CType(resources.GetObject("ChkBanking.ShowHelp"), Boolean))
        Me.ChkBanking.UseVisualStyleBackColor = True
        '
        'ChkFinanzen
        '
        resources.ApplyResources(Me.ChkFinanzen, "ChkFinanzen")
        Me.ChkFinanzen.ForeColor = System.Drawing.Color.Blue
        Me.ChkFinanzen.Name = "ChkFinanzen"
        Me.HelpProvider1.SetShowHelp(Me.ChkFinanzen, CType(resources.GetObject("ChkFinanzen.ShowHelp"), Boolean))
        Me.ChkFinanzen.UseVisualStyleBackColor = True
        '
        'PicFinanzen
        '
        resources.ApplyResources(Me.PicFinanzen, "PicFinanzen")
        Me.PicFinanzen.Image = My.Resources.Resources.fotoHaushaltsbuch
        Me.PicFinanzen.Name = "PicFinanzen"
        Me.HelpProvider1.SetShowHelp(Me.PicFinanzen, CType(resources.GetObject("PicFinanzen.ShowHelp"), Boolean))
        Me.PicFinanzen.TabStop = False
        '
        'PicBanking
        '
        resources.ApplyResources(Me.PicBanking, "PicBanking")
        Me.PicBanking.BackColor = System.Drawing.Color.White
        Me.PicBanking.Image = My.Resources.Resources.fotoBanking
        Me.PicBanking.Name = "PicBanking"
        Me.HelpProvider1.SetShowHelp(Me.PicBanking, CType(resources.GetObject("PicBanking.ShowHelp"), Boolean))
        Me.PicBanking.TabStop = False
        '
        'ChkAnlagen
        '
        resources.ApplyResources(Me.ChkAnlagen, "ChkAnlagen")
        Me.ChkAnlagen.ForeColor = System.Drawing.Color.Blue
        Me.ChkAnlagen.Name = "ChkAnlagen"
        Me.HelpProvider1.SetShowHelp(Me.ChkAnlagen, CType(resources.GetObject("ChkAnlagen.ShowHelp"), Boolean))
        Me.ChkAnlagen.UseVisualStyleBackColor = True
        '
        'PicBoerse
        '
        resources.ApplyResources(Me.PicBoerse, "PicBoerse")
        Me.PicBoerse.Image = My.Resources.Resources.fotoBoerse
        Me.PicBoerse.Name = "PicBoerse"
        Me.HelpProvider1.SetShowHelp(Me.PicBoerse, CType(resources.GetObject("PicBoerse.ShowHelp"), Boolean))
        Me.PicBoerse.TabStop = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'ModulStarter3
        '
        resources.ApplyResources(Me.ModulStarter3, "ModulStarter3")
        Me.ModulStarter3.BackColor = System.Drawing.Color.Transparent
        Me.ModulStarter3.Controls.Add(Me.Label18)
        Me.ModulStarter3.Controls.Add(Me.RadioButton2)
        Me.ModulStarter3.Controls.Add(Me.RadioButton1)
        Me.ModulStarter3.Controls.Add(Me.BtnZurueckInfo)
        Me.ModulStarter3.Controls.Add(Me.BtnWeiterInfo)
        Me.ModulStarter3.Name = "ModulStarter3"
        Me.HelpProvider1.SetShowHelp(Me.ModulStarter3, CType(resources.GetObject("ModulStarter3.ShowHelp"), Boolean))
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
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
        'BtnZurueckInfo
        '
        resources.ApplyResources(Me.BtnZurueckInfo, "BtnZurueckInfo")
        Me.BtnZurueckInfo.BackColor = System.Drawing.Color.Transparent
        Me.BtnZurueckInfo.Image = My.Resources.Resources.Vista_links
        Me.BtnZurueckInfo.Name = "BtnZurueckInfo"
        Me.HelpProvider1.SetShowHelp(Me.BtnZurueckInfo, CType(resources.GetObject("BtnZurueckInfo.ShowHelp"), Boolean))
        Me.BtnZurueckInfo.UseVisualStyleBackColor = False
        '
        'BtnWeiterInfo
        '
        resources.ApplyResources(Me.BtnWeiterInfo, "BtnWeiterInfo")
        Me.BtnWeiterInfo.BackColor = System.Drawing.Color.Transparent
        Me.BtnWeiterInfo.Image = My.Resources.Resources.Vista_rechts
        Me.BtnWeiterInfo.Name = "BtnWeiterInfo"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiterInfo, CType(resources.GetObject("BtnWeiterInfo.ShowHelp"), Boolean))
        Me.BtnWeiterInfo.UseVisualStyleBackColor = False
        '
        'ModulProfi
        '
        resources.ApplyResources(Me.ModulProfi, "ModulProfi")
        Me.ModulProfi.BackColor = System.Drawing.Color.Transparent
        Me.ModulProfi.Controls.Add(Me.Ribbon1)
        Me.ModulProfi.Controls.Add(Me.Label7)
        Me.ModulProfi.Controls.Add(Me.Label8)
        Me.ModulProfi.Controls.Add(Me.Label6)
        Me.ModulProfi.Controls.Add(Me.Label3)
        Me.ModulProfi.Controls.Add(Me.CheckBox5)
        Me.ModulProfi.Controls.Add(Me.Label4)
        Me.ModulProfi.Controls.Add(Me.Label2)
        Me.ModulProfi.Controls.Add(Me.CheckBox4)
        Me.ModulProfi.Controls.Add(Me.Label5)
        Me.ModulProfi.Controls.Add(Me.CheckBox3)
        Me.ModulProfi.Controls.Add(Me.Label9)
        Me.ModulProfi.Controls.Add(Me.CheckBox2)
        Me.ModulProfi.Controls.Add(Me.CheckBox1)
        Me.ModulProfi.Name = "ModulProfi"
        Me.HelpProvider1.SetShowHelp(Me.ModulProfi, CType(resources.GetObject("ModulProfi.ShowHelp"), Boolean))
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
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
        Me.Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel3)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RbBenutzerAnlegen)
        Me.RibbonPanel1.Items.Add(Me.RbBenutzerFortsetzen)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'RbBenutzerAnlegen
        '
        Me.RbBenutzerAnlegen.Image = My.Resources.Resources.btnHinzufuegen48
        Me.RbBenutzerAnlegen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbBenutzerAnlegen.SmallImage = CType(resources.GetObject("RbBenutzerAnlegen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbBenutzerAnlegen, "RbBenutzerAnlegen")
        '
        'RbBenutzerFortsetzen
        '
        Me.RbBenutzerFortsetzen.Image = My.Resources.Resources.i_load
        Me.RbBenutzerFortsetzen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbBenutzerFortsetzen.SmallImage = CType(resources.GetObject("RbBenutzerFortsetzen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbBenutzerFortsetzen, "RbBenutzerFortsetzen")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RbAssistentEBKAufrufen)
        Me.RibbonPanel2.Items.Add(Me.RbEBKausSBK)
        Me.RibbonPanel2.Items.Add(Me.RbModulauswahl)
        Me.RibbonPanel2.Items.Add(Me.RibbonSeparator1)
        Me.RibbonPanel2.Items.Add(Me.RbProgrammUpdate)
        Me.RibbonPanel2.Items.Add(Me.RbSprache)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'RbAssistentEBKAufrufen
        '
        Me.RbAssistentEBKAufrufen.Image = CType(resources.GetObject("RbAssistentEBKAufrufen.Image"), System.Drawing.Image)
        Me.RbAssistentEBKAufrufen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbAssistentEBKAufrufen.SmallImage = CType(resources.GetObject("RbAssistentEBKAufrufen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAssistentEBKAufrufen, "RbAssistentEBKAufrufen")
        '
        'RbEBKausSBK
        '
        Me.RbEBKausSBK.Image = CType(resources.GetObject("RbEBKausSBK.Image"), System.Drawing.Image)
        Me.RbEBKausSBK.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbEBKausSBK.SmallImage = CType(resources.GetObject("RbEBKausSBK.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbEBKausSBK, "RbEBKausSBK")
        '
        'RbModulauswahl
        '
        Me.RbModulauswahl.Image = CType(resources.GetObject("RbModulauswahl.Image"), System.Drawing.Image)
        Me.RbModulauswahl.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbModulauswahl.SmallImage = CType(resources.GetObject("RbModulauswahl.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbModulauswahl, "RbModulauswahl")
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        '
        'RbProgrammUpdate
        '
        Me.RbProgrammUpdate.Image = CType(resources.GetObject("RbProgrammUpdate.Image"), System.Drawing.Image)
        Me.RbProgrammUpdate.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbProgrammUpdate.SmallImage = CType(resources.GetObject("RbProgrammUpdate.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbProgrammUpdate, "RbProgrammUpdate")
        '
        'RbSprache
        '
        Me.RbSprache.Image = CType(resources.GetObject("RbSprache.Image"), System.Drawing.Image)
        Me.RbSprache.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbSprache.SmallImage = CType(resources.GetObject("RbSprache.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbSprache, "RbSprache")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.RbRegistrierung)
        Me.RibbonPanel3.Items.Add(Me.RbAktivieren)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        '
        'RbRegistrierung
        '
        Me.RbRegistrierung.Image = CType(resources.GetObject("RbRegistrierung.Image"), System.Drawing.Image)
        Me.RbRegistrierung.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbRegistrierung.SmallImage = CType(resources.GetObject("RbRegistrierung.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbRegistrierung, "RbRegistrierung")
        '
        'RbAktivieren
        '
        Me.RbAktivieren.Image = CType(resources.GetObject("RbAktivieren.Image"), System.Drawing.Image)
        Me.RbAktivieren.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbAktivieren.SmallImage = CType(resources.GetObject("RbAktivieren.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAktivieren, "RbAktivieren")
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel4)
        resources.ApplyResources(Me.RibbonTab2, "RibbonTab2")
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Items.Add(Me.RbWieBeginneIch)
        Me.RibbonPanel4.Items.Add(Me.RbHilfe)
        Me.RibbonPanel4.Items.Add(Me.RbFarben)
        Me.RibbonPanel4.Items.Add(Me.RbDatenbankTools)
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        '
        'RbWieBeginneIch
        '
        Me.RbWieBeginneIch.Image = CType(resources.GetObject("RbWieBeginneIch.Image"), System.Drawing.Image)
        Me.RbWieBeginneIch.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbWieBeginneIch.SmallImage = CType(resources.GetObject("RbWieBeginneIch.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbWieBeginneIch, "RbWieBeginneIch")
        '
        'RbHilfe
        '
        Me.RbHilfe.Image = CType(resources.GetObject("RbHilfe.Image"), System.Drawing.Image)
        Me.RbHilfe.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbHilfe.SmallImage = CType(resources.GetObject("RbHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbHilfe, "RbHilfe")
        '
        'RbFarben
        '
        Me.RbFarben.Image = CType(resources.GetObject("RbFarben.Image"), System.Drawing.Image)
        Me.RbFarben.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbFarben.SmallImage = CType(resources.GetObject("RbFarben.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbFarben, "RbFarben")
        '
        'RbDatenbankTools
        '
        Me.RbDatenbankTools.Image = CType(resources.GetObject("RbDatenbankTools.Image"), System.Drawing.Image)
        Me.RbDatenbankTools.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbDatenbankTools.SmallImage = CType(resources.GetObject("RbDatenbankTools.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbDatenbankTools, "RbDatenbankTools")
        '
        'Label7
        '
        Me.Label7.Image = My.Resources.Resources.fotoAnlagen
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        Me.Label7.TabStop = False
        '
        'Label8
        '
        Me.Label8.Image = My.Resources.Resources.fotoBanking
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        Me.Label8.TabStop = False
        '
        'Label6
        '
        Me.Label6.Image = My.Resources.Resources.fotoBoerse
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        Me.Label6.TabStop = False
        '
        'Label3
        '
        Me.Label3.Image = My.Resources.Resources.fotoHaushaltsbuch
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        Me.Label3.TabStop = False
        '
        'CheckBox10
        '
        resources.ApplyResources(Me.CheckBox10, "CheckBox10")
        Me.CheckBox10.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox10.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.CheckBox10.Name = "CheckBox10"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox10, CType(resources.GetObject("CheckBox10.ShowHelp"), Boolean))
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'ModulStarter_Titel
        '
        Me.ModulStarter_Titel.BackColor = System.Drawing.Color.Transparent
        Me.ModulStarter_Titel.Controls.Add(Me.LblPfeilZurueck)
        Me.ModulStarter_Titel.Controls.Add(Me.lbFehler)
        Me.ModulStarter_Titel.Controls.Add(Me.LblAktivitaetenInfo)
        Me.ModulStarter_Titel.Controls.Add(Me.lblTitel)
        resources.ApplyResources(Me.ModulStarter_Titel, "ModulStarter_Titel")
        Me.ModulStarter_Titel.Name = "ModulStarter_Titel"
        Me.HelpProvider1.SetShowHelp(Me.ModulStarter_Titel, CType(resources.GetObject("ModulStarter_Titel.ShowHelp"), Boolean))
        '
        'LblPfeilZurueck
        '
        resources.ApplyResources(Me.LblPfeilZurueck, "LblPfeilZurueck")
        Me.LblPfeilZurueck.Image = My.Resources.Resources.Vista_links
        Me.LblPfeilZurueck.Name = "LblPfeilZurueck"
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        Me.lbFehler.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.lbFehler, CType(resources.GetObject("lbFehler.ShowHelp"), Boolean))
        '
        'LblAktivitaetenInfo
        '
        resources.ApplyResources(Me.LblAktivitaetenInfo, "LblAktivitaetenInfo")
        Me.LblAktivitaetenInfo.ForeColor = System.Drawing.Color.Yellow
        Me.LblAktivitaetenInfo.Name = "LblAktivitaetenInfo"
        Me.HelpProvider1.SetShowHelp(Me.LblAktivitaetenInfo, CType(resources.GetObject("LblAktivitaetenInfo.ShowHelp"), Boolean))
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        Me.HelpProvider1.Tag = "02100"
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.ForeColor = System.Drawing.Color.White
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
        'StartAssistent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.ModulStarter_Titel)
        Me.Controls.Add(Me.ModulStarter1)
        Me.Controls.Add(Me.ModulStarter3)
        Me.Controls.Add(Me.ModulProfi)
        Me.Controls.Add(Me.ModulStarter2)
        Me.Controls.Add(Me.LvProtokoll)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StartAssistent"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ModulStarter1.ResumeLayout(False)
        Me.PanSprache.ResumeLayout(False)
        Me.PanSprache.PerformLayout()
        CType(Me.PicSprache, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanUpdate.ResumeLayout(False)
        Me.PanUpdate.PerformLayout()
        CType(Me.PicUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanLizenz.ResumeLayout(False)
        Me.PanLizenz.PerformLayout()
        CType(Me.PicLizenz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanStart.ResumeLayout(False)
        Me.PanStart.PerformLayout()
        CType(Me.PicStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ModulStarter2.ResumeLayout(False)
        Me.ModulStarter2.PerformLayout()
        Me.PanAnlagen.ResumeLayout(False)
        Me.PanBanking.ResumeLayout(False)
        Me.PanBoerse.ResumeLayout(False)
        Me.PanFinanzen.ResumeLayout(False)
        CType(Me.picAblehnungAnlagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAblehnungBanking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAblehnungBoerse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAblehnungFibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAnlagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFinanzen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBanking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoerse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ModulStarter3.ResumeLayout(False)
        Me.ModulStarter3.PerformLayout()
        Me.ModulProfi.ResumeLayout(False)
        Me.ModulProfi.PerformLayout()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ModulStarter_Titel.ResumeLayout(False)
        Me.ModulStarter_Titel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents ModulStarter1 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents ModulStarter2 As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents ModulStarter3 As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents ChkFinanzen As CheckBox
    Friend WithEvents PicBoerse As PictureBox
    Friend WithEvents ChkBoerse As CheckBox
    Friend WithEvents PicAnlagen As PictureBox
    Friend WithEvents ChkAnlagen As CheckBox
    Friend WithEvents PicFinanzen As PictureBox
    Friend WithEvents ChkBanking As CheckBox
    Friend WithEvents PicBanking As PictureBox
    Friend WithEvents ModulProfi As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents BtnWeiter As Button
    Friend WithEvents BtnZurueckInfo As Button
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents BtnWeiterInfo As Button
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents ModulStarter_Titel As Panel
    Friend WithEvents LblAktivitaetenInfo As Label
    Friend WithEvents lblTitel As Label
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label7 As PictureBox
    Friend WithEvents Label8 As PictureBox
    Friend WithEvents Label6 As PictureBox
    Friend WithEvents Label3 As PictureBox
    Friend WithEvents picAblehnungAnlagen As PictureBox
    Friend WithEvents picAblehnungBanking As PictureBox
    Friend WithEvents picAblehnungBoerse As PictureBox
    Friend WithEvents picAblehnungFibu As PictureBox
    Friend WithEvents lbFehler As ListBox
    Friend WithEvents LvProtokoll As ListView
    Friend WithEvents ChZeile As ColumnHeader
    Friend WithEvents ChCode As ColumnHeader
    Friend WithEvents ChProtokoll As ColumnHeader
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents RbBenutzerAnlegen As RibbonButton
    Friend WithEvents RbBenutzerFortsetzen As RibbonButton
    Friend WithEvents RbAssistentEBKAufrufen As RibbonButton
    Friend WithEvents RbEBKausSBK As RibbonButton
    Friend WithEvents RbModulauswahl As RibbonButton
    Friend WithEvents RibbonSeparator1 As RibbonSeparator
    Friend WithEvents RbProgrammUpdate As RibbonButton
    Friend WithEvents RbSprache As RibbonButton
    Friend WithEvents RbRegistrierung As RibbonButton
    Friend WithEvents RbAktivieren As RibbonButton
    Friend WithEvents RibbonTab2 As RibbonTab
    Friend WithEvents RibbonPanel4 As RibbonPanel
    Friend WithEvents RbWieBeginneIch As RibbonButton
    Friend WithEvents RbHilfe As RibbonButton
    Friend WithEvents RbFarben As RibbonButton
    Friend WithEvents RbDatenbankTools As RibbonButton
    Friend WithEvents PanBoerse As Panel
    Friend WithEvents Label20 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents PanFinanzen As Panel
    Friend WithEvents Label19 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PanAnlagen As Panel
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents PanBanking As Panel
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents PanUpdate As Panel
    Friend WithEvents LblUpdateText As Label
    Friend WithEvents LblUpdateTitel As Label
    Friend WithEvents PicUpdate As PictureBox
    Friend WithEvents PanLizenz As Panel
    Friend WithEvents LblLizenzText As Label
    Friend WithEvents LblLizenzTitel As Label
    Friend WithEvents PicLizenz As PictureBox
    Friend WithEvents PanStart As Panel
    Friend WithEvents LblStartText As Label
    Friend WithEvents LblStartTitel As Label
    Friend WithEvents PicStart As PictureBox
    Friend WithEvents PanSprache As Panel
    Friend WithEvents LblSpracheText As Label
    Friend WithEvents LblSpracheTitel As Label
    Friend WithEvents PicSprache As PictureBox
    Friend WithEvents LblPfeilZurueck As Label
End Class
