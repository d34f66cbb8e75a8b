<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Grafik_Bilanzverhältnisse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Grafik_Bilanzverhältnisse))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title5 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title6 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ChBilanz = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChGuV = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChAktiv = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChPassiv = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChErtraege = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChAufwendungen = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.ChBilanz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChGuV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChAktiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPassiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChErtraege, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChAufwendungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.DimGray
        Me.TabPage1.Controls.Add(Me.ChBilanz)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ChGuV)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ChAktiv)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ChPassiv)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.HelpProvider1.SetShowHelp(Me.TabPage4, CType(resources.GetObject("TabPage4.ShowHelp"), Boolean))
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ChErtraege)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.HelpProvider1.SetShowHelp(Me.TabPage5, CType(resources.GetObject("TabPage5.ShowHelp"), Boolean))
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ChAufwendungen)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        Me.HelpProvider1.SetShowHelp(Me.TabPage6, CType(resources.GetObject("TabPage6.ShowHelp"), Boolean))
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'ChBilanz
        '
        Me.ChBilanz.BackColor = System.Drawing.Color.Black
        Me.ChBilanz.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChBilanz.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChBilanz.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChBilanz.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChBilanz.BorderlineWidth = 2
        Me.ChBilanz.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChBilanz.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea1.Area3DStyle.Inclination = 15
        ChartArea1.Area3DStyle.IsClustered = True
        ChartArea1.Area3DStyle.IsRightAngleAxes = False
        ChartArea1.Area3DStyle.Perspective = 10
        ChartArea1.Area3DStyle.Rotation = 10
        ChartArea1.Area3DStyle.WallWidth = 0
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea1.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea1.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea1.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea1.AxisY2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea1.BackColor = System.Drawing.Color.Black
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea1.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.CursorX.IsUserEnabled = True
        ChartArea1.CursorX.IsUserSelectionEnabled = True
        ChartArea1.CursorY.IsUserEnabled = True
        ChartArea1.CursorY.IsUserSelectionEnabled = True
        ChartArea1.Name = "Kurs"
        ChartArea1.ShadowColor = System.Drawing.Color.Transparent
        Me.ChBilanz.ChartAreas.Add(ChartArea1)
        resources.ApplyResources(Me.ChBilanz, "ChBilanz")
        Legend1.Alignment = System.Drawing.StringAlignment.Far
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.DockedToChartArea = "Kurs"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.ForeColor = System.Drawing.Color.Yellow
        Legend1.HeaderSeparatorColor = System.Drawing.Color.Red
        Legend1.IsDockedInsideChartArea = False
        Legend1.IsTextAutoFit = False
        Legend1.ItemColumnSeparatorColor = System.Drawing.Color.Red
        Legend1.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend1.Name = "Legende"
        Legend1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend1.TitleSeparatorColor = System.Drawing.Color.Silver
        Me.ChBilanz.Legends.Add(Legend1)
        Me.ChBilanz.Name = "ChBilanz"
        Series1.ChartArea = "Kurs"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series1.LabelForeColor = System.Drawing.Color.White
        Series1.Legend = "Legende"
        Series1.Name = "Bilanz"
        Series1.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series1.YValuesPerPoint = 4
        Me.ChBilanz.Series.Add(Series1)
        Me.HelpProvider1.SetShowHelp(Me.ChBilanz, CType(resources.GetObject("ChBilanz.ShowHelp"), Boolean))
        Title1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title1.Name = "Title1"
        Title1.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title1.ShadowOffset = 3
        Me.ChBilanz.Titles.Add(Title1)
        '
        'ChGuV
        '
        Me.ChGuV.BackColor = System.Drawing.Color.Black
        Me.ChGuV.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChGuV.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChGuV.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChGuV.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChGuV.BorderlineWidth = 2
        Me.ChGuV.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChGuV.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea2.Area3DStyle.Inclination = 15
        ChartArea2.Area3DStyle.IsClustered = True
        ChartArea2.Area3DStyle.IsRightAngleAxes = False
        ChartArea2.Area3DStyle.Perspective = 10
        ChartArea2.Area3DStyle.Rotation = 10
        ChartArea2.Area3DStyle.WallWidth = 0
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea2.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea2.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea2.AxisX2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.IsStartedFromZero = False
        ChartArea2.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea2.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea2.AxisY2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea2.BackColor = System.Drawing.Color.Black
        ChartArea2.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea2.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.CursorX.IsUserEnabled = True
        ChartArea2.CursorX.IsUserSelectionEnabled = True
        ChartArea2.CursorY.IsUserEnabled = True
        ChartArea2.CursorY.IsUserSelectionEnabled = True
        ChartArea2.Name = "Kurs"
        ChartArea2.ShadowColor = System.Drawing.Color.Transparent
        Me.ChGuV.ChartAreas.Add(ChartArea2)
        resources.ApplyResources(Me.ChGuV, "ChGuV")
        Legend2.Alignment = System.Drawing.StringAlignment.Far
        Legend2.BackColor = System.Drawing.Color.Transparent
        Legend2.DockedToChartArea = "Kurs"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend2.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.ForeColor = System.Drawing.Color.Yellow
        Legend2.HeaderSeparatorColor = System.Drawing.Color.Red
        Legend2.IsDockedInsideChartArea = False
        Legend2.IsTextAutoFit = False
        Legend2.ItemColumnSeparatorColor = System.Drawing.Color.Red
        Legend2.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend2.Name = "Legende"
        Legend2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend2.TitleSeparatorColor = System.Drawing.Color.Silver
        Me.ChGuV.Legends.Add(Legend2)
        Me.ChGuV.Name = "ChGuV"
        Series2.ChartArea = "Kurs"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series2.LabelForeColor = System.Drawing.Color.White
        Series2.Legend = "Legende"
        Series2.Name = "Bilanz"
        Series2.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.YValuesPerPoint = 4
        Me.ChGuV.Series.Add(Series2)
        Me.HelpProvider1.SetShowHelp(Me.ChGuV, CType(resources.GetObject("ChGuV.ShowHelp"), Boolean))
        Title2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title2.Name = "Title1"
        Title2.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title2.ShadowOffset = 3
        Me.ChGuV.Titles.Add(Title2)
        '
        'ChAktiv
        '
        Me.ChAktiv.BackColor = System.Drawing.Color.Black
        Me.ChAktiv.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChAktiv.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChAktiv.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChAktiv.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChAktiv.BorderlineWidth = 2
        Me.ChAktiv.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChAktiv.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea3.Area3DStyle.Inclination = 15
        ChartArea3.Area3DStyle.IsClustered = True
        ChartArea3.Area3DStyle.IsRightAngleAxes = False
        ChartArea3.Area3DStyle.Perspective = 10
        ChartArea3.Area3DStyle.Rotation = 10
        ChartArea3.Area3DStyle.WallWidth = 0
        ChartArea3.AxisX.IsLabelAutoFit = False
        ChartArea3.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea3.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea3.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea3.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea3.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea3.AxisX2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea3.AxisY.IsLabelAutoFit = False
        ChartArea3.AxisY.IsStartedFromZero = False
        ChartArea3.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea3.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea3.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea3.AxisY2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea3.BackColor = System.Drawing.Color.Black
        ChartArea3.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea3.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea3.CursorX.IsUserEnabled = True
        ChartArea3.CursorX.IsUserSelectionEnabled = True
        ChartArea3.CursorY.IsUserEnabled = True
        ChartArea3.CursorY.IsUserSelectionEnabled = True
        ChartArea3.Name = "Kurs"
        ChartArea3.ShadowColor = System.Drawing.Color.Transparent
        Me.ChAktiv.ChartAreas.Add(ChartArea3)
        resources.ApplyResources(Me.ChAktiv, "ChAktiv")
        Legend3.Alignment = System.Drawing.StringAlignment.Far
        Legend3.BackColor = System.Drawing.Color.Transparent
        Legend3.DockedToChartArea = "Kurs"
        Legend3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend3.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend3.ForeColor = System.Drawing.Color.Yellow
        Legend3.HeaderSeparatorColor = System.Drawing.Color.Red
        Legend3.IsDockedInsideChartArea = False
        Legend3.IsTextAutoFit = False
        Legend3.ItemColumnSeparatorColor = System.Drawing.Color.Red
        Legend3.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend3.Name = "Legende"
        Legend3.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend3.TitleSeparatorColor = System.Drawing.Color.Silver
        Me.ChAktiv.Legends.Add(Legend3)
        Me.ChAktiv.Name = "ChAktiv"
        Series3.ChartArea = "Kurs"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series3.LabelForeColor = System.Drawing.Color.White
        Series3.Legend = "Legende"
        Series3.Name = "Bilanz"
        Series3.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series3.YValuesPerPoint = 4
        Me.ChAktiv.Series.Add(Series3)
        Me.HelpProvider1.SetShowHelp(Me.ChAktiv, CType(resources.GetObject("ChAktiv.ShowHelp"), Boolean))
        Title3.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title3.Name = "Title1"
        Title3.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title3.ShadowOffset = 3
        Me.ChAktiv.Titles.Add(Title3)
        '
        'ChPassiv
        '
        Me.ChPassiv.BackColor = System.Drawing.Color.Black
        Me.ChPassiv.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChPassiv.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChPassiv.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChPassiv.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChPassiv.BorderlineWidth = 2
        Me.ChPassiv.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChPassiv.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea4.Area3DStyle.Inclination = 15
        ChartArea4.Area3DStyle.IsClustered = True
        ChartArea4.Area3DStyle.IsRightAngleAxes = False
        ChartArea4.Area3DStyle.Perspective = 10
        ChartArea4.Area3DStyle.Rotation = 10
        ChartArea4.Area3DStyle.WallWidth = 0
        ChartArea4.AxisX.IsLabelAutoFit = False
        ChartArea4.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea4.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea4.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea4.AxisX2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea4.AxisY.IsLabelAutoFit = False
        ChartArea4.AxisY.IsStartedFromZero = False
        ChartArea4.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea4.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea4.AxisY2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea4.BackColor = System.Drawing.Color.Black
        ChartArea4.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea4.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea4.CursorX.IsUserEnabled = True
        ChartArea4.CursorX.IsUserSelectionEnabled = True
        ChartArea4.CursorY.IsUserEnabled = True
        ChartArea4.CursorY.IsUserSelectionEnabled = True
        ChartArea4.Name = "Kurs"
        ChartArea4.ShadowColor = System.Drawing.Color.Transparent
        Me.ChPassiv.ChartAreas.Add(ChartArea4)
        resources.ApplyResources(Me.ChPassiv, "ChPassiv")
        Legend4.Alignment = System.Drawing.StringAlignment.Far
        Legend4.BackColor = System.Drawing.Color.Transparent
        Legend4.DockedToChartArea = "Kurs"
        Legend4.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend4.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend4.ForeColor = System.Drawing.Color.Yellow
        Legend4.HeaderSeparatorColor = System.Drawing.Color.Red
        Legend4.IsDockedInsideChartArea = False
        Legend4.IsTextAutoFit = False
        Legend4.ItemColumnSeparatorColor = System.Drawing.Color.Red
        Legend4.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend4.Name = "Legende"
        Legend4.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend4.TitleSeparatorColor = System.Drawing.Color.Silver
        Me.ChPassiv.Legends.Add(Legend4)
        Me.ChPassiv.Name = "ChPassiv"
        Series4.ChartArea = "Kurs"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series4.LabelForeColor = System.Drawing.Color.White
        Series4.Legend = "Legende"
        Series4.Name = "Bilanz"
        Series4.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series4.YValuesPerPoint = 4
        Me.ChPassiv.Series.Add(Series4)
        Me.HelpProvider1.SetShowHelp(Me.ChPassiv, CType(resources.GetObject("ChPassiv.ShowHelp"), Boolean))
        Title4.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title4.Name = "Title1"
        Title4.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title4.ShadowOffset = 3
        Me.ChPassiv.Titles.Add(Title4)
        '
        'ChErtraege
        '
        Me.ChErtraege.BackColor = System.Drawing.Color.Black
        Me.ChErtraege.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChErtraege.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChErtraege.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChErtraege.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChErtraege.BorderlineWidth = 2
        Me.ChErtraege.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChErtraege.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea5.Area3DStyle.Inclination = 15
        ChartArea5.Area3DStyle.IsClustered = True
        ChartArea5.Area3DStyle.IsRightAngleAxes = False
        ChartArea5.Area3DStyle.Perspective = 10
        ChartArea5.Area3DStyle.Rotation = 10
        ChartArea5.Area3DStyle.WallWidth = 0
        ChartArea5.AxisX.IsLabelAutoFit = False
        ChartArea5.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea5.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea5.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea5.AxisX2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea5.AxisY.IsLabelAutoFit = False
        ChartArea5.AxisY.IsStartedFromZero = False
        ChartArea5.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea5.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea5.AxisY2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea5.BackColor = System.Drawing.Color.Black
        ChartArea5.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea5.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea5.CursorX.IsUserEnabled = True
        ChartArea5.CursorX.IsUserSelectionEnabled = True
        ChartArea5.CursorY.IsUserEnabled = True
        ChartArea5.CursorY.IsUserSelectionEnabled = True
        ChartArea5.Name = "Kurs"
        ChartArea5.ShadowColor = System.Drawing.Color.Transparent
        Me.ChErtraege.ChartAreas.Add(ChartArea5)
        resources.ApplyResources(Me.ChErtraege, "ChErtraege")
        Legend5.Alignment = System.Drawing.StringAlignment.Far
        Legend5.BackColor = System.Drawing.Color.Transparent
        Legend5.DockedToChartArea = "Kurs"
        Legend5.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend5.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend5.ForeColor = System.Drawing.Color.Yellow
        Legend5.HeaderSeparatorColor = System.Drawing.Color.Red
        Legend5.IsDockedInsideChartArea = False
        Legend5.IsTextAutoFit = False
        Legend5.ItemColumnSeparatorColor = System.Drawing.Color.Red
        Legend5.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend5.Name = "Legende"
        Legend5.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend5.TitleSeparatorColor = System.Drawing.Color.Silver
        Me.ChErtraege.Legends.Add(Legend5)
        Me.ChErtraege.Name = "ChErtraege"
        Series5.ChartArea = "Kurs"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series5.LabelForeColor = System.Drawing.Color.White
        Series5.Legend = "Legende"
        Series5.Name = "Bilanz"
        Series5.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series5.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series5.YValuesPerPoint = 4
        Me.ChErtraege.Series.Add(Series5)
        Me.HelpProvider1.SetShowHelp(Me.ChErtraege, CType(resources.GetObject("ChErtraege.ShowHelp"), Boolean))
        Title5.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title5.Name = "Title1"
        Title5.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title5.ShadowOffset = 3
        Me.ChErtraege.Titles.Add(Title5)
        '
        'ChAufwendungen
        '
        Me.ChAufwendungen.BackColor = System.Drawing.Color.Black
        Me.ChAufwendungen.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChAufwendungen.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChAufwendungen.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChAufwendungen.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChAufwendungen.BorderlineWidth = 2
        Me.ChAufwendungen.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChAufwendungen.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea6.Area3DStyle.Inclination = 15
        ChartArea6.Area3DStyle.IsClustered = True
        ChartArea6.Area3DStyle.IsRightAngleAxes = False
        ChartArea6.Area3DStyle.Perspective = 10
        ChartArea6.Area3DStyle.Rotation = 10
        ChartArea6.Area3DStyle.WallWidth = 0
        ChartArea6.AxisX.IsLabelAutoFit = False
        ChartArea6.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea6.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea6.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea6.AxisX2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea6.AxisY.IsLabelAutoFit = False
        ChartArea6.AxisY.IsStartedFromZero = False
        ChartArea6.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea6.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea6.AxisY2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea6.BackColor = System.Drawing.Color.Black
        ChartArea6.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea6.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea6.CursorX.IsUserEnabled = True
        ChartArea6.CursorX.IsUserSelectionEnabled = True
        ChartArea6.CursorY.IsUserEnabled = True
        ChartArea6.CursorY.IsUserSelectionEnabled = True
        ChartArea6.Name = "Kurs"
        ChartArea6.ShadowColor = System.Drawing.Color.Transparent
        Me.ChAufwendungen.ChartAreas.Add(ChartArea6)
        resources.ApplyResources(Me.ChAufwendungen, "ChAufwendungen")
        Legend6.Alignment = System.Drawing.StringAlignment.Far
        Legend6.BackColor = System.Drawing.Color.Transparent
        Legend6.DockedToChartArea = "Kurs"
        Legend6.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend6.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend6.ForeColor = System.Drawing.Color.Yellow
        Legend6.HeaderSeparatorColor = System.Drawing.Color.Red
        Legend6.IsDockedInsideChartArea = False
        Legend6.IsTextAutoFit = False
        Legend6.ItemColumnSeparatorColor = System.Drawing.Color.Red
        Legend6.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend6.Name = "Legende"
        Legend6.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend6.TitleSeparatorColor = System.Drawing.Color.Silver
        Me.ChAufwendungen.Legends.Add(Legend6)
        Me.ChAufwendungen.Name = "ChAufwendungen"
        Series6.ChartArea = "Kurs"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series6.LabelForeColor = System.Drawing.Color.White
        Series6.Legend = "Legende"
        Series6.Name = "Bilanz"
        Series6.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series6.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series6.YValuesPerPoint = 4
        Me.ChAufwendungen.Series.Add(Series6)
        Me.HelpProvider1.SetShowHelp(Me.ChAufwendungen, CType(resources.GetObject("ChAufwendungen.ShowHelp"), Boolean))
        Title6.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title6.Name = "Title1"
        Title6.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title6.ShadowOffset = 3
        Me.ChAufwendungen.Titles.Add(Title6)
        '
        'Grafik_Bilanzverhältnisse
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Grafik_Bilanzverhältnisse"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.ChBilanz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChGuV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChAktiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPassiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChErtraege, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChAufwendungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents ChBilanz As DataVisualization.Charting.Chart
    Friend WithEvents ChGuV As DataVisualization.Charting.Chart
    Friend WithEvents ChAktiv As DataVisualization.Charting.Chart
    Friend WithEvents ChPassiv As DataVisualization.Charting.Chart
    Friend WithEvents ChErtraege As DataVisualization.Charting.Chart
    Friend WithEvents ChAufwendungen As DataVisualization.Charting.Chart
End Class
