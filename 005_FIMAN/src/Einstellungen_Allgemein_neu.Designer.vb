<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Allgemein_neu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Allgemein_neu))
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel14 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel15 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel16 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabel17 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel18 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TvMenue = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.conEinstellungen = New System.Windows.Forms.Panel()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btnModulBeenden = New FIMAN.CommandLink()
        Me.btnProgrammAktualisierung = New FIMAN.CommandLink()
        Me.btnHilfe = New FIMAN.CommandLink()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel1, CType(resources.GetObject("LinkLabel1.ShowHelp"), Boolean))
        Me.LinkLabel1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, resources.GetString("LinkLabel1.ToolTip"))
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel2, CType(resources.GetObject("LinkLabel2.ShowHelp"), Boolean))
        Me.LinkLabel2.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, resources.GetString("LinkLabel2.ToolTip"))
        '
        'LinkLabel3
        '
        resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel3, CType(resources.GetObject("LinkLabel3.ShowHelp"), Boolean))
        Me.LinkLabel3.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel3, resources.GetString("LinkLabel3.ToolTip"))
        '
        'LinkLabel4
        '
        resources.ApplyResources(Me.LinkLabel4, "LinkLabel4")
        Me.LinkLabel4.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel4.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel4, CType(resources.GetObject("LinkLabel4.ShowHelp"), Boolean))
        Me.LinkLabel4.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel4, resources.GetString("LinkLabel4.ToolTip"))
        '
        'LinkLabel5
        '
        resources.ApplyResources(Me.LinkLabel5, "LinkLabel5")
        Me.LinkLabel5.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel5.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel5, CType(resources.GetObject("LinkLabel5.ShowHelp"), Boolean))
        Me.LinkLabel5.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel5, resources.GetString("LinkLabel5.ToolTip"))
        '
        'LinkLabel6
        '
        resources.ApplyResources(Me.LinkLabel6, "LinkLabel6")
        Me.LinkLabel6.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel6.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel6, CType(resources.GetObject("LinkLabel6.ShowHelp"), Boolean))
        Me.LinkLabel6.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel6, resources.GetString("LinkLabel6.ToolTip"))
        '
        'LinkLabel7
        '
        resources.ApplyResources(Me.LinkLabel7, "LinkLabel7")
        Me.LinkLabel7.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel7.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel7, CType(resources.GetObject("LinkLabel7.ShowHelp"), Boolean))
        Me.LinkLabel7.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel7, resources.GetString("LinkLabel7.ToolTip"))
        '
        'LinkLabel8
        '
        resources.ApplyResources(Me.LinkLabel8, "LinkLabel8")
        Me.LinkLabel8.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel8.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel8, CType(resources.GetObject("LinkLabel8.ShowHelp"), Boolean))
        Me.LinkLabel8.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel8, resources.GetString("LinkLabel8.ToolTip"))
        '
        'LinkLabel9
        '
        resources.ApplyResources(Me.LinkLabel9, "LinkLabel9")
        Me.LinkLabel9.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel9.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel9, CType(resources.GetObject("LinkLabel9.ShowHelp"), Boolean))
        Me.LinkLabel9.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel9, resources.GetString("LinkLabel9.ToolTip"))
        '
        'LinkLabel11
        '
        resources.ApplyResources(Me.LinkLabel11, "LinkLabel11")
        Me.LinkLabel11.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel11.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel11, CType(resources.GetObject("LinkLabel11.ShowHelp"), Boolean))
        Me.LinkLabel11.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel11, resources.GetString("LinkLabel11.ToolTip"))
        '
        'LinkLabel12
        '
        resources.ApplyResources(Me.LinkLabel12, "LinkLabel12")
        Me.LinkLabel12.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel12.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel12, CType(resources.GetObject("LinkLabel12.ShowHelp"), Boolean))
        Me.LinkLabel12.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel12, resources.GetString("LinkLabel12.ToolTip"))
        '
        'LinkLabel13
        '
        resources.ApplyResources(Me.LinkLabel13, "LinkLabel13")
        Me.LinkLabel13.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel13.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel13, CType(resources.GetObject("LinkLabel13.ShowHelp"), Boolean))
        Me.LinkLabel13.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel13, resources.GetString("LinkLabel13.ToolTip"))
        '
        'LinkLabel14
        '
        resources.ApplyResources(Me.LinkLabel14, "LinkLabel14")
        Me.LinkLabel14.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel14.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel14.Name = "LinkLabel14"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel14, CType(resources.GetObject("LinkLabel14.ShowHelp"), Boolean))
        Me.LinkLabel14.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel14, resources.GetString("LinkLabel14.ToolTip"))
        '
        'LinkLabel15
        '
        resources.ApplyResources(Me.LinkLabel15, "LinkLabel15")
        Me.LinkLabel15.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel15.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel15.Name = "LinkLabel15"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel15, CType(resources.GetObject("LinkLabel15.ShowHelp"), Boolean))
        Me.LinkLabel15.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel15, resources.GetString("LinkLabel15.ToolTip"))
        '
        'LinkLabel16
        '
        resources.ApplyResources(Me.LinkLabel16, "LinkLabel16")
        Me.LinkLabel16.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel16.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel16.Name = "LinkLabel16"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel16, CType(resources.GetObject("LinkLabel16.ShowHelp"), Boolean))
        Me.LinkLabel16.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel16, resources.GetString("LinkLabel16.ToolTip"))
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox16.Image = My.Resources.Resources.i_knopf2
        resources.ApplyResources(Me.PictureBox16, "PictureBox16")
        Me.PictureBox16.Name = "PictureBox16"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox16, CType(resources.GetObject("PictureBox16.ShowHelp"), Boolean))
        Me.PictureBox16.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox14.Image = My.Resources.Resources.i_load
        resources.ApplyResources(Me.PictureBox14, "PictureBox14")
        Me.PictureBox14.Name = "PictureBox14"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox14, CType(resources.GetObject("PictureBox14.ShowHelp"), Boolean))
        Me.PictureBox14.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.i_datenb1
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.Name = "PictureBox10"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox10, CType(resources.GetObject("PictureBox10.ShowHelp"), Boolean))
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Image = My.Resources.Resources.grKurse
        resources.ApplyResources(Me.PictureBox9, "PictureBox9")
        Me.PictureBox9.Name = "PictureBox9"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox9, CType(resources.GetObject("PictureBox9.ShowHelp"), Boolean))
        Me.PictureBox9.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Vista_Personen1
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel17
        '
        resources.ApplyResources(Me.LinkLabel17, "LinkLabel17")
        Me.LinkLabel17.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel17.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel17.Name = "LinkLabel17"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel17, CType(resources.GetObject("LinkLabel17.ShowHelp"), Boolean))
        Me.LinkLabel17.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel17, resources.GetString("LinkLabel17.ToolTip"))
        '
        'LinkLabel18
        '
        resources.ApplyResources(Me.LinkLabel18, "LinkLabel18")
        Me.LinkLabel18.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel18.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel18.Name = "LinkLabel18"
        Me.HelpProvider1.SetShowHelp(Me.LinkLabel18, CType(resources.GetObject("LinkLabel18.ShowHelp"), Boolean))
        Me.LinkLabel18.TabStop = True
        Me.ToolTip1.SetToolTip(Me.LinkLabel18, resources.GetString("LinkLabel18.ToolTip"))
        '
        'PictureBox18
        '
        Me.PictureBox18.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox18.Image = My.Resources.Resources.i_welt1
        resources.ApplyResources(Me.PictureBox18, "PictureBox18")
        Me.PictureBox18.Name = "PictureBox18"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox18, CType(resources.GetObject("PictureBox18.ShowHelp"), Boolean))
        Me.PictureBox18.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.TvMenue)
        Me.Panel1.Controls.Add(Me.conEinstellungen)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.btnModulBeenden)
        Me.Panel1.Controls.Add(Me.btnProgrammAktualisierung)
        Me.Panel1.Controls.Add(Me.btnHilfe)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.LinkLabel18)
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.LinkLabel3)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.LinkLabel4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.LinkLabel5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LinkLabel6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.LinkLabel7)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.LinkLabel8)
        Me.Panel1.Controls.Add(Me.PictureBox18)
        Me.Panel1.Controls.Add(Me.LinkLabel9)
        Me.Panel1.Controls.Add(Me.LinkLabel17)
        Me.Panel1.Controls.Add(Me.PictureBox16)
        Me.Panel1.Controls.Add(Me.LinkLabel11)
        Me.Panel1.Controls.Add(Me.PictureBox14)
        Me.Panel1.Controls.Add(Me.LinkLabel12)
        Me.Panel1.Controls.Add(Me.LinkLabel13)
        Me.Panel1.Controls.Add(Me.LinkLabel14)
        Me.Panel1.Controls.Add(Me.PictureBox10)
        Me.Panel1.Controls.Add(Me.LinkLabel15)
        Me.Panel1.Controls.Add(Me.PictureBox9)
        Me.Panel1.Controls.Add(Me.LinkLabel16)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'TvMenue
        '
        resources.ApplyResources(Me.TvMenue, "TvMenue")
        Me.TvMenue.BackColor = System.Drawing.Color.Gray
        Me.TvMenue.ImageList = Me.ImageList1
        Me.TvMenue.Name = "TvMenue"
        Me.TvMenue.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("TvMenue.Nodes"), System.Windows.Forms.TreeNode)})
        Me.TvMenue.ShowLines = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1486564169-finance-financial-planning_81494.ico")
        Me.ImageList1.Images.SetKeyName(1, "admin_person_user_man_2839.ico")
        Me.ImageList1.Images.SetKeyName(2, "cash_40532.ico")
        Me.ImageList1.Images.SetKeyName(3, "keys_security_private_lock_1739.ico")
        Me.ImageList1.Images.SetKeyName(4, "Network_Connection_Control_Panel_23104.ico")
        Me.ImageList1.Images.SetKeyName(5, "businessapplication_database_database_accepteitheracceptthedatabase_connect_conn" &
        "ectdatabase_negocios_aplicacion_basededato_2310.ico")
        Me.ImageList1.Images.SetKeyName(6, "Vista_Anlegen2.ico")
        Me.ImageList1.Images.SetKeyName(7, "Vista_Einstellungen_Zahnrad.ico")
        Me.ImageList1.Images.SetKeyName(8, "btnPfeilLinks.ico")
        Me.ImageList1.Images.SetKeyName(9, "btnPfeilRechts.ico")
        Me.ImageList1.Images.SetKeyName(10, "btnDatabase.ico")
        Me.ImageList1.Images.SetKeyName(11, "btnDeutschland.ico")
        Me.ImageList1.Images.SetKeyName(12, "btnAbos.ico")
        Me.ImageList1.Images.SetKeyName(13, "btnFarbe.ico")
        Me.ImageList1.Images.SetKeyName(14, "btnAktien.ico")
        Me.ImageList1.Images.SetKeyName(15, "grKurse.ico")
        Me.ImageList1.Images.SetKeyName(16, "I_Favoriten.ico")
        Me.ImageList1.Images.SetKeyName(17, "i_boers5.ico")
        Me.ImageList1.Images.SetKeyName(18, "LogoMetro2012.ico")
        Me.ImageList1.Images.SetKeyName(19, "i_update2.ico")
        Me.ImageList1.Images.SetKeyName(20, "i_mail2.ico")
        Me.ImageList1.Images.SetKeyName(21, "BtnGeld48.gif")
        Me.ImageList1.Images.SetKeyName(22, "BtnTopwerte48.jpg")
        Me.ImageList1.Images.SetKeyName(23, "BtnNews48.jpg")
        Me.ImageList1.Images.SetKeyName(24, "BtnKategorie48.jpg")
        Me.ImageList1.Images.SetKeyName(25, "grDepot.ICO")
        Me.ImageList1.Images.SetKeyName(26, "grVista_Fax.png")
        Me.ImageList1.Images.SetKeyName(27, "btnScriptEditor64.ico")
        '
        'conEinstellungen
        '
        resources.ApplyResources(Me.conEinstellungen, "conEinstellungen")
        Me.conEinstellungen.Name = "conEinstellungen"
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.Gray
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'btnModulBeenden
        '
        Me.btnModulBeenden.DescriptionText = " "
        resources.ApplyResources(Me.btnModulBeenden, "btnModulBeenden")
        Me.btnModulBeenden.ForeColor = System.Drawing.Color.Yellow
        Me.btnModulBeenden.HeaderText = "schließen"
        Me.btnModulBeenden.Image = Nothing
        Me.btnModulBeenden.Name = "btnModulBeenden"
        Me.HelpProvider1.SetShowHelp(Me.btnModulBeenden, CType(resources.GetObject("btnModulBeenden.ShowHelp"), Boolean))
        '
        'btnProgrammAktualisierung
        '
        Me.btnProgrammAktualisierung.DescriptionText = "auf Programm-Updates prüfen"
        resources.ApplyResources(Me.btnProgrammAktualisierung, "btnProgrammAktualisierung")
        Me.btnProgrammAktualisierung.ForeColor = System.Drawing.Color.Yellow
        Me.btnProgrammAktualisierung.HeaderText = "Updates"
        Me.btnProgrammAktualisierung.Image = Nothing
        Me.btnProgrammAktualisierung.Name = "btnProgrammAktualisierung"
        Me.HelpProvider1.SetShowHelp(Me.btnProgrammAktualisierung, CType(resources.GetObject("btnProgrammAktualisierung.ShowHelp"), Boolean))
        '
        'btnHilfe
        '
        Me.btnHilfe.DescriptionText = "Offline-Hilfe aufrufen"
        resources.ApplyResources(Me.btnHilfe, "btnHilfe")
        Me.btnHilfe.ForeColor = System.Drawing.Color.Yellow
        Me.btnHilfe.HeaderText = "Hilfe"
        Me.btnHilfe.Image = Nothing
        Me.btnHilfe.Name = "btnHilfe"
        Me.HelpProvider1.SetShowHelp(Me.btnHilfe, CType(resources.GetObject("btnHilfe.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Einstellungen_Allgemein_neu
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen_Allgemein_neu"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents LinkLabel4 As LinkLabel
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents LinkLabel6 As LinkLabel
    Friend WithEvents LinkLabel7 As LinkLabel
    Friend WithEvents LinkLabel8 As LinkLabel
    Friend WithEvents LinkLabel9 As LinkLabel
    Friend WithEvents LinkLabel11 As LinkLabel
    Friend WithEvents LinkLabel12 As LinkLabel
    Friend WithEvents LinkLabel13 As LinkLabel
    Friend WithEvents LinkLabel14 As LinkLabel
    Friend WithEvents LinkLabel15 As LinkLabel
    Friend WithEvents LinkLabel16 As LinkLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents PictureBox14 As PictureBox
    Friend WithEvents PictureBox16 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents PictureBox18 As PictureBox
    Friend WithEvents LinkLabel17 As LinkLabel
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LinkLabel18 As LinkLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTitel As Label
    Friend WithEvents btnModulBeenden As CommandLink
    Friend WithEvents btnProgrammAktualisierung As CommandLink
    Friend WithEvents btnHilfe As CommandLink
    Friend WithEvents conEinstellungen As Panel
    Friend WithEvents TvMenue As TreeView
    Friend WithEvents ImageList1 As ImageList
End Class
