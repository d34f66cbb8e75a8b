<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Monatsabschluß_Übersicht
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Monatsabschluß_Übersicht))
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title6 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend7 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title7 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title5 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.lblJahresangabe = New System.Windows.Forms.Label()
        Me.LbJahre = New System.Windows.Forms.ListBox()
        Me.lblBuchungsjahr = New System.Windows.Forms.Label()
        Me.lblJahre = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ChaAufwendungen = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChaErtraege = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChaVerluste = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChaGewinne = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabMonatsabschluss = New System.Windows.Forms.TabControl()
        Me.PagUebersicht = New System.Windows.Forms.TabPage()
        Me.LvMonatsabschluss = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChDatum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChWaehrung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PagErtraege = New System.Windows.Forms.TabPage()
        Me.PagAufwendungen = New System.Windows.Forms.TabPage()
        Me.PagVerluste = New System.Windows.Forms.TabPage()
        Me.PagGewinne = New System.Windows.Forms.TabPage()
        Me.TimerUpdate_Darstellung = New System.Windows.Forms.Timer(Me.components)
        Me.PanJahre = New System.Windows.Forms.Panel()
        CType(Me.ChaAufwendungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChaErtraege, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChaVerluste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChaGewinne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMonatsabschluss.SuspendLayout()
        Me.PagUebersicht.SuspendLayout()
        Me.PagErtraege.SuspendLayout()
        Me.PagAufwendungen.SuspendLayout()
        Me.PagVerluste.SuspendLayout()
        Me.PagGewinne.SuspendLayout()
        Me.PanJahre.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblJahresangabe
        '
        resources.ApplyResources(Me.lblJahresangabe, "lblJahresangabe")
        Me.lblJahresangabe.BackColor = System.Drawing.Color.Transparent
        Me.lblJahresangabe.ForeColor = System.Drawing.Color.White
        Me.lblJahresangabe.Name = "lblJahresangabe"
        Me.HelpProvider1.SetShowHelp(Me.lblJahresangabe, CType(resources.GetObject("lblJahresangabe.ShowHelp"), Boolean))
        '
        'LbJahre
        '
        Me.LbJahre.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbJahre.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.LbJahre, "LbJahre")
        Me.LbJahre.ForeColor = System.Drawing.Color.Yellow
        Me.LbJahre.FormattingEnabled = True
        Me.LbJahre.Name = "LbJahre"
        Me.HelpProvider1.SetShowHelp(Me.LbJahre, CType(resources.GetObject("LbJahre.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'ChaAufwendungen
        '
        resources.ApplyResources(Me.ChaAufwendungen, "ChaAufwendungen")
        Me.ChaAufwendungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ChaAufwendungen.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChaAufwendungen.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChaAufwendungen.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChaAufwendungen.BorderlineWidth = 2
        Me.ChaAufwendungen.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChaAufwendungen.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea6.Area3DStyle.IsClustered = True
        ChartArea6.Area3DStyle.IsRightAngleAxes = False
        ChartArea6.Area3DStyle.PointGapDepth = 900
        ChartArea6.Area3DStyle.Rotation = 162
        ChartArea6.Area3DStyle.WallWidth = 25
        ChartArea6.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea6.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisX.MajorGrid.Enabled = False
        ChartArea6.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisX.MajorTickMark.Enabled = False
        ChartArea6.AxisX2.MajorGrid.Enabled = False
        ChartArea6.AxisX2.MajorTickMark.Enabled = False
        ChartArea6.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea6.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisY.MajorGrid.Enabled = False
        ChartArea6.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisY.MajorTickMark.Enabled = False
        ChartArea6.AxisY2.MajorGrid.Enabled = False
        ChartArea6.AxisY2.MajorTickMark.Enabled = False
        ChartArea6.BackColor = System.Drawing.Color.Transparent
        ChartArea6.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea6.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.Name = "Monat"
        ChartArea6.ShadowColor = System.Drawing.Color.Transparent
        Me.ChaAufwendungen.ChartAreas.Add(ChartArea6)
        Me.ChaAufwendungen.IsSoftShadows = False
        Legend6.BackColor = System.Drawing.Color.Transparent
        Legend6.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold)
        Legend6.IsEquallySpacedItems = True
        Legend6.IsTextAutoFit = False
        Legend6.Name = "Default"
        Me.ChaAufwendungen.Legends.Add(Legend6)
        Me.ChaAufwendungen.Name = "ChaAufwendungen"
        Series6.ChartArea = "Monat"
        Series6.Legend = "Default"
        Series6.Name = "Monat"
        Me.ChaAufwendungen.Series.Add(Series6)
        Me.HelpProvider1.SetShowHelp(Me.ChaAufwendungen, CType(resources.GetObject("ChaAufwendungen.ShowHelp"), Boolean))
        Title6.Name = "Title1"
        Me.ChaAufwendungen.Titles.Add(Title6)
        '
        'ChaErtraege
        '
        resources.ApplyResources(Me.ChaErtraege, "ChaErtraege")
        Me.ChaErtraege.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ChaErtraege.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChaErtraege.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChaErtraege.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChaErtraege.BorderlineWidth = 2
        Me.ChaErtraege.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChaErtraege.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea7.Area3DStyle.IsClustered = True
        ChartArea7.Area3DStyle.IsRightAngleAxes = False
        ChartArea7.Area3DStyle.PointGapDepth = 900
        ChartArea7.Area3DStyle.Rotation = 162
        ChartArea7.Area3DStyle.WallWidth = 25
        ChartArea7.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea7.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.AxisX.MajorGrid.Enabled = False
        ChartArea7.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.AxisX.MajorTickMark.Enabled = False
        ChartArea7.AxisX2.MajorGrid.Enabled = False
        ChartArea7.AxisX2.MajorTickMark.Enabled = False
        ChartArea7.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea7.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.AxisY.MajorGrid.Enabled = False
        ChartArea7.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.AxisY.MajorTickMark.Enabled = False
        ChartArea7.AxisY2.MajorGrid.Enabled = False
        ChartArea7.AxisY2.MajorTickMark.Enabled = False
        ChartArea7.BackColor = System.Drawing.Color.Transparent
        ChartArea7.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea7.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.Name = "Monat"
        ChartArea7.ShadowColor = System.Drawing.Color.Transparent
        Me.ChaErtraege.ChartAreas.Add(ChartArea7)
        Me.ChaErtraege.IsSoftShadows = False
        Legend7.BackColor = System.Drawing.Color.Transparent
        Legend7.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold)
        Legend7.IsEquallySpacedItems = True
        Legend7.IsTextAutoFit = False
        Legend7.Name = "Default"
        Me.ChaErtraege.Legends.Add(Legend7)
        Me.ChaErtraege.Name = "ChaErtraege"
        Series7.ChartArea = "Monat"
        Series7.Legend = "Default"
        Series7.Name = "Monat"
        Me.ChaErtraege.Series.Add(Series7)
        Me.HelpProvider1.SetShowHelp(Me.ChaErtraege, CType(resources.GetObject("ChaErtraege.ShowHelp"), Boolean))
        Title7.Name = "Title1"
        Me.ChaErtraege.Titles.Add(Title7)
        '
        'ChaVerluste
        '
        resources.ApplyResources(Me.ChaVerluste, "ChaVerluste")
        Me.ChaVerluste.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ChaVerluste.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChaVerluste.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChaVerluste.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChaVerluste.BorderlineWidth = 2
        Me.ChaVerluste.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChaVerluste.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea5.Area3DStyle.IsClustered = True
        ChartArea5.Area3DStyle.IsRightAngleAxes = False
        ChartArea5.Area3DStyle.PointGapDepth = 900
        ChartArea5.Area3DStyle.Rotation = 162
        ChartArea5.Area3DStyle.WallWidth = 25
        ChartArea5.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea5.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.AxisX.MajorGrid.Enabled = False
        ChartArea5.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.AxisX.MajorTickMark.Enabled = False
        ChartArea5.AxisX2.MajorGrid.Enabled = False
        ChartArea5.AxisX2.MajorTickMark.Enabled = False
        ChartArea5.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea5.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.AxisY.MajorGrid.Enabled = False
        ChartArea5.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.AxisY.MajorTickMark.Enabled = False
        ChartArea5.AxisY2.MajorGrid.Enabled = False
        ChartArea5.AxisY2.MajorTickMark.Enabled = False
        ChartArea5.BackColor = System.Drawing.Color.Transparent
        ChartArea5.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea5.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea5.Name = "Monat"
        ChartArea5.ShadowColor = System.Drawing.Color.Transparent
        Me.ChaVerluste.ChartAreas.Add(ChartArea5)
        Me.ChaVerluste.IsSoftShadows = False
        Legend5.BackColor = System.Drawing.Color.Transparent
        Legend5.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold)
        Legend5.IsEquallySpacedItems = True
        Legend5.IsTextAutoFit = False
        Legend5.Name = "Default"
        Me.ChaVerluste.Legends.Add(Legend5)
        Me.ChaVerluste.Name = "ChaVerluste"
        Series5.ChartArea = "Monat"
        Series5.Legend = "Default"
        Series5.Name = "Monat"
        Me.ChaVerluste.Series.Add(Series5)
        Me.HelpProvider1.SetShowHelp(Me.ChaVerluste, CType(resources.GetObject("ChaVerluste.ShowHelp"), Boolean))
        Title5.Name = "Title1"
        Me.ChaVerluste.Titles.Add(Title5)
        '
        'ChaGewinne
        '
        resources.ApplyResources(Me.ChaGewinne, "ChaGewinne")
        Me.ChaGewinne.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ChaGewinne.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChaGewinne.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChaGewinne.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChaGewinne.BorderlineWidth = 2
        Me.ChaGewinne.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChaGewinne.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea4.Area3DStyle.IsClustered = True
        ChartArea4.Area3DStyle.IsRightAngleAxes = False
        ChartArea4.Area3DStyle.PointGapDepth = 900
        ChartArea4.Area3DStyle.Rotation = 162
        ChartArea4.Area3DStyle.WallWidth = 25
        ChartArea4.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea4.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisX.MajorGrid.Enabled = False
        ChartArea4.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisX.MajorTickMark.Enabled = False
        ChartArea4.AxisX2.MajorGrid.Enabled = False
        ChartArea4.AxisX2.MajorTickMark.Enabled = False
        ChartArea4.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea4.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisY.MajorGrid.Enabled = False
        ChartArea4.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisY.MajorTickMark.Enabled = False
        ChartArea4.AxisY2.MajorGrid.Enabled = False
        ChartArea4.AxisY2.MajorTickMark.Enabled = False
        ChartArea4.BackColor = System.Drawing.Color.Transparent
        ChartArea4.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea4.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.Name = "Monat"
        ChartArea4.ShadowColor = System.Drawing.Color.Transparent
        Me.ChaGewinne.ChartAreas.Add(ChartArea4)
        Me.ChaGewinne.IsSoftShadows = False
        Legend4.BackColor = System.Drawing.Color.Transparent
        Legend4.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold)
        Legend4.IsEquallySpacedItems = True
        Legend4.IsTextAutoFit = False
        Legend4.Name = "Default"
        Me.ChaGewinne.Legends.Add(Legend4)
        Me.ChaGewinne.Name = "ChaGewinne"
        Series4.ChartArea = "Monat"
        Series4.Legend = "Default"
        Series4.Name = "Monat"
        Me.ChaGewinne.Series.Add(Series4)
        Me.HelpProvider1.SetShowHelp(Me.ChaGewinne, CType(resources.GetObject("ChaGewinne.ShowHelp"), Boolean))
        Title4.Name = "Title1"
        Me.ChaGewinne.Titles.Add(Title4)
        '
        'TabMonatsabschluss
        '
        resources.ApplyResources(Me.TabMonatsabschluss, "TabMonatsabschluss")
        Me.TabMonatsabschluss.Controls.Add(Me.PagUebersicht)
        Me.TabMonatsabschluss.Controls.Add(Me.PagErtraege)
        Me.TabMonatsabschluss.Controls.Add(Me.PagAufwendungen)
        Me.TabMonatsabschluss.Controls.Add(Me.PagVerluste)
        Me.TabMonatsabschluss.Controls.Add(Me.PagGewinne)
        Me.TabMonatsabschluss.Name = "TabMonatsabschluss"
        Me.TabMonatsabschluss.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabMonatsabschluss, CType(resources.GetObject("TabMonatsabschluss.ShowHelp"), Boolean))
        '
        'PagUebersicht
        '
        resources.ApplyResources(Me.PagUebersicht, "PagUebersicht")
        Me.PagUebersicht.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagUebersicht.Controls.Add(Me.LvMonatsabschluss)
        Me.PagUebersicht.Name = "PagUebersicht"
        Me.HelpProvider1.SetShowHelp(Me.PagUebersicht, CType(resources.GetObject("PagUebersicht.ShowHelp"), Boolean))
        '
        'LvMonatsabschluss
        '
        resources.ApplyResources(Me.LvMonatsabschluss, "LvMonatsabschluss")
        Me.LvMonatsabschluss.BackColor = System.Drawing.Color.Black
        Me.LvMonatsabschluss.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ChDatum, Me.ChWaehrung})
        Me.LvMonatsabschluss.HideSelection = False
        Me.LvMonatsabschluss.Name = "LvMonatsabschluss"
        Me.LvMonatsabschluss.UseCompatibleStateImageBehavior = False
        Me.LvMonatsabschluss.View = System.Windows.Forms.View.Details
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
        'ChDatum
        '
        resources.ApplyResources(Me.ChDatum, "ChDatum")
        '
        'ChWaehrung
        '
        resources.ApplyResources(Me.ChWaehrung, "ChWaehrung")
        '
        'PagErtraege
        '
        resources.ApplyResources(Me.PagErtraege, "PagErtraege")
        Me.PagErtraege.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagErtraege.Controls.Add(Me.ChaErtraege)
        Me.PagErtraege.Name = "PagErtraege"
        Me.HelpProvider1.SetShowHelp(Me.PagErtraege, CType(resources.GetObject("PagErtraege.ShowHelp"), Boolean))
        '
        'PagAufwendungen
        '
        Me.PagAufwendungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagAufwendungen.Controls.Add(Me.ChaAufwendungen)
        resources.ApplyResources(Me.PagAufwendungen, "PagAufwendungen")
        Me.PagAufwendungen.Name = "PagAufwendungen"
        Me.HelpProvider1.SetShowHelp(Me.PagAufwendungen, CType(resources.GetObject("PagAufwendungen.ShowHelp"), Boolean))
        '
        'PagVerluste
        '
        Me.PagVerluste.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagVerluste.Controls.Add(Me.ChaVerluste)
        resources.ApplyResources(Me.PagVerluste, "PagVerluste")
        Me.PagVerluste.Name = "PagVerluste"
        '
        'PagGewinne
        '
        Me.PagGewinne.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagGewinne.Controls.Add(Me.ChaGewinne)
        resources.ApplyResources(Me.PagGewinne, "PagGewinne")
        Me.PagGewinne.Name = "PagGewinne"
        '
        'TimerUpdate_Darstellung
        '
        Me.TimerUpdate_Darstellung.Interval = 60000
        '
        'PanJahre
        '
        resources.ApplyResources(Me.PanJahre, "PanJahre")
        Me.PanJahre.BackColor = System.Drawing.Color.Transparent
        Me.PanJahre.Controls.Add(Me.LbJahre)
        Me.PanJahre.Controls.Add(Me.lblJahre)
        Me.PanJahre.Name = "PanJahre"
        '
        'lblJahre
        '
        resources.ApplyResources(Me.lblJahre, "lblJahre")
        Me.lblJahre.Name = "lblJahre"
        '
        'lblBuchungsjahr
        '
        resources.ApplyResources(Me.lblBuchungsjahr, "lblBuchungsjahr")
        Me.lblBuchungsjahr.Name = "lblBuchungsjahr"
        '
        'Monatsabschluß_Übersicht
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.TabMonatsabschluss)
        Me.Controls.Add(Me.PanJahre)
        Me.Controls.Add(Me.lblJahresangabe)
        Me.Controls.Add(Me.lblBuchungsjahr)
        Me.Name = "Monatsabschluß_Übersicht"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ChaAufwendungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChaErtraege, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChaVerluste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChaGewinne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMonatsabschluss.ResumeLayout(False)
        Me.PagUebersicht.ResumeLayout(False)
        Me.PagErtraege.ResumeLayout(False)
        Me.PagAufwendungen.ResumeLayout(False)
        Me.PagVerluste.ResumeLayout(False)
        Me.PagGewinne.ResumeLayout(False)
        Me.PanJahre.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblJahresangabe As System.Windows.Forms.Label
    Friend WithEvents LbJahre As System.Windows.Forms.ListBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TimerUpdate_Darstellung As System.Windows.Forms.Timer
    Friend WithEvents PanJahre As System.Windows.Forms.Panel
    Public WithEvents ChaAufwendungen As System.Windows.Forms.DataVisualization.Charting.Chart
    Public WithEvents ChaErtraege As System.Windows.Forms.DataVisualization.Charting.Chart
    Public WithEvents ChaVerluste As System.Windows.Forms.DataVisualization.Charting.Chart
    Public WithEvents ChaGewinne As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents LvMonatsabschluss As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChDatum As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabMonatsabschluss As System.Windows.Forms.TabControl
    Friend WithEvents PagUebersicht As System.Windows.Forms.TabPage
    Friend WithEvents PagErtraege As System.Windows.Forms.TabPage
    Friend WithEvents PagAufwendungen As System.Windows.Forms.TabPage
    Friend WithEvents PagVerluste As System.Windows.Forms.TabPage
    Friend WithEvents PagGewinne As System.Windows.Forms.TabPage
    Friend WithEvents ChWaehrung As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblBuchungsjahr As System.Windows.Forms.Label
    Friend WithEvents lblJahre As System.Windows.Forms.Label
End Class
