<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Aktien_Depot_Daueraufträge
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Depot_Daueraufträge))
        Me.Image3 = New System.Windows.Forms.Button()
        Me.Image4 = New System.Windows.Forms.Button()
        Me.Image5 = New System.Windows.Forms.Button()
        Me.Image2 = New System.Windows.Forms.Button()
        Me.Image6 = New System.Windows.Forms.Button()
        Me.LbDauerauftraege = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtStueckzahl = New System.Windows.Forms.TextBox()
        Me.TxtSumme = New System.Windows.Forms.TextBox()
        Me.TxtBezeichnung = New System.Windows.Forms.TextBox()
        Me.TxtProvision = New System.Windows.Forms.TextBox()
        Me.TxtGebuehren = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtCourtage = New System.Windows.Forms.TextBox()
        Me.TxtClearing = New System.Windows.Forms.TextBox()
        Me.CboWährung = New System.Windows.Forms.ComboBox()
        Me.CboRhytmus = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TxtAktie = New System.Windows.Forms.TextBox()
        Me.BtnAktienAuswahl = New System.Windows.Forms.Button()
        Me.DtpDatum = New System.Windows.Forms.DateTimePicker()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.BtnNeu = New System.Windows.Forms.RibbonButton()
        Me.BtnHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.BtnAendern = New System.Windows.Forms.RibbonButton()
        Me.BtnLoeschen = New System.Windows.Forms.RibbonButton()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Image3
        '
        Me.Image3.BackColor = System.Drawing.Color.Transparent
        Me.Image3.Image = My.Resources.Resources._16hinzufuegen
        resources.ApplyResources(Me.Image3, "Image3")
        Me.Image3.Name = "Image3"
        Me.HelpProvider1.SetShowHelp(Me.Image3, CType(resources.GetObject("Image3.ShowHelp"), Boolean))
        Me.Image3.UseVisualStyleBackColor = False
        '
        'Image4
        '
        Me.Image4.BackColor = System.Drawing.Color.Transparent
        Me.Image4.Image = My.Resources.Resources._16aendern
        resources.ApplyResources(Me.Image4, "Image4")
        Me.Image4.Name = "Image4"
        Me.HelpProvider1.SetShowHelp(Me.Image4, CType(resources.GetObject("Image4.ShowHelp"), Boolean))
        Me.Image4.UseVisualStyleBackColor = False
        '
        'Image5
        '
        Me.Image5.BackColor = System.Drawing.Color.Transparent
        Me.Image5.Image = My.Resources.Resources._16loeschen
        resources.ApplyResources(Me.Image5, "Image5")
        Me.Image5.Name = "Image5"
        Me.HelpProvider1.SetShowHelp(Me.Image5, CType(resources.GetObject("Image5.ShowHelp"), Boolean))
        Me.Image5.UseVisualStyleBackColor = False
        '
        'Image2
        '
        Me.Image2.BackColor = System.Drawing.Color.Transparent
        Me.Image2.Image = My.Resources.Resources._16exit
        resources.ApplyResources(Me.Image2, "Image2")
        Me.Image2.Name = "Image2"
        Me.HelpProvider1.SetShowHelp(Me.Image2, CType(resources.GetObject("Image2.ShowHelp"), Boolean))
        Me.Image2.UseVisualStyleBackColor = False
        '
        'Image6
        '
        Me.Image6.BackColor = System.Drawing.Color.Transparent
        Me.Image6.Image = My.Resources.Resources._16neu2
        resources.ApplyResources(Me.Image6, "Image6")
        Me.Image6.Name = "Image6"
        Me.HelpProvider1.SetShowHelp(Me.Image6, CType(resources.GetObject("Image6.ShowHelp"), Boolean))
        Me.Image6.UseVisualStyleBackColor = False
        '
        'LbDauerauftraege
        '
        resources.ApplyResources(Me.LbDauerauftraege, "LbDauerauftraege")
        Me.LbDauerauftraege.BackColor = System.Drawing.Color.Black
        Me.LbDauerauftraege.ForeColor = System.Drawing.Color.White
        Me.LbDauerauftraege.FormattingEnabled = True
        Me.LbDauerauftraege.Name = "LbDauerauftraege"
        Me.HelpProvider1.SetShowHelp(Me.LbDauerauftraege, CType(resources.GetObject("LbDauerauftraege.ShowHelp"), Boolean))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Aqua
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Aqua
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Aqua
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Aqua
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Aqua
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Aqua
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Aqua
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Aqua
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'TxtStueckzahl
        '
        Me.TxtStueckzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStueckzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStueckzahl, "TxtStueckzahl")
        Me.TxtStueckzahl.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStueckzahl.Name = "TxtStueckzahl"
        Me.HelpProvider1.SetShowHelp(Me.TxtStueckzahl, CType(resources.GetObject("TxtStueckzahl.ShowHelp"), Boolean))
        '
        'TxtSumme
        '
        Me.TxtSumme.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtSumme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSumme, "TxtSumme")
        Me.TxtSumme.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSumme.Name = "TxtSumme"
        Me.HelpProvider1.SetShowHelp(Me.TxtSumme, CType(resources.GetObject("TxtSumme.ShowHelp"), Boolean))
        '
        'TxtBezeichnung
        '
        Me.TxtBezeichnung.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtBezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBezeichnung, "TxtBezeichnung")
        Me.TxtBezeichnung.Name = "TxtBezeichnung"
        Me.HelpProvider1.SetShowHelp(Me.TxtBezeichnung, CType(resources.GetObject("TxtBezeichnung.ShowHelp"), Boolean))
        Me.TxtBezeichnung.Tag = "Suchen"
        '
        'TxtProvision
        '
        Me.TxtProvision.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtProvision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtProvision, "TxtProvision")
        Me.TxtProvision.ForeColor = System.Drawing.Color.Yellow
        Me.TxtProvision.Name = "TxtProvision"
        Me.HelpProvider1.SetShowHelp(Me.TxtProvision, CType(resources.GetObject("TxtProvision.ShowHelp"), Boolean))
        '
        'TxtGebuehren
        '
        Me.TxtGebuehren.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtGebuehren.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtGebuehren, "TxtGebuehren")
        Me.TxtGebuehren.ForeColor = System.Drawing.Color.Yellow
        Me.TxtGebuehren.Name = "TxtGebuehren"
        Me.HelpProvider1.SetShowHelp(Me.TxtGebuehren, CType(resources.GetObject("TxtGebuehren.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Aqua
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Aqua
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'TxtCourtage
        '
        Me.TxtCourtage.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtCourtage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtCourtage, "TxtCourtage")
        Me.TxtCourtage.ForeColor = System.Drawing.Color.Yellow
        Me.TxtCourtage.Name = "TxtCourtage"
        Me.HelpProvider1.SetShowHelp(Me.TxtCourtage, CType(resources.GetObject("TxtCourtage.ShowHelp"), Boolean))
        '
        'TxtClearing
        '
        Me.TxtClearing.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtClearing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtClearing, "TxtClearing")
        Me.TxtClearing.ForeColor = System.Drawing.Color.Yellow
        Me.TxtClearing.Name = "TxtClearing"
        Me.HelpProvider1.SetShowHelp(Me.TxtClearing, CType(resources.GetObject("TxtClearing.ShowHelp"), Boolean))
        '
        'CboWährung
        '
        Me.CboWährung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboWährung, "CboWährung")
        Me.CboWährung.ForeColor = System.Drawing.Color.Yellow
        Me.CboWährung.FormattingEnabled = True
        Me.CboWährung.Name = "CboWährung"
        Me.HelpProvider1.SetShowHelp(Me.CboWährung, CType(resources.GetObject("CboWährung.ShowHelp"), Boolean))
        '
        'CboRhytmus
        '
        Me.CboRhytmus.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboRhytmus, "CboRhytmus")
        Me.CboRhytmus.ForeColor = System.Drawing.Color.Yellow
        Me.CboRhytmus.FormattingEnabled = True
        Me.CboRhytmus.Name = "CboRhytmus"
        Me.HelpProvider1.SetShowHelp(Me.CboRhytmus, CType(resources.GetObject("CboRhytmus.ShowHelp"), Boolean))
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LvProtokoll)
        Me.Panel1.Controls.Add(Me.TxtAktie)
        Me.Panel1.Controls.Add(Me.BtnAktienAuswahl)
        Me.Panel1.Controls.Add(Me.DtpDatum)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CboRhytmus)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.CboWährung)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtClearing)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TxtCourtage)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.TxtGebuehren)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TxtProvision)
        Me.Panel1.Controls.Add(Me.TxtBezeichnung)
        Me.Panel1.Controls.Add(Me.TxtStueckzahl)
        Me.Panel1.Controls.Add(Me.TxtSumme)
        Me.Panel1.ForeColor = System.Drawing.Color.Aqua
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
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
        'TxtAktie
        '
        Me.TxtAktie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAktie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAktie, "TxtAktie")
        Me.TxtAktie.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAktie.Name = "TxtAktie"
        Me.HelpProvider1.SetShowHelp(Me.TxtAktie, CType(resources.GetObject("TxtAktie.ShowHelp"), Boolean))
        '
        'BtnAktienAuswahl
        '
        Me.BtnAktienAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.BtnAktienAuswahl.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.BtnAktienAuswahl, "BtnAktienAuswahl")
        Me.BtnAktienAuswahl.Name = "BtnAktienAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.BtnAktienAuswahl, CType(resources.GetObject("BtnAktienAuswahl.ShowHelp"), Boolean))
        Me.BtnAktienAuswahl.UseVisualStyleBackColor = False
        '
        'DtpDatum
        '
        resources.ApplyResources(Me.DtpDatum, "DtpDatum")
        Me.DtpDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDatum.Name = "DtpDatum"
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
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Blue_2010
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnModul)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = CType(resources.GetObject("BtnModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.BtnNeu)
        Me.RibbonPanel2.Items.Add(Me.BtnHinzufuegen)
        Me.RibbonPanel2.Items.Add(Me.BtnAendern)
        Me.RibbonPanel2.Items.Add(Me.BtnLoeschen)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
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
        Me.BtnLoeschen.SmallImage = CType(resources.GetObject("BtnLoeschen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnLoeschen, "BtnLoeschen")
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'Aktien_Depot_Daueraufträge
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lbFehler)
        Me.Controls.Add(Me.LbDauerauftraege)
        Me.Controls.Add(Me.Image6)
        Me.Controls.Add(Me.Image3)
        Me.Controls.Add(Me.Image4)
        Me.Controls.Add(Me.Image5)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aktien_Depot_Daueraufträge"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Image3 As Button
    Friend WithEvents Image4 As Button
    Friend WithEvents Image5 As Button
    Friend WithEvents Image2 As Button
    Friend WithEvents Image6 As Button
    Friend WithEvents LbDauerauftraege As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TxtStueckzahl As TextBox
    Friend WithEvents TxtSumme As TextBox
    Friend WithEvents TxtBezeichnung As TextBox
    Friend WithEvents TxtProvision As TextBox
    Friend WithEvents TxtGebuehren As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TxtCourtage As TextBox
    Friend WithEvents TxtClearing As TextBox
    Friend WithEvents CboWährung As ComboBox
    Friend WithEvents CboRhytmus As ComboBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbFehler As ListBox
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents BtnModul As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents BtnNeu As RibbonButton
    Friend WithEvents BtnHinzufuegen As RibbonButton
    Friend WithEvents BtnAendern As RibbonButton
    Friend WithEvents BtnLoeschen As RibbonButton
    Friend WithEvents DtpDatum As DateTimePicker
    Friend WithEvents BtnAktienAuswahl As Button
    Friend WithEvents TxtAktie As TextBox
    Friend WithEvents LvProtokoll As ListView
    Friend WithEvents ChZeile As ColumnHeader
    Friend WithEvents ChCode As ColumnHeader
    Friend WithEvents ChProtokoll As ColumnHeader
End Class
