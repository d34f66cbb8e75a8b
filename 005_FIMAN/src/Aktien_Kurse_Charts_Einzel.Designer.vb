<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_Kurse_Charts_Einzel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Kurse_Charts_Einzel))
        Dim ChartArea14 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea15 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series14 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.DTPicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DTPicker4 = New System.Windows.Forms.DateTimePicker()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.AktieName = New System.Windows.Forms.Label()
        Me.AktieNummer = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.RbExit = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RbLinienchart = New System.Windows.Forms.RibbonButton()
        Me.RbStock = New System.Windows.Forms.RibbonButton()
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator()
        Me.RbCandleStick = New System.Windows.Forms.RibbonButton()
        Me.RbErrorBar = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.RbAktualisieren = New System.Windows.Forms.RibbonButton()
        Me.CbWaehrung = New System.Windows.Forms.ComboBox()
        Me.CbMittelwert = New System.Windows.Forms.ComboBox()
        Me.CbZeitraum = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpZeitraumVon = New System.Windows.Forms.DateTimePicker()
        Me.dtpZeitraumBis = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTPicker3
        '
        Me.DTPicker3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker3.Location = New System.Drawing.Point(276, 12)
        Me.DTPicker3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DTPicker3.Name = "DTPicker3"
        Me.DTPicker3.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.DTPicker3, True)
        Me.DTPicker3.Size = New System.Drawing.Size(130, 26)
        Me.DTPicker3.TabIndex = 45
        '
        'DTPicker4
        '
        Me.DTPicker4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker4.Location = New System.Drawing.Point(276, 49)
        Me.DTPicker4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DTPicker4.Name = "DTPicker4"
        Me.DTPicker4.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.DTPicker4, True)
        Me.DTPicker4.Size = New System.Drawing.Size(130, 26)
        Me.DTPicker4.TabIndex = 46
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(228, 15)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.Label64, True)
        Me.Label64.Size = New System.Drawing.Size(34, 20)
        Me.Label64.TabIndex = 47
        Me.Label64.Text = "von"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(228, 49)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.Label65, True)
        Me.Label65.Size = New System.Drawing.Size(29, 20)
        Me.Label65.TabIndex = 48
        Me.Label65.Text = "bis"
        '
        'Combo2
        '
        Me.Combo2.FormattingEnabled = True
        Me.Combo2.Location = New System.Drawing.Point(888, 12)
        Me.Combo2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Combo2.Name = "Combo2"
        Me.HelpProvider1.SetShowHelp(Me.Combo2, True)
        Me.Combo2.Size = New System.Drawing.Size(250, 28)
        Me.Combo2.TabIndex = 49
        Me.Combo2.Visible = False
        '
        'AktieName
        '
        Me.AktieName.AutoSize = True
        Me.AktieName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AktieName.Location = New System.Drawing.Point(1164, 6)
        Me.AktieName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.AktieName.Name = "AktieName"
        Me.HelpProvider1.SetShowHelp(Me.AktieName, True)
        Me.AktieName.Size = New System.Drawing.Size(51, 20)
        Me.AktieName.TabIndex = 51
        Me.AktieName.Text = "Name"
        Me.AktieName.Visible = False
        '
        'AktieNummer
        '
        Me.AktieNummer.AutoSize = True
        Me.AktieNummer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AktieNummer.Location = New System.Drawing.Point(1164, 31)
        Me.AktieNummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.AktieNummer.Name = "AktieNummer"
        Me.HelpProvider1.SetShowHelp(Me.AktieNummer, True)
        Me.AktieNummer.Size = New System.Drawing.Size(69, 20)
        Me.AktieNummer.TabIndex = 52
        Me.AktieNummer.Text = "Nummer"
        Me.AktieNummer.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Ribbon1)
        Me.Panel1.Controls.Add(Me.CbWaehrung)
        Me.Panel1.Controls.Add(Me.CbMittelwert)
        Me.Panel1.Controls.Add(Me.CbZeitraum)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dtpZeitraumVon)
        Me.Panel1.Controls.Add(Me.dtpZeitraumBis)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Chart1)
        Me.Panel1.Controls.Add(Me.AktieName)
        Me.Panel1.Controls.Add(Me.DTPicker3)
        Me.Panel1.Controls.Add(Me.DTPicker4)
        Me.Panel1.Controls.Add(Me.AktieNummer)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.Combo2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, True)
        Me.Panel1.Size = New System.Drawing.Size(1510, 776)
        Me.Panel1.TabIndex = 83
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        Me.Ribbon1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = New System.Drawing.Size(527, 447)
        Me.Ribbon1.OrbDropDown.TabIndex = 0
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Size = New System.Drawing.Size(1510, 150)
        Me.Ribbon1.TabIndex = 99
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.Text = "Ribbon1"
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel3)
        Me.RibbonTab1.Text = "Profichart"
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RbExit)
        Me.RibbonPanel1.Text = "Modul"
        '
        'RbExit
        '
        Me.RbExit.Image = My.Resources.Resources.btnZurueck48
        Me.RbExit.SmallImage = CType(resources.GetObject("RbExit.SmallImage"), System.Drawing.Image)
        Me.RbExit.Text = "beenden"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RbLinienchart)
        Me.RibbonPanel2.Items.Add(Me.RbStock)
        Me.RibbonPanel2.Items.Add(Me.RibbonSeparator1)
        Me.RibbonPanel2.Items.Add(Me.RbCandleStick)
        Me.RibbonPanel2.Items.Add(Me.RbErrorBar)
        Me.RibbonPanel2.Text = "Chartauswahl"
        '
        'RbLinienchart
        '
        Me.RbLinienchart.Image = My.Resources.Resources._16karrow_forward
        Me.RbLinienchart.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbLinienchart.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbLinienchart.SmallImage = My.Resources.Resources._16karrow_forward
        Me.RbLinienchart.Text = "Linienchart"
        '
        'RbStock
        '
        Me.RbStock.Image = My.Resources.Resources._16karrow_forward
        Me.RbStock.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbStock.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbStock.SmallImage = My.Resources.Resources._16karrow_forward
        Me.RbStock.Text = "Stock"
        '
        'RibbonSeparator1
        '
        '
        'RbCandleStick
        '
        Me.RbCandleStick.Image = My.Resources.Resources._16karrow_forward
        Me.RbCandleStick.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbCandleStick.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbCandleStick.SmallImage = My.Resources.Resources._16karrow_forward
        Me.RbCandleStick.Text = "CandleStick"
        '
        'RbErrorBar
        '
        Me.RbErrorBar.Image = My.Resources.Resources._16karrow_forward
        Me.RbErrorBar.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbErrorBar.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbErrorBar.SmallImage = My.Resources.Resources._16karrow_forward
        Me.RbErrorBar.Text = "ErrorBar"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.RbAktualisieren)
        Me.RibbonPanel3.Text = "Aktualisieren"
        '
        'RbAktualisieren
        '
        Me.RbAktualisieren.Image = My.Resources.Resources.btnRefresh48
        Me.RbAktualisieren.SmallImage = My.Resources.Resources._16refresh
        '
        'CbWaehrung
        '
        Me.CbWaehrung.FormattingEnabled = True
        Me.CbWaehrung.Location = New System.Drawing.Point(527, 226)
        Me.CbWaehrung.Name = "CbWaehrung"
        Me.CbWaehrung.Size = New System.Drawing.Size(121, 28)
        Me.CbWaehrung.TabIndex = 98
        '
        'CbMittelwert
        '
        Me.CbMittelwert.FormattingEnabled = True
        Me.CbMittelwert.Location = New System.Drawing.Point(304, 226)
        Me.CbMittelwert.Name = "CbMittelwert"
        Me.CbMittelwert.Size = New System.Drawing.Size(130, 28)
        Me.CbMittelwert.TabIndex = 97
        '
        'CbZeitraum
        '
        Me.CbZeitraum.FormattingEnabled = True
        Me.CbZeitraum.Location = New System.Drawing.Point(83, 226)
        Me.CbZeitraum.Name = "CbZeitraum"
        Me.CbZeitraum.Size = New System.Drawing.Size(130, 28)
        Me.CbZeitraum.TabIndex = 96
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(446, 234)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(74, 20)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "Währung"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(220, 234)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(77, 20)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = "Mittelwert"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(4, 234)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(72, 20)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "Zeitraum"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(4, 198)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(34, 20)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "von"
        '
        'dtpZeitraumVon
        '
        Me.dtpZeitraumVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpZeitraumVon.Location = New System.Drawing.Point(83, 192)
        Me.dtpZeitraumVon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtpZeitraumVon.Name = "dtpZeitraumVon"
        Me.HelpProvider1.SetShowHelp(Me.dtpZeitraumVon, True)
        Me.dtpZeitraumVon.Size = New System.Drawing.Size(130, 26)
        Me.dtpZeitraumVon.TabIndex = 86
        '
        'dtpZeitraumBis
        '
        Me.dtpZeitraumBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpZeitraumBis.Location = New System.Drawing.Point(304, 192)
        Me.dtpZeitraumBis.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtpZeitraumBis.Name = "dtpZeitraumBis"
        Me.HelpProvider1.SetShowHelp(Me.dtpZeitraumBis, True)
        Me.dtpZeitraumBis.Size = New System.Drawing.Size(130, 26)
        Me.dtpZeitraumBis.TabIndex = 87
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(270, 198)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(29, 20)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "bis"
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Chart1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.Chart1.BackSecondaryColor = System.Drawing.Color.White
        Me.Chart1.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Chart1.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.Chart1.BorderlineWidth = 2
        Me.Chart1.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea14.Area3DStyle.Inclination = 15
        ChartArea14.Area3DStyle.IsClustered = True
        ChartArea14.Area3DStyle.IsRightAngleAxes = False
        ChartArea14.Area3DStyle.Perspective = 10
        ChartArea14.Area3DStyle.Rotation = 10
        ChartArea14.Area3DStyle.WallWidth = 0
        ChartArea14.AxisX.IsLabelAutoFit = False
        ChartArea14.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea14.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea14.AxisY.IsLabelAutoFit = False
        ChartArea14.AxisY.IsStartedFromZero = False
        ChartArea14.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea14.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(228, Byte), Integer))
        ChartArea14.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea14.BackSecondaryColor = System.Drawing.Color.White
        ChartArea14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea14.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea14.CursorX.IsUserEnabled = True
        ChartArea14.CursorX.IsUserSelectionEnabled = True
        ChartArea14.CursorY.IsUserEnabled = True
        ChartArea14.CursorY.IsUserSelectionEnabled = True
        ChartArea14.Name = "Kurs"
        ChartArea14.Position.Auto = False
        ChartArea14.Position.Height = 62.0!
        ChartArea14.Position.Width = 92.0!
        ChartArea14.Position.X = 1.0!
        ChartArea14.Position.Y = 10.0!
        ChartArea14.ShadowColor = System.Drawing.Color.Transparent
        ChartArea15.AlignWithChartArea = "Kurs"
        ChartArea15.Area3DStyle.Inclination = 15
        ChartArea15.Area3DStyle.IsClustered = True
        ChartArea15.Area3DStyle.IsRightAngleAxes = False
        ChartArea15.Area3DStyle.Perspective = 10
        ChartArea15.Area3DStyle.Rotation = 10
        ChartArea15.Area3DStyle.WallWidth = 0
        ChartArea15.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(228, Byte), Integer))
        ChartArea15.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea15.BackSecondaryColor = System.Drawing.Color.White
        ChartArea15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea15.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea15.Name = "Umsatz"
        ChartArea15.Position.Auto = False
        ChartArea15.Position.Height = 25.0!
        ChartArea15.Position.Width = 92.0!
        ChartArea15.Position.X = 1.0!
        ChartArea15.Position.Y = 71.0!
        ChartArea15.ShadowColor = System.Drawing.Color.Transparent
        Me.Chart1.ChartAreas.Add(ChartArea14)
        Me.Chart1.ChartAreas.Add(ChartArea15)
        Legend2.Alignment = System.Drawing.StringAlignment.Far
        Legend2.BackColor = System.Drawing.Color.Transparent
        Legend2.DockedToChartArea = "Kurs"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Legend2.IsDockedInsideChartArea = False
        Legend2.IsTextAutoFit = False
        Legend2.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend2.Name = "Legende"
        Me.Chart1.Legends.Add(Legend2)
        Me.Chart1.Location = New System.Drawing.Point(4, 273)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Chart1.Name = "Chart1"
        Series12.ChartArea = "Kurs"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Stock
        Series12.IsVisibleInLegend = False
        Series12.Legend = "Legende"
        Series12.Name = "Kurs"
        Series12.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series12.YValuesPerPoint = 4
        Series13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Series13.ChartArea = "Umsatz"
        Series13.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(10, Byte), Integer))
        Series13.IsVisibleInLegend = False
        Series13.Legend = "Legende"
        Series13.Name = "Umsatz"
        Series13.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series14.ChartArea = "Kurs"
        Series14.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series14.IsVisibleInLegend = False
        Series14.Legend = "Legende"
        Series14.Name = "30Tage"
        Series14.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series14.YValuesPerPoint = 4
        Me.Chart1.Series.Add(Series12)
        Me.Chart1.Series.Add(Series13)
        Me.Chart1.Series.Add(Series14)
        Me.Chart1.Size = New System.Drawing.Size(1506, 497)
        Me.Chart1.TabIndex = 85
        Me.Chart1.Text = "Chart"
        Title2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title2.Name = "Title1"
        Title2.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title2.ShadowOffset = 3
        Me.Chart1.Titles.Add(Title2)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(509, 198)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(409, 20)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Bitte Zeitraum wählen und dann Aktualisieren auswählen"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "FIMAN.chm"
        '
        'AktienKurse_Charts_Einzel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1508, 814)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "AktienKurse_Charts_Einzel"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Chart"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DTPicker3 As DateTimePicker
    Friend WithEvents DTPicker4 As DateTimePicker
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Combo2 As ComboBox
    Friend WithEvents AktieName As Label
    Friend WithEvents AktieNummer As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents Label2 As Label
    Friend WithEvents dtpZeitraumVon As DateTimePicker
    Friend WithEvents dtpZeitraumBis As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents RbExit As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents RbLinienchart As RibbonButton
    Friend WithEvents RbStock As RibbonButton
    Friend WithEvents RibbonSeparator1 As RibbonSeparator
    Friend WithEvents RbCandleStick As RibbonButton
    Friend WithEvents RbErrorBar As RibbonButton
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents CbWaehrung As ComboBox
    Friend WithEvents CbMittelwert As ComboBox
    Friend WithEvents CbZeitraum As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents RbAktualisieren As RibbonButton
End Class
