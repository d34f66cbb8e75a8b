<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_Intraday_KursCharts_verwalten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Intraday_KursCharts_verwalten))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanInfos = New System.Windows.Forms.Panel()
        Me.Check5 = New System.Windows.Forms.CheckBox()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PanKurslisten = New System.Windows.Forms.Panel()
        Me.TxtGesellschaft = New System.Windows.Forms.TextBox()
        Me.BtnAktienAuswahl = New System.Windows.Forms.Button()
        Me.CboKategorien = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnZeitraumSetzen = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LbKursliste = New System.Windows.Forms.ListBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Option13 = New System.Windows.Forms.RadioButton()
        Me.Option12 = New System.Windows.Forms.RadioButton()
        Me.Option11 = New System.Windows.Forms.RadioButton()
        Me.Option10 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Option20 = New System.Windows.Forms.RadioButton()
        Me.Option21 = New System.Windows.Forms.RadioButton()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.txtWKN = New System.Windows.Forms.TextBox()
        Me.txtZeitraumTage = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RtModul = New System.Windows.Forms.RibbonTab()
        Me.RbModul = New System.Windows.Forms.RibbonPanel()
        Me.BtnBeenden = New System.Windows.Forms.RibbonButton()
        Me.RpEditieren = New System.Windows.Forms.RibbonPanel()
        Me.BtnNeu = New System.Windows.Forms.RibbonButton()
        Me.BtnHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.BtnAendern = New System.Windows.Forms.RibbonButton()
        Me.BtnLoeschen = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.RbCharts = New System.Windows.Forms.RibbonButton()
        Me.RbInfos = New System.Windows.Forms.RibbonButton()
        Me.PanInfos.SuspendLayout()
        Me.PanKurslisten.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'PanInfos
        '
        resources.ApplyResources(Me.PanInfos, "PanInfos")
        Me.PanInfos.BackColor = System.Drawing.Color.Transparent
        Me.PanInfos.Controls.Add(Me.Check5)
        Me.PanInfos.Controls.Add(Me.Check4)
        Me.PanInfos.Controls.Add(Me.Label3)
        Me.PanInfos.Controls.Add(Me.Label5)
        Me.PanInfos.Controls.Add(Me.Label4)
        Me.PanInfos.Controls.Add(Me.Label18)
        Me.PanInfos.Name = "PanInfos"
        Me.HelpProvider1.SetShowHelp(Me.PanInfos, CType(resources.GetObject("PanInfos.ShowHelp"), Boolean))
        '
        'Check5
        '
        resources.ApplyResources(Me.Check5, "Check5")
        Me.Check5.BackColor = System.Drawing.Color.Transparent
        Me.Check5.Checked = True
        Me.Check5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check5.ForeColor = System.Drawing.Color.White
        Me.Check5.Name = "Check5"
        Me.HelpProvider1.SetShowHelp(Me.Check5, CType(resources.GetObject("Check5.ShowHelp"), Boolean))
        Me.Check5.UseVisualStyleBackColor = False
        '
        'Check4
        '
        resources.ApplyResources(Me.Check4, "Check4")
        Me.Check4.BackColor = System.Drawing.Color.Transparent
        Me.Check4.Checked = True
        Me.Check4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check4.ForeColor = System.Drawing.Color.White
        Me.Check4.Name = "Check4"
        Me.HelpProvider1.SetShowHelp(Me.Check4, CType(resources.GetObject("Check4.ShowHelp"), Boolean))
        Me.Check4.UseVisualStyleBackColor = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'PanKurslisten
        '
        resources.ApplyResources(Me.PanKurslisten, "PanKurslisten")
        Me.PanKurslisten.BackColor = System.Drawing.Color.Transparent
        Me.PanKurslisten.Controls.Add(Me.TxtGesellschaft)
        Me.PanKurslisten.Controls.Add(Me.BtnAktienAuswahl)
        Me.PanKurslisten.Controls.Add(Me.CboKategorien)
        Me.PanKurslisten.Controls.Add(Me.Label8)
        Me.PanKurslisten.Controls.Add(Me.btnZeitraumSetzen)
        Me.PanKurslisten.Controls.Add(Me.Label7)
        Me.PanKurslisten.Controls.Add(Me.LbKursliste)
        Me.PanKurslisten.Controls.Add(Me.Panel4)
        Me.PanKurslisten.Controls.Add(Me.Panel3)
        Me.PanKurslisten.Controls.Add(Me.Check2)
        Me.PanKurslisten.Controls.Add(Me.Check1)
        Me.PanKurslisten.Controls.Add(Me.txtWKN)
        Me.PanKurslisten.Controls.Add(Me.txtZeitraumTage)
        Me.PanKurslisten.Controls.Add(Me.Label6)
        Me.PanKurslisten.Controls.Add(Me.Label2)
        Me.PanKurslisten.Controls.Add(Me.Label1)
        Me.PanKurslisten.Name = "PanKurslisten"
        Me.HelpProvider1.SetShowHelp(Me.PanKurslisten, CType(resources.GetObject("PanKurslisten.ShowHelp"), Boolean))
        '
        'TxtGesellschaft
        '
        resources.ApplyResources(Me.TxtGesellschaft, "TxtGesellschaft")
        Me.TxtGesellschaft.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtGesellschaft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGesellschaft.ForeColor = System.Drawing.Color.Yellow
        Me.TxtGesellschaft.Name = "TxtGesellschaft"
        Me.HelpProvider1.SetShowHelp(Me.TxtGesellschaft, CType(resources.GetObject("TxtGesellschaft.ShowHelp"), Boolean))
        '
        'BtnAktienAuswahl
        '
        resources.ApplyResources(Me.BtnAktienAuswahl, "BtnAktienAuswahl")
        Me.BtnAktienAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.BtnAktienAuswahl.Name = "BtnAktienAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.BtnAktienAuswahl, CType(resources.GetObject("BtnAktienAuswahl.ShowHelp"), Boolean))
        Me.BtnAktienAuswahl.UseVisualStyleBackColor = False
        '
        'CboKategorien
        '
        resources.ApplyResources(Me.CboKategorien, "CboKategorien")
        Me.CboKategorien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboKategorien.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboKategorien.ForeColor = System.Drawing.Color.Yellow
        Me.CboKategorien.FormattingEnabled = True
        Me.CboKategorien.Name = "CboKategorien"
        Me.HelpProvider1.SetShowHelp(Me.CboKategorien, CType(resources.GetObject("CboKategorien.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'btnZeitraumSetzen
        '
        resources.ApplyResources(Me.btnZeitraumSetzen, "btnZeitraumSetzen")
        Me.btnZeitraumSetzen.BackColor = System.Drawing.Color.Transparent
        Me.btnZeitraumSetzen.Image = My.Resources.Resources._16Replace
        Me.btnZeitraumSetzen.Name = "btnZeitraumSetzen"
        Me.HelpProvider1.SetShowHelp(Me.btnZeitraumSetzen, CType(resources.GetObject("btnZeitraumSetzen.ShowHelp"), Boolean))
        Me.btnZeitraumSetzen.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'LbKursliste
        '
        resources.ApplyResources(Me.LbKursliste, "LbKursliste")
        Me.LbKursliste.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbKursliste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbKursliste.ForeColor = System.Drawing.Color.White
        Me.LbKursliste.FormattingEnabled = True
        Me.LbKursliste.Name = "LbKursliste"
        Me.HelpProvider1.SetShowHelp(Me.LbKursliste, CType(resources.GetObject("LbKursliste.ShowHelp"), Boolean))
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.Option13)
        Me.Panel4.Controls.Add(Me.Option12)
        Me.Panel4.Controls.Add(Me.Option11)
        Me.Panel4.Controls.Add(Me.Option10)
        Me.Panel4.Name = "Panel4"
        Me.HelpProvider1.SetShowHelp(Me.Panel4, CType(resources.GetObject("Panel4.ShowHelp"), Boolean))
        '
        'Option13
        '
        resources.ApplyResources(Me.Option13, "Option13")
        Me.Option13.ForeColor = System.Drawing.Color.White
        Me.Option13.Name = "Option13"
        Me.HelpProvider1.SetShowHelp(Me.Option13, CType(resources.GetObject("Option13.ShowHelp"), Boolean))
        Me.Option13.UseVisualStyleBackColor = True
        '
        'Option12
        '
        resources.ApplyResources(Me.Option12, "Option12")
        Me.Option12.ForeColor = System.Drawing.Color.White
        Me.Option12.Name = "Option12"
        Me.HelpProvider1.SetShowHelp(Me.Option12, CType(resources.GetObject("Option12.ShowHelp"), Boolean))
        Me.Option12.UseVisualStyleBackColor = True
        '
        'Option11
        '
        resources.ApplyResources(Me.Option11, "Option11")
        Me.Option11.ForeColor = System.Drawing.Color.White
        Me.Option11.Name = "Option11"
        Me.HelpProvider1.SetShowHelp(Me.Option11, CType(resources.GetObject("Option11.ShowHelp"), Boolean))
        Me.Option11.UseVisualStyleBackColor = True
        '
        'Option10
        '
        resources.ApplyResources(Me.Option10, "Option10")
        Me.Option10.Checked = True
        Me.Option10.ForeColor = System.Drawing.Color.White
        Me.Option10.Name = "Option10"
        Me.HelpProvider1.SetShowHelp(Me.Option10, CType(resources.GetObject("Option10.ShowHelp"), Boolean))
        Me.Option10.TabStop = True
        Me.Option10.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Option20)
        Me.Panel3.Controls.Add(Me.Option21)
        Me.Panel3.Name = "Panel3"
        Me.HelpProvider1.SetShowHelp(Me.Panel3, CType(resources.GetObject("Panel3.ShowHelp"), Boolean))
        '
        'Option20
        '
        resources.ApplyResources(Me.Option20, "Option20")
        Me.Option20.Checked = True
        Me.Option20.ForeColor = System.Drawing.Color.White
        Me.Option20.Name = "Option20"
        Me.HelpProvider1.SetShowHelp(Me.Option20, CType(resources.GetObject("Option20.ShowHelp"), Boolean))
        Me.Option20.TabStop = True
        Me.Option20.UseVisualStyleBackColor = True
        '
        'Option21
        '
        resources.ApplyResources(Me.Option21, "Option21")
        Me.Option21.ForeColor = System.Drawing.Color.White
        Me.Option21.Name = "Option21"
        Me.HelpProvider1.SetShowHelp(Me.Option21, CType(resources.GetObject("Option21.ShowHelp"), Boolean))
        Me.Option21.UseVisualStyleBackColor = True
        '
        'Check2
        '
        resources.ApplyResources(Me.Check2, "Check2")
        Me.Check2.BackColor = System.Drawing.Color.Transparent
        Me.Check2.ForeColor = System.Drawing.Color.White
        Me.Check2.Name = "Check2"
        Me.HelpProvider1.SetShowHelp(Me.Check2, CType(resources.GetObject("Check2.ShowHelp"), Boolean))
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Check1
        '
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.ForeColor = System.Drawing.Color.White
        Me.Check1.Name = "Check1"
        Me.HelpProvider1.SetShowHelp(Me.Check1, CType(resources.GetObject("Check1.ShowHelp"), Boolean))
        Me.Check1.UseVisualStyleBackColor = False
        '
        'txtWKN
        '
        resources.ApplyResources(Me.txtWKN, "txtWKN")
        Me.txtWKN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtWKN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWKN.ForeColor = System.Drawing.Color.Yellow
        Me.txtWKN.Name = "txtWKN"
        Me.HelpProvider1.SetShowHelp(Me.txtWKN, CType(resources.GetObject("txtWKN.ShowHelp"), Boolean))
        '
        'txtZeitraumTage
        '
        resources.ApplyResources(Me.txtZeitraumTage, "txtZeitraumTage")
        Me.txtZeitraumTage.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZeitraumTage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZeitraumTage.ForeColor = System.Drawing.Color.Yellow
        Me.txtZeitraumTage.Name = "txtZeitraumTage"
        Me.HelpProvider1.SetShowHelp(Me.txtZeitraumTage, CType(resources.GetObject("txtZeitraumTage.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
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
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Tabs.Add(Me.RtModul)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Blue_2010
        '
        'RtModul
        '
        Me.RtModul.Panels.Add(Me.RbModul)
        Me.RtModul.Panels.Add(Me.RpEditieren)
        Me.RtModul.Panels.Add(Me.RibbonPanel1)
        resources.ApplyResources(Me.RtModul, "RtModul")
        '
        'RbModul
        '
        Me.RbModul.Items.Add(Me.BtnBeenden)
        resources.ApplyResources(Me.RbModul, "RbModul")
        '
        'BtnBeenden
        '
        Me.BtnBeenden.Image = My.Resources.Resources.btnZurueck48
        Me.BtnBeenden.SmallImage = My.Resources.Resources.btnZurueck32
        resources.ApplyResources(Me.BtnBeenden, "BtnBeenden")
        '
        'RpEditieren
        '
        Me.RpEditieren.Items.Add(Me.BtnNeu)
        Me.RpEditieren.Items.Add(Me.BtnHinzufuegen)
        Me.RpEditieren.Items.Add(Me.BtnAendern)
        Me.RpEditieren.Items.Add(Me.BtnLoeschen)
        resources.ApplyResources(Me.RpEditieren, "RpEditieren")
        '
        'BtnNeu
        '
        Me.BtnNeu.Image = My.Resources.Resources.btnNeu48
        Me.BtnNeu.SmallImage = CType(resources.GetObject("BtnNeu.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnNeu, "BtnNeu")
        '
        'BtnHinzufuegen
        '
        Me.BtnHinzufuegen.Image = My.Resources.Resources.btnHinzufuegen48
        Me.BtnHinzufuegen.SmallImage = CType(resources.GetObject("BtnHinzufuegen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnHinzufuegen, "BtnHinzufuegen")
        '
        'BtnAendern
        '
        Me.BtnAendern.Image = My.Resources.Resources.btnAendern48
        Me.BtnAendern.SmallImage = CType(resources.GetObject("BtnAendern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnAendern, "BtnAendern")
        '
        'BtnLoeschen
        '
        Me.BtnLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.BtnLoeschen.SmallImage = My.Resources.Resources.btnLoeschen321
        resources.ApplyResources(Me.BtnLoeschen, "BtnLoeschen")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RbCharts)
        Me.RibbonPanel1.Items.Add(Me.RbInfos)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'RbCharts
        '
        Me.RbCharts.Image = My.Resources.Resources.grGrafik2
        Me.RbCharts.SmallImage = CType(resources.GetObject("RbCharts.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbCharts, "RbCharts")
        '
        'RbInfos
        '
        Me.RbInfos.Image = My.Resources.Resources.btnAdministrator48
        Me.RbInfos.SmallImage = CType(resources.GetObject("RbInfos.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbInfos, "RbInfos")
        '
        'Aktien_Intraday_KursCharts_verwalten
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanKurslisten)
        Me.Controls.Add(Me.PanInfos)
        Me.Name = "Aktien_Intraday_KursCharts_verwalten"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.PanInfos.ResumeLayout(False)
        Me.PanInfos.PerformLayout()
        Me.PanKurslisten.ResumeLayout(False)
        Me.PanKurslisten.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PanInfos As System.Windows.Forms.Panel
    Friend WithEvents Check5 As System.Windows.Forms.CheckBox
    Friend WithEvents Check4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PanKurslisten As System.Windows.Forms.Panel
    Friend WithEvents txtZeitraumTage As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LbKursliste As System.Windows.Forms.ListBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Option13 As System.Windows.Forms.RadioButton
    Friend WithEvents Option12 As System.Windows.Forms.RadioButton
    Friend WithEvents Option11 As System.Windows.Forms.RadioButton
    Friend WithEvents Option10 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Option20 As System.Windows.Forms.RadioButton
    Friend WithEvents Option21 As System.Windows.Forms.RadioButton
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtWKN As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnZeitraumSetzen As System.Windows.Forms.Button
    Friend WithEvents CboKategorien As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtGesellschaft As System.Windows.Forms.TextBox
    Friend WithEvents BtnAktienAuswahl As Button
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RtModul As RibbonTab
    Friend WithEvents RbModul As RibbonPanel
    Friend WithEvents BtnBeenden As RibbonButton
    Friend WithEvents RpEditieren As RibbonPanel
    Friend WithEvents BtnNeu As RibbonButton
    Friend WithEvents BtnHinzufuegen As RibbonButton
    Friend WithEvents BtnAendern As RibbonButton
    Friend WithEvents BtnLoeschen As RibbonButton
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents RbCharts As RibbonButton
    Friend WithEvents RbInfos As RibbonButton
End Class
