Partial Class Mandanten_Auswahl
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mandanten_Auswahl))
        Me.PanProfiMandantWaehlen = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LbMandantenProfi = New System.Windows.Forms.ListBox()
        Me.PanProfiMandantInfo = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanProfiMandantAnzeigen = New System.Windows.Forms.Panel()
        Me.PfadInfo = New System.Windows.Forms.Label()
        Me.btnWeiterAssistent = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TxtAnmerkungen = New System.Windows.Forms.TextBox()
        Me.TxtPfad = New System.Windows.Forms.TextBox()
        Me.TxtBenutzer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnProfiAssistent = New System.Windows.Forms.RibbonButton()
        Me.BtnProfiAendern = New System.Windows.Forms.RibbonButton()
        Me.BtnProfiLoeschen = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.BtnProfiDemo = New System.Windows.Forms.RibbonButton()
        Me.BtnProfiHilfe = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.PanProfiMandantJahr = New System.Windows.Forms.Panel()
        Me.PfadInfo2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.NumericUpDown()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LbJahreProfi = New System.Windows.Forms.ListBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOeffnen = New System.Windows.Forms.Button()
        Me.btnAnlegen = New System.Windows.Forms.Button()
        Me.btnHeute = New System.Windows.Forms.Button()
        Me.PanEinsteigerAssistent = New System.Windows.Forms.Panel()
        Me.PanDemoKopieren = New System.Windows.Forms.Panel()
        Me.LblDemoText = New System.Windows.Forms.Label()
        Me.LblDemoTitel = New System.Windows.Forms.Label()
        Me.PicDemo = New System.Windows.Forms.PictureBox()
        Me.PanFortsetzenMetro = New System.Windows.Forms.Panel()
        Me.LblFortsetzenText = New System.Windows.Forms.Label()
        Me.LblFortsetzenTitel = New System.Windows.Forms.Label()
        Me.PicFortsetzen = New System.Windows.Forms.PictureBox()
        Me.PanAnlegenMetro = New System.Windows.Forms.Panel()
        Me.LblAnlegenText = New System.Windows.Forms.Label()
        Me.LblAnlegenTitel = New System.Windows.Forms.Label()
        Me.PicAnlegen = New System.Windows.Forms.PictureBox()
        Me.PanInfo = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanEinsteigerMandantWaehlen = New System.Windows.Forms.Panel()
        Me.LbFehlerliste = New System.Windows.Forms.ListBox()
        Me.LvBenutzer = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnLoeschen = New System.Windows.Forms.Button()
        Me.btnAendern = New System.Windows.Forms.Button()
        Me.btnZurueck = New System.Windows.Forms.Button()
        Me.btnWeiter = New System.Windows.Forms.Button()
        Me.LblMandantenAuswahlInfo = New System.Windows.Forms.Label()
        Me.PanEinsteigerBenutzeranzeige = New System.Windows.Forms.Panel()
        Me.chkSQLServerintegrierteSicherheit = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSQLServerUserPW = New System.Windows.Forms.Label()
        Me.lblSQLServerUsername = New System.Windows.Forms.Label()
        Me.btnServer = New System.Windows.Forms.Button()
        Me.lblDatenbankName = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblDatenbankServer = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblDatenbankArt = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblAnmerkungen = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblBenutzername = New System.Windows.Forms.Label()
        Me.lblPfad = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PfadInfo3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanProfi = New System.Windows.Forms.Panel()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = New System.Windows.Forms.ColumnHeader()
        Me.ChCode = New System.Windows.Forms.ColumnHeader()
        Me.ChProtokoll = New System.Windows.Forms.ColumnHeader()
        Me.PanEinsteiger = New System.Windows.Forms.Panel()
        Me.LblPfeilZurueck = New System.Windows.Forms.Label()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.btnHilfe = New System.Windows.Forms.PictureBox()
        Me.CbBenutzerAssistentFortgeschrittene = New System.Windows.Forms.CheckBox()
        Me.LbLAktivitaetenInfo = New System.Windows.Forms.Label()
        Me.PanEinsteigerJahrWaehlen = New System.Windows.Forms.Panel()
        Me.LbBuchungsjahre = New System.Windows.Forms.ListBox()
        Me.BtnAbbrechen = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.nudJahr = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.PanProfiMandantWaehlen.SuspendLayout()
        Me.PanProfiMandantInfo.SuspendLayout()
        Me.PanProfiMandantAnzeigen.SuspendLayout()
        Me.PanProfiMandantJahr.SuspendLayout()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanEinsteigerAssistent.SuspendLayout()
        Me.PanDemoKopieren.SuspendLayout()
        CType(Me.PicDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanFortsetzenMetro.SuspendLayout()
        CType(Me.PicFortsetzen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanAnlegenMetro.SuspendLayout()
        CType(Me.PicAnlegen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanInfo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanEinsteigerMandantWaehlen.SuspendLayout()
        Me.PanEinsteigerBenutzeranzeige.SuspendLayout()
        Me.PanProfi.SuspendLayout()
        Me.PanEinsteiger.SuspendLayout()
        CType(Me.btnHilfe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanEinsteigerJahrWaehlen.SuspendLayout()
        CType(Me.nudJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PanProfiMandantWaehlen
        resources.ApplyResources(Me.PanProfiMandantWaehlen, "PanProfiMandantWaehlen")
        Me.PanProfiMandantWaehlen.BackColor = System.Drawing.Color.Transparent
        Me.PanProfiMandantWaehlen.Controls.Add(Me.Label1)
        Me.PanProfiMandantWaehlen.Controls.Add(Me.LbMandantenProfi)
        Me.PanProfiMandantWaehlen.Controls.Add(Me.PanProfiMandantInfo)
        Me.PanProfiMandantWaehlen.Controls.Add(Me.PanProfiMandantAnzeigen)
        Me.PanProfiMandantWaehlen.Name = "PanProfiMandantWaehlen"
        Me.HelpProvider1.SetShowHelp(Me.PanProfiMandantWaehlen, CType(resources.GetObject("PanProfiMandantWaehlen.ShowHelp"), Boolean))
        'Label1
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        Me.Label1.UseCompatibleTextRendering = True
        'LbMandantenProfi
        resources.ApplyResources(Me.LbMandantenProfi, "LbMandantenProfi")
        Me.LbMandantenProfi.FormattingEnabled = True
        Me.LbMandantenProfi.Name = "LbMandantenProfi"
        Me.HelpProvider1.SetShowHelp(Me.LbMandantenProfi, CType(resources.GetObject("LbMandantenProfi.ShowHelp"), Boolean))
        'PanProfiMandantInfo
        resources.ApplyResources(Me.PanProfiMandantInfo, "PanProfiMandantInfo")
        Me.PanProfiMandantInfo.BackColor = System.Drawing.Color.Transparent
        Me.PanProfiMandantInfo.Controls.Add(Me.Label11)
        Me.PanProfiMandantInfo.Name = "PanProfiMandantInfo"
        Me.HelpProvider1.SetShowHelp(Me.PanProfiMandantInfo, CType(resources.GetObject("PanProfiMandantInfo.ShowHelp"), Boolean))
        'Label11
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        Me.Label11.UseCompatibleTextRendering = True
        'PanProfiMandantAnzeigen
        resources.ApplyResources(Me.PanProfiMandantAnzeigen, "PanProfiMandantAnzeigen")
        Me.PanProfiMandantAnzeigen.BackColor = System.Drawing.Color.Transparent
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.PfadInfo)
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.btnWeiterAssistent)
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.Button7)
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.TxtAnmerkungen)
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.TxtPfad)
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.TxtBenutzer)
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.Label4)
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.Label3)
        Me.PanProfiMandantAnzeigen.Controls.Add(Me.Label2)
        Me.PanProfiMandantAnzeigen.Name = "PanProfiMandantAnzeigen"
        Me.HelpProvider1.SetShowHelp(Me.PanProfiMandantAnzeigen, CType(resources.GetObject("PanProfiMandantAnzeigen.ShowHelp"), Boolean))
        'PfadInfo
        Me.PfadInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PfadInfo.ForeColor = System.Drawing.Color.Yellow
        Me.PfadInfo.Image = My.Resources.Resources._16info
        resources.ApplyResources(Me.PfadInfo, "PfadInfo")
        Me.PfadInfo.Name = "PfadInfo"
        Me.HelpProvider1.SetShowHelp(Me.PfadInfo, CType(resources.GetObject("PfadInfo.ShowHelp"), Boolean))
        'btnWeiterAssistent
        Me.btnWeiterAssistent.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnWeiterAssistent, "btnWeiterAssistent")
        Me.btnWeiterAssistent.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiterAssistent.Name = "btnWeiterAssistent"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiterAssistent, CType(resources.GetObject("btnWeiterAssistent.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnWeiterAssistent, resources.GetString("btnWeiterAssistent.ToolTip"))
        Me.btnWeiterAssistent.UseVisualStyleBackColor = False
        'Button7
        Me.Button7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.HelpProvider1.SetShowHelp(Me.Button7, CType(resources.GetObject("Button7.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button7, resources.GetString("Button7.ToolTip"))
        Me.Button7.UseVisualStyleBackColor = False
        'TxtAnmerkungen
        Me.TxtAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAnmerkungen, "TxtAnmerkungen")
        Me.TxtAnmerkungen.Name = "TxtAnmerkungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtAnmerkungen, CType(resources.GetObject("TxtAnmerkungen.ShowHelp"), Boolean))
        'TxtPfad
        Me.TxtPfad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPfad, "TxtPfad")
        Me.TxtPfad.Name = "TxtPfad"
        Me.HelpProvider1.SetShowHelp(Me.TxtPfad, CType(resources.GetObject("TxtPfad.ShowHelp"), Boolean))
        'TxtBenutzer
        Me.TxtBenutzer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBenutzer, "TxtBenutzer")
        Me.TxtBenutzer.Name = "TxtBenutzer"
        Me.HelpProvider1.SetShowHelp(Me.TxtBenutzer, CType(resources.GetObject("TxtBenutzer.ShowHelp"), Boolean))
        'Label4
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        Me.Label4.UseCompatibleTextRendering = True
        'Label3
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        Me.Label3.UseCompatibleTextRendering = True
        'Label2
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        Me.Label2.UseCompatibleTextRendering = True
        'Ribbon1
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
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        'RibbonTab1
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel3)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel4)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        'RibbonPanel1
        Me.RibbonPanel1.Items.Add(Me.BtnProfiAssistent)
        Me.RibbonPanel1.Items.Add(Me.BtnProfiAendern)
        Me.RibbonPanel1.Items.Add(Me.BtnProfiLoeschen)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        'BtnProfiAssistent
        Me.BtnProfiAssistent.Image = My.Resources.Resources.btnAssistent48
        Me.BtnProfiAssistent.SmallImage = CType(resources.GetObject("BtnProfiAssistent.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnProfiAssistent, "BtnProfiAssistent")
        'BtnProfiAendern
        Me.BtnProfiAendern.Image = My.Resources.Resources.btnAendern48
        Me.BtnProfiAendern.SmallImage = CType(resources.GetObject("BtnProfiAendern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnProfiAendern, "BtnProfiAendern")
        'BtnProfiLoeschen
        Me.BtnProfiLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.BtnProfiLoeschen.SmallImage = CType(resources.GetObject("BtnProfiLoeschen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnProfiLoeschen, "BtnProfiLoeschen")
        'RibbonPanel2
        Me.RibbonPanel2.Items.Add(Me.BtnProfiDemo)
        Me.RibbonPanel2.Items.Add(Me.BtnProfiHilfe)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        'BtnProfiDemo
        Me.BtnProfiDemo.Image = My.Resources.Resources.btnDVDBox
        Me.BtnProfiDemo.SmallImage = CType(resources.GetObject("BtnProfiDemo.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnProfiDemo, "BtnProfiDemo")
        'BtnProfiHilfe
        Me.BtnProfiHilfe.Image = My.Resources.Resources.btnHilfe48
        Me.BtnProfiHilfe.SmallImage = CType(resources.GetObject("BtnProfiHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnProfiHilfe, "BtnProfiHilfe")
        'RibbonPanel3
        Me.RibbonPanel3.Items.Add(Me.BtnModul)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        'BtnModul
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = CType(resources.GetObject("BtnModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        'RibbonPanel4
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        'RibbonTab2
        resources.ApplyResources(Me.RibbonTab2, "RibbonTab2")
        'PanProfiMandantJahr
        resources.ApplyResources(Me.PanProfiMandantJahr, "PanProfiMandantJahr")
        Me.PanProfiMandantJahr.BackColor = System.Drawing.Color.Transparent
        Me.PanProfiMandantJahr.Controls.Add(Me.PfadInfo2)
        Me.PanProfiMandantJahr.Controls.Add(Me.Label8)
        Me.PanProfiMandantJahr.Controls.Add(Me.Text5)
        Me.PanProfiMandantJahr.Controls.Add(Me.Button4)
        Me.PanProfiMandantJahr.Controls.Add(Me.Button3)
        Me.PanProfiMandantJahr.Controls.Add(Me.Button2)
        Me.PanProfiMandantJahr.Controls.Add(Me.Label9)
        Me.PanProfiMandantJahr.Controls.Add(Me.LbJahreProfi)
        Me.PanProfiMandantJahr.Controls.Add(Me.Button8)
        Me.PanProfiMandantJahr.Controls.Add(Me.Label7)
        Me.PanProfiMandantJahr.Controls.Add(Me.Label6)
        Me.PanProfiMandantJahr.Name = "PanProfiMandantJahr"
        Me.HelpProvider1.SetShowHelp(Me.PanProfiMandantJahr, CType(resources.GetObject("PanProfiMandantJahr.ShowHelp"), Boolean))
        'PfadInfo2
        Me.PfadInfo2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PfadInfo2.ForeColor = System.Drawing.Color.Yellow
        Me.PfadInfo2.Image = My.Resources.Resources._16info
        resources.ApplyResources(Me.PfadInfo2, "PfadInfo2")
        Me.PfadInfo2.Name = "PfadInfo2"
        Me.HelpProvider1.SetShowHelp(Me.PfadInfo2, CType(resources.GetObject("PfadInfo2.ShowHelp"), Boolean))
        'Label8
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        'Text5
        resources.ApplyResources(Me.Text5, "Text5")
        Me.Text5.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.Text5.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.Text5.Name = "Text5"
        Me.HelpProvider1.SetShowHelp(Me.Text5, CType(resources.GetObject("Text5.ShowHelp"), Boolean))
        Me.Text5.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        'Button4
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.Button4.Name = "Button4"
        Me.HelpProvider1.SetShowHelp(Me.Button4, CType(resources.GetObject("Button4.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button4, resources.GetString("Button4.ToolTip"))
        Me.Button4.UseVisualStyleBackColor = False
        'Button3
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Image = My.Resources.Resources.Vista_Anlegen2
        Me.Button3.Name = "Button3"
        Me.HelpProvider1.SetShowHelp(Me.Button3, CType(resources.GetObject("Button3.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button3, resources.GetString("Button3.ToolTip"))
        Me.Button3.UseVisualStyleBackColor = False
        'Button2
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Image = My.Resources.Resources.Vista_links
        Me.Button2.Name = "Button2"
        Me.HelpProvider1.SetShowHelp(Me.Button2, CType(resources.GetObject("Button2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button2, resources.GetString("Button2.ToolTip"))
        Me.Button2.UseVisualStyleBackColor = False
        'Label9
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        Me.Label9.UseCompatibleTextRendering = True
        'LbJahreProfi
        resources.ApplyResources(Me.LbJahreProfi, "LbJahreProfi")
        Me.LbJahreProfi.FormattingEnabled = True
        Me.LbJahreProfi.Name = "LbJahreProfi"
        Me.HelpProvider1.SetShowHelp(Me.LbJahreProfi, CType(resources.GetObject("LbJahreProfi.ShowHelp"), Boolean))
        'Button8
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.HelpProvider1.SetShowHelp(Me.Button8, CType(resources.GetObject("Button8.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button8, resources.GetString("Button8.ToolTip"))
        Me.Button8.UseVisualStyleBackColor = False
        'Label7
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        Me.Label7.UseCompatibleTextRendering = True
        'Label6
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        Me.Label6.UseCompatibleTextRendering = True
        'ToolTip1
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Mandanten auswählen"
        'btnOeffnen
        Me.btnOeffnen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnOeffnen, "btnOeffnen")
        Me.btnOeffnen.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnOeffnen.Name = "btnOeffnen"
        Me.HelpProvider1.SetShowHelp(Me.btnOeffnen, CType(resources.GetObject("btnOeffnen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnOeffnen, resources.GetString("btnOeffnen.ToolTip"))
        Me.btnOeffnen.UseVisualStyleBackColor = False
        'btnAnlegen
        Me.btnAnlegen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnAnlegen, "btnAnlegen")
        Me.btnAnlegen.Image = My.Resources.Resources.Vista_Anlegen2
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.HelpProvider1.SetShowHelp(Me.btnAnlegen, CType(resources.GetObject("btnAnlegen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnAnlegen, resources.GetString("btnAnlegen.ToolTip"))
        Me.btnAnlegen.UseVisualStyleBackColor = False
        'btnHeute
        Me.btnHeute.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHeute, "btnHeute")
        Me.btnHeute.Name = "btnHeute"
        Me.HelpProvider1.SetShowHelp(Me.btnHeute, CType(resources.GetObject("btnHeute.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnHeute, resources.GetString("btnHeute.ToolTip"))
        Me.btnHeute.UseVisualStyleBackColor = False
        'PanEinsteigerAssistent
        Me.PanEinsteigerAssistent.BackColor = System.Drawing.Color.Transparent
        Me.PanEinsteigerAssistent.Controls.Add(Me.PanDemoKopieren)
        Me.PanEinsteigerAssistent.Controls.Add(Me.PanFortsetzenMetro)
        Me.PanEinsteigerAssistent.Controls.Add(Me.PanAnlegenMetro)
        Me.PanEinsteigerAssistent.Controls.Add(Me.PanInfo)
        resources.ApplyResources(Me.PanEinsteigerAssistent, "PanEinsteigerAssistent")
        Me.PanEinsteigerAssistent.Name = "PanEinsteigerAssistent"
        Me.HelpProvider1.SetShowHelp(Me.PanEinsteigerAssistent, CType(resources.GetObject("PanEinsteigerAssistent.ShowHelp"), Boolean))
        'PanDemoKopieren
        Me.PanDemoKopieren.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(8, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.PanDemoKopieren.Controls.Add(Me.LblDemoText)
        Me.PanDemoKopieren.Controls.Add(Me.LblDemoTitel)
        Me.PanDemoKopieren.Controls.Add(Me.PicDemo)
        resources.ApplyResources(Me.PanDemoKopieren, "PanDemoKopieren")
        Me.PanDemoKopieren.Name = "PanDemoKopieren"
        Me.HelpProvider1.SetShowHelp(Me.PanDemoKopieren, CType(resources.GetObject("PanDemoKopieren.ShowHelp"), Boolean))
        'LblDemoText
        resources.ApplyResources(Me.LblDemoText, "LblDemoText")
        Me.LblDemoText.ForeColor = System.Drawing.Color.White
        Me.LblDemoText.Name = "LblDemoText"
        Me.HelpProvider1.SetShowHelp(Me.LblDemoText, CType(resources.GetObject("LblDemoText.ShowHelp"), Boolean))
        'LblDemoTitel
        resources.ApplyResources(Me.LblDemoTitel, "LblDemoTitel")
        Me.LblDemoTitel.ForeColor = System.Drawing.Color.Yellow
        Me.LblDemoTitel.Name = "LblDemoTitel"
        Me.HelpProvider1.SetShowHelp(Me.LblDemoTitel, CType(resources.GetObject("LblDemoTitel.ShowHelp"), Boolean))
        'PicDemo
        Me.PicDemo.Image = My.Resources.Resources.grVista_Film
        resources.ApplyResources(Me.PicDemo, "PicDemo")
        Me.PicDemo.Name = "PicDemo"
        Me.HelpProvider1.SetShowHelp(Me.PicDemo, CType(resources.GetObject("PicDemo.ShowHelp"), Boolean))
        Me.PicDemo.TabStop = False
        'PanFortsetzenMetro
        Me.PanFortsetzenMetro.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(60, Byte), Integer), CInt_Jahr_Max)
        Me.PanFortsetzenMetro.Controls.Add(Me.LblFortsetzenText)
        Me.PanFortsetzenMetro.Controls.Add(Me.LblFortsetzenTitel)
        Me.PanFortsetzenMetro.Controls.Add(Me.PicFortsetzen)
        resources.ApplyResources(Me.PanFortsetzenMetro, "PanFortsetzenMetro")
        Me.PanFortsetzenMetro.Name = "PanFortsetzenMetro"
        Me.HelpProvider1.SetShowHelp(Me.PanFortsetzenMetro, CType(resources.GetObject("PanFortsetzenMetro.ShowHelp"), Boolean))
        'LblFortsetzenText
        resources.ApplyResources(Me.LblFortsetzenText, "LblFortsetzenText")
        Me.LblFortsetzenText.ForeColor = System.Drawing.Color.White
        Me.LblFortsetzenText.Name = "LblFortsetzenText"
        Me.HelpProvider1.SetShowHelp(Me.LblFortsetzenText, CType(resources.GetObject("LblFortsetzenText.ShowHelp"), Boolean))
        'LblFortsetzenTitel
        resources.ApplyResources(Me.LblFortsetzenTitel, "LblFortsetzenTitel")
        Me.LblFortsetzenTitel.ForeColor = System.Drawing.Color.Yellow
        Me.LblFortsetzenTitel.Name = "LblFortsetzenTitel"
        Me.HelpProvider1.SetShowHelp(Me.LblFortsetzenTitel, CType(resources.GetObject("LblFortsetzenTitel.ShowHelp"), Boolean))
        'PicFortsetzen
        Me.PicFortsetzen.Image = My.Resources.Resources.Vista_Oeffnen2
        resources.ApplyResources(Me.PicFortsetzen, "PicFortsetzen")
        Me.PicFortsetzen.Name = "PicFortsetzen"
        Me.HelpProvider1.SetShowHelp(Me.PicFortsetzen, CType(resources.GetObject("PicFortsetzen.ShowHelp"), Boolean))
        Me.PicFortsetzen.TabStop = False
        'PanAnlegenMetro
        Me.PanAnlegenMetro.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PanAnlegenMetro.Controls.Add(Me.LblAnlegenText)
        Me.PanAnlegenMetro.Controls.Add(Me.LblAnlegenTitel)
        Me.PanAnlegenMetro.Controls.Add(Me.PicAnlegen)
        resources.ApplyResources(Me.PanAnlegenMetro, "PanAnlegenMetro")
        Me.PanAnlegenMetro.Name = "PanAnlegenMetro"
        Me.HelpProvider1.SetShowHelp(Me.PanAnlegenMetro, CType(resources.GetObject("PanAnlegenMetro.ShowHelp"), Boolean))
        'LblAnlegenText
        resources.ApplyResources(Me.LblAnlegenText, "LblAnlegenText")
        Me.LblAnlegenText.ForeColor = System.Drawing.Color.White
        Me.LblAnlegenText.Name = "LblAnlegenText"
        Me.HelpProvider1.SetShowHelp(Me.LblAnlegenText, CType(resources.GetObject("LblAnlegenText.ShowHelp"), Boolean))
        'LblAnlegenTitel
        resources.ApplyResources(Me.LblAnlegenTitel, "LblAnlegenTitel")
        Me.LblAnlegenTitel.ForeColor = System.Drawing.Color.Yellow
        Me.LblAnlegenTitel.Name = "LblAnlegenTitel"
        Me.HelpProvider1.SetShowHelp(Me.LblAnlegenTitel, CType(resources.GetObject("LblAnlegenTitel.ShowHelp"), Boolean))
        'PicAnlegen
        Me.PicAnlegen.Image = My.Resources.Resources.Vista_Anlegen2
        resources.ApplyResources(Me.PicAnlegen, "PicAnlegen")
        Me.PicAnlegen.Name = "PicAnlegen"
        Me.HelpProvider1.SetShowHelp(Me.PicAnlegen, CType(resources.GetObject("PicAnlegen.ShowHelp"), Boolean))
        Me.PicAnlegen.TabStop = False
        'PanInfo
        Me.PanInfo.BackColor = System.Drawing.Color.Maroon
        Me.PanInfo.Controls.Add(Me.Label16)
        Me.PanInfo.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.PanInfo, "PanInfo")
        Me.PanInfo.Name = "PanInfo"
        'Label16
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        'PictureBox1
        Me.PictureBox1.Image = My.Resources.Resources.grPersonen
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        'PanEinsteigerMandantWaehlen
        Me.PanEinsteigerMandantWaehlen.BackColor = System.Drawing.Color.Transparent
        Me.PanEinsteigerMandantWaehlen.Controls.Add(Me.LbFehlerliste)
        Me.PanEinsteigerMandantWaehlen.Controls.Add(Me.LvBenutzer)
        Me.PanEinsteigerMandantWaehlen.Controls.Add(Me.btnLoeschen)
        Me.PanEinsteigerMandantWaehlen.Controls.Add(Me.btnAendern)
        Me.PanEinsteigerMandantWaehlen.Controls.Add(Me.btnZurueck)
        Me.PanEinsteigerMandantWaehlen.Controls.Add(Me.btnWeiter)
        Me.PanEinsteigerMandantWaehlen.Controls.Add(Me.LblMandantenAuswahlInfo)
        Me.PanEinsteigerMandantWaehlen.Controls.Add(Me.PanEinsteigerBenutzeranzeige)
        resources.ApplyResources(Me.PanEinsteigerMandantWaehlen, "PanEinsteigerMandantWaehlen")
        Me.PanEinsteigerMandantWaehlen.Name = "PanEinsteigerMandantWaehlen"
        Me.HelpProvider1.SetShowHelp(Me.PanEinsteigerMandantWaehlen, CType(resources.GetObject("PanEinsteigerMandantWaehlen.ShowHelp"), Boolean))
        'LbFehlerliste
        Me.LbFehlerliste.FormattingEnabled = True
        resources.ApplyResources(Me.LbFehlerliste, "LbFehlerliste")
        Me.LbFehlerliste.Name = "LbFehlerliste"
        Me.HelpProvider1.SetShowHelp(Me.LbFehlerliste, CType(resources.GetObject("LbFehlerliste.ShowHelp"), Boolean))
        'LvBenutzer
        Me.LvBenutzer.BackColor = System.Drawing.Color.Black
        Me.LvBenutzer.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        resources.ApplyResources(Me.LvBenutzer, "LvBenutzer")
        Me.LvBenutzer.ForeColor = System.Drawing.Color.White
        Me.LvBenutzer.HideSelection = False
        Me.LvBenutzer.Name = "LvBenutzer"
        Me.LvBenutzer.UseCompatibleStateImageBehavior = False
        Me.LvBenutzer.View = System.Windows.Forms.View.Details
        'ColumnHeader1
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        'btnLoeschen
        Me.btnLoeschen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnLoeschen, "btnLoeschen")
        Me.btnLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnLoeschen, CType(resources.GetObject("btnLoeschen.ShowHelp"), Boolean))
        Me.btnLoeschen.UseVisualStyleBackColor = False
        'btnAendern
        Me.btnAendern.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnAendern, "btnAendern")
        Me.btnAendern.Image = My.Resources.Resources.btnAendern48
        Me.btnAendern.Name = "btnAendern"
        Me.HelpProvider1.SetShowHelp(Me.btnAendern, CType(resources.GetObject("btnAendern.ShowHelp"), Boolean))
        Me.btnAendern.UseVisualStyleBackColor = False
        'btnZurueck
        Me.btnZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnZurueck.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnZurueck, "btnZurueck")
        Me.btnZurueck.Name = "btnZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnZurueck, CType(resources.GetObject("btnZurueck.ShowHelp"), Boolean))
        Me.btnZurueck.UseVisualStyleBackColor = False
        'btnWeiter
        Me.btnWeiter.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnWeiter, "btnWeiter")
        Me.btnWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiter.Name = "btnWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiter, CType(resources.GetObject("btnWeiter.ShowHelp"), Boolean))
        Me.btnWeiter.UseVisualStyleBackColor = False
        'LblMandantenAuswahlInfo
        resources.ApplyResources(Me.LblMandantenAuswahlInfo, "LblMandantenAuswahlInfo")
        Me.LblMandantenAuswahlInfo.Name = "LblMandantenAuswahlInfo"
        Me.HelpProvider1.SetShowHelp(Me.LblMandantenAuswahlInfo, CType(resources.GetObject("LblMandantenAuswahlInfo.ShowHelp"), Boolean))
        'PanEinsteigerBenutzeranzeige
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.chkSQLServerintegrierteSicherheit)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.Label15)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.lblSQLServerUserPW)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.lblSQLServerUsername)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.btnServer)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.lblDatenbankName)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.Label28)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.lblDatenbankServer)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.Label26)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.lblDatenbankArt)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.Label10)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.lblAnmerkungen)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.Label17)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.lblBenutzername)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.lblPfad)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.Label14)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.PfadInfo3)
        Me.PanEinsteigerBenutzeranzeige.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.PanEinsteigerBenutzeranzeige, "PanEinsteigerBenutzeranzeige")
        Me.PanEinsteigerBenutzeranzeige.Name = "PanEinsteigerBenutzeranzeige"
        Me.HelpProvider1.SetShowHelp(Me.PanEinsteigerBenutzeranzeige, CType(resources.GetObject("PanEinsteigerBenutzeranzeige.ShowHelp"), Boolean))
        'chkSQLServerintegrierteSicherheit
        resources.ApplyResources(Me.chkSQLServerintegrierteSicherheit, "chkSQLServerintegrierteSicherheit")
        Me.chkSQLServerintegrierteSicherheit.Name = "chkSQLServerintegrierteSicherheit"
        Me.chkSQLServerintegrierteSicherheit.UseVisualStyleBackColor = True
        'Label15
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        'lblSQLServerUserPW
        resources.ApplyResources(Me.lblSQLServerUserPW, "lblSQLServerUserPW")
        Me.lblSQLServerUserPW.Name = "lblSQLServerUserPW"
        Me.HelpProvider1.SetShowHelp(Me.lblSQLServerUserPW, CType(resources.GetObject("lblSQLServerUserPW.ShowHelp"), Boolean))
        'lblSQLServerUsername
        resources.ApplyResources(Me.lblSQLServerUsername, "lblSQLServerUsername")
        Me.lblSQLServerUsername.Name = "lblSQLServerUsername"
        'btnServer
        resources.ApplyResources(Me.btnServer, "btnServer")
        Me.btnServer.BackColor = System.Drawing.Color.Transparent
        Me.btnServer.Image = My.Resources.Resources._16server16
        Me.btnServer.Name = "btnServer"
        Me.HelpProvider1.SetShowHelp(Me.btnServer, CType(resources.GetObject("btnServer.ShowHelp"), Boolean))
        Me.btnServer.UseVisualStyleBackColor = False
        'lblDatenbankName
        resources.ApplyResources(Me.lblDatenbankName, "lblDatenbankName")
        Me.lblDatenbankName.ForeColor = System.Drawing.Color.Khaki
        Me.lblDatenbankName.Name = "lblDatenbankName"
        Me.HelpProvider1.SetShowHelp(Me.lblDatenbankName, CType(resources.GetObject("lblDatenbankName.ShowHelp"), Boolean))
        'Label28
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        'lblDatenbankServer
        resources.ApplyResources(Me.lblDatenbankServer, "lblDatenbankServer")
        Me.lblDatenbankServer.ForeColor = System.Drawing.Color.Khaki
        Me.lblDatenbankServer.Name = "lblDatenbankServer"
        Me.HelpProvider1.SetShowHelp(Me.lblDatenbankServer, CType(resources.GetObject("lblDatenbankServer.ShowHelp"), Boolean))
        'Label26
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        'lblDatenbankArt
        resources.ApplyResources(Me.lblDatenbankArt, "lblDatenbankArt")
        Me.lblDatenbankArt.ForeColor = System.Drawing.Color.Khaki
        Me.lblDatenbankArt.Name = "lblDatenbankArt"
        Me.HelpProvider1.SetShowHelp(Me.lblDatenbankArt, CType(resources.GetObject("lblDatenbankArt.ShowHelp"), Boolean))
        'Label10
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        'lblAnmerkungen
        resources.ApplyResources(Me.lblAnmerkungen, "lblAnmerkungen")
        Me.lblAnmerkungen.ForeColor = System.Drawing.Color.Khaki
        Me.lblAnmerkungen.Name = "lblAnmerkungen"
        Me.HelpProvider1.SetShowHelp(Me.lblAnmerkungen, CType(resources.GetObject("lblAnmerkungen.ShowHelp"), Boolean))
        'Label17
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        'lblBenutzername
        resources.ApplyResources(Me.lblBenutzername, "lblBenutzername")
        Me.lblBenutzername.ForeColor = System.Drawing.Color.Khaki
        Me.lblBenutzername.Name = "lblBenutzername"
        Me.HelpProvider1.SetShowHelp(Me.lblBenutzername, CType(resources.GetObject("lblBenutzername.ShowHelp"), Boolean))
        'lblPfad
        resources.ApplyResources(Me.lblPfad, "lblPfad")
        Me.lblPfad.ForeColor = System.Drawing.Color.Khaki
        Me.lblPfad.Name = "lblPfad"
        Me.HelpProvider1.SetShowHelp(Me.lblPfad, CType(resources.GetObject("lblPfad.ShowHelp"), Boolean))
        'Label14
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        'PfadInfo3
        Me.PfadInfo3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PfadInfo3.ForeColor = System.Drawing.Color.Yellow
        Me.PfadInfo3.Image = My.Resources.Resources._16info
        resources.ApplyResources(Me.PfadInfo3, "PfadInfo3")
        Me.PfadInfo3.Name = "PfadInfo3"
        Me.HelpProvider1.SetShowHelp(Me.PfadInfo3, CType(resources.GetObject("PfadInfo3.ShowHelp"), Boolean))
        'Label12
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        'Label5
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        'PanProfi
        Me.PanProfi.BackColor = System.Drawing.Color.Transparent
        Me.PanProfi.Controls.Add(Me.Ribbon1)
        Me.PanProfi.Controls.Add(Me.CheckBox5)
        Me.PanProfi.Controls.Add(Me.LvProtokoll)
        Me.PanProfi.Controls.Add(Me.PanProfiMandantWaehlen)
        Me.PanProfi.Controls.Add(Me.PanProfiMandantJahr)
        resources.ApplyResources(Me.PanProfi, "PanProfi")
        Me.PanProfi.ForeColor = System.Drawing.Color.White
        Me.PanProfi.Name = "PanProfi"
        Me.HelpProvider1.SetShowHelp(Me.PanProfi, CType(resources.GetObject("PanProfi.ShowHelp"), Boolean))
        'CheckBox5
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.Name = "CheckBox5"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox5, CType(resources.GetObject("CheckBox5.ShowHelp"), Boolean))
        Me.CheckBox5.UseVisualStyleBackColor = True
        'LvProtokoll
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.ForeColor = System.Drawing.Color.White
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.HideSelection = False
        Me.LvProtokoll.Name = "LvProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.LvProtokoll, CType(resources.GetObject("LvProtokoll.ShowHelp"), Boolean))
        Me.LvProtokoll.UseCompatibleStateImageBehavior = False
        Me.LvProtokoll.View = System.Windows.Forms.View.Details
        'ChZeile
        resources.ApplyResources(Me.ChZeile, "ChZeile")
        'ChCode
        resources.ApplyResources(Me.ChCode, "ChCode")
        'ChProtokoll
        resources.ApplyResources(Me.ChProtokoll, "ChProtokoll")
        'PanEinsteiger
        Me.PanEinsteiger.BackColor = System.Drawing.Color.Transparent
        Me.PanEinsteiger.Controls.Add(Me.LblPfeilZurueck)
        Me.PanEinsteiger.Controls.Add(Me.lbFehler)
        Me.PanEinsteiger.Controls.Add(Me.btnHilfe)
        Me.PanEinsteiger.Controls.Add(Me.Label5)
        Me.PanEinsteiger.Controls.Add(Me.CbBenutzerAssistentFortgeschrittene)
        Me.PanEinsteiger.Controls.Add(Me.LbLAktivitaetenInfo)
        Me.PanEinsteiger.Controls.Add(Me.PanEinsteigerJahrWaehlen)
        Me.PanEinsteiger.Controls.Add(Me.PanEinsteigerAssistent)
        Me.PanEinsteiger.Controls.Add(Me.PanEinsteigerMandantWaehlen)
        resources.ApplyResources(Me.PanEinsteiger, "PanEinsteiger")
        Me.PanEinsteiger.Name = "PanEinsteiger"
        Me.HelpProvider1.SetShowHelp(Me.PanEinsteiger, CType(resources.GetObject("PanEinsteiger.ShowHelp"), Boolean))
        'LblPfeilZurueck
        resources.ApplyResources(Me.LblPfeilZurueck, "LblPfeilZurueck")
        Me.LblPfeilZurueck.Image = My.Resources.Resources.Vista_links
        Me.LblPfeilZurueck.Name = "LblPfeilZurueck"
        Me.HelpProvider1.SetShowHelp(Me.LblPfeilZurueck, CType(resources.GetObject("LblPfeilZurueck.ShowHelp"), Boolean))
        'lbFehler
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        'btnHilfe
        resources.ApplyResources(Me.btnHilfe, "btnHilfe")
        Me.btnHilfe.Image = My.Resources.Resources.Vista_Hilfe
        Me.btnHilfe.Name = "btnHilfe"
        Me.btnHilfe.TabStop = False
        'CbBenutzerAssistentFortgeschrittene
        resources.ApplyResources(Me.CbBenutzerAssistentFortgeschrittene, "CbBenutzerAssistentFortgeschrittene")
        Me.CbBenutzerAssistentFortgeschrittene.ForeColor = System.Drawing.Color.Gray
        Me.CbBenutzerAssistentFortgeschrittene.Name = "CbBenutzerAssistentFortgeschrittene"
        Me.HelpProvider1.SetShowHelp(Me.CbBenutzerAssistentFortgeschrittene, CType(resources.GetObject("CbBenutzerAssistentFortgeschrittene.ShowHelp"), Boolean))
        Me.CbBenutzerAssistentFortgeschrittene.UseVisualStyleBackColor = True
        'LbLAktivitaetenInfo
        resources.ApplyResources(Me.LbLAktivitaetenInfo, "LbLAktivitaetenInfo")
        Me.LbLAktivitaetenInfo.ForeColor = System.Drawing.Color.Yellow
        Me.LbLAktivitaetenInfo.Name = "LbLAktivitaetenInfo"
        Me.HelpProvider1.SetShowHelp(Me.LbLAktivitaetenInfo, CType(resources.GetObject("LbLAktivitaetenInfo.ShowHelp"), Boolean))
        'PanEinsteigerJahrWaehlen
        Me.PanEinsteigerJahrWaehlen.BackColor = System.Drawing.Color.Transparent
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.LbBuchungsjahre)
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.BtnAbbrechen)
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.Label20)
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.Label21)
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.nudJahr)
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.btnAnlegen)
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.Label22)
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.btnHeute)
        Me.PanEinsteigerJahrWaehlen.Controls.Add(Me.btnOeffnen)
        resources.ApplyResources(Me.PanEinsteigerJahrWaehlen, "PanEinsteigerJahrWaehlen")
        Me.PanEinsteigerJahrWaehlen.Name = "PanEinsteigerJahrWaehlen"
        Me.HelpProvider1.SetShowHelp(Me.PanEinsteigerJahrWaehlen, CType(resources.GetObject("PanEinsteigerJahrWaehlen.ShowHelp"), Boolean))
        'LbBuchungsjahre
        resources.ApplyResources(Me.LbBuchungsjahre, "LbBuchungsjahre")
        Me.LbBuchungsjahre.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbBuchungsjahre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbBuchungsjahre.ForeColor = System.Drawing.Color.White
        Me.LbBuchungsjahre.FormattingEnabled = True
        Me.LbBuchungsjahre.Name = "LbBuchungsjahre"
        'BtnAbbrechen
        resources.ApplyResources(Me.BtnAbbrechen, "BtnAbbrechen")
        Me.BtnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.BtnAbbrechen.Name = "BtnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.BtnAbbrechen, CType(resources.GetObject("BtnAbbrechen.ShowHelp"), Boolean))
        Me.BtnAbbrechen.UseVisualStyleBackColor = False
        'Label20
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.ForeColor = System.Drawing.Color.Yellow
        Me.Label20.Image = My.Resources.Resources._16info
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        'Label21
        Me.Label21.ForeColor = System.Drawing.Color.Khaki
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        'nudJahr
        Me.nudJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.nudJahr, "nudJahr")
        Me.nudJahr.ForeColor = System.Drawing.Color.Yellow
        Me.nudJahr.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudJahr.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudJahr.Name = "nudJahr"
        Me.HelpProvider1.SetShowHelp(Me.nudJahr, CType(resources.GetObject("nudJahr.ShowHelp"), Boolean))
        Me.nudJahr.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        'Label22
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Khaki
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        Me.Label22.UseCompatibleTextRendering = True
        'HelpProvider1
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        'NotifyIcon1
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        'Mandanten_Auswahl
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.PanEinsteiger)
        Me.Controls.Add(Me.PanProfi)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Mandanten_Auswahl"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanProfiMandantWaehlen.ResumeLayout(False)
        Me.PanProfiMandantWaehlen.PerformLayout()
        Me.PanProfiMandantInfo.ResumeLayout(False)
        Me.PanProfiMandantAnzeigen.ResumeLayout(False)
        Me.PanProfiMandantAnzeigen.PerformLayout()
        Me.PanProfiMandantJahr.ResumeLayout(False)
        Me.PanProfiMandantJahr.PerformLayout()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanEinsteigerAssistent.ResumeLayout(False)
        Me.PanDemoKopieren.ResumeLayout(False)
        Me.PanDemoKopieren.PerformLayout()
        CType(Me.PicDemo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanFortsetzenMetro.ResumeLayout(False)
        Me.PanFortsetzenMetro.PerformLayout()
        CType(Me.PicFortsetzen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanAnlegenMetro.ResumeLayout(False)
        Me.PanAnlegenMetro.PerformLayout()
        CType(Me.PicAnlegen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanInfo.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanEinsteigerMandantWaehlen.ResumeLayout(False)
        Me.PanEinsteigerBenutzeranzeige.ResumeLayout(False)
        Me.PanEinsteigerBenutzeranzeige.PerformLayout()
        Me.PanProfi.ResumeLayout(False)
        Me.PanProfi.PerformLayout()
        Me.PanEinsteiger.ResumeLayout(False)
        Me.PanEinsteiger.PerformLayout()
        CType(Me.btnHilfe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanEinsteigerJahrWaehlen.ResumeLayout(False)
        Me.PanEinsteigerJahrWaehlen.PerformLayout()
        CType(Me.nudJahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
