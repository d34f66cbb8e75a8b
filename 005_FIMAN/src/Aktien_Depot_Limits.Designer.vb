<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_Depot_Limits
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Depot_Limits))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.tcAuflistungen = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanAuflistung = New System.Windows.Forms.Panel()
        Me.LvAktien = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.LblFehler = New System.Windows.Forms.Label()
        Me.BtnKursverwaltung = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.LvZusammenfassung = New System.Windows.Forms.ListView()
        Me.ChBezeichnung = New System.Windows.Forms.ColumnHeader()
        Me.ChAnzahl = New System.Windows.Forms.ColumnHeader()
        Me.ChKurswert = New System.Windows.Forms.ColumnHeader()
        Me.ChSummeKauf = New System.Windows.Forms.ColumnHeader()
        Me.ChSummeVerkauf = New System.Windows.Forms.ColumnHeader()
        Me.ChGewinnVerlust = New System.Windows.Forms.ColumnHeader()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LvLimits = New System.Windows.Forms.ListView()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chaDepotuebersicht = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = New System.Windows.Forms.ColumnHeader()
        Me.ChCode = New System.Windows.Forms.ColumnHeader()
        Me.ChProtokoll = New System.Windows.Forms.ColumnHeader()
        Me.ChAnteil = New System.Windows.Forms.ColumnHeader()
        Me.tcAuflistungen.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanAuflistung.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.chaDepotuebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcAuflistungen
        '
        Me.tcAuflistungen.Controls.Add(Me.TabPage1)
        Me.tcAuflistungen.Controls.Add(Me.TabPage2)
        Me.tcAuflistungen.Controls.Add(Me.TabPage3)
        resources.ApplyResources(Me.tcAuflistungen, "tcAuflistungen")
        Me.tcAuflistungen.Name = "tcAuflistungen"
        Me.tcAuflistungen.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.tcAuflistungen, CType(resources.GetObject("tcAuflistungen.ShowHelp"), Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.DimGray
        Me.TabPage1.Controls.Add(Me.PanAuflistung)
        Me.TabPage1.Controls.Add(Me.LvZusammenfassung)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'PanAuflistung
        '
        resources.ApplyResources(Me.PanAuflistung, "PanAuflistung")
        Me.PanAuflistung.Controls.Add(Me.LvAktien)
        Me.PanAuflistung.Controls.Add(Me.lbFehler)
        Me.PanAuflistung.Controls.Add(Me.LblFehler)
        Me.PanAuflistung.Controls.Add(Me.BtnKursverwaltung)
        Me.PanAuflistung.Controls.Add(Me.BtnOK)
        Me.PanAuflistung.Name = "PanAuflistung"
        '
        'LvAktien
        '
        resources.ApplyResources(Me.LvAktien, "LvAktien")
        Me.LvAktien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAktien.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.LvAktien.HideSelection = False
        Me.LvAktien.Name = "LvAktien"
        Me.LvAktien.UseCompatibleStateImageBehavior = False
        Me.LvAktien.View = System.Windows.Forms.View.Details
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
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'ColumnHeader15
        '
        resources.ApplyResources(Me.ColumnHeader15, "ColumnHeader15")
        '
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        Me.HelpProvider1.SetShowHelp(Me.lbFehler, CType(resources.GetObject("lbFehler.ShowHelp"), Boolean))
        '
        'LblFehler
        '
        resources.ApplyResources(Me.LblFehler, "LblFehler")
        Me.LblFehler.BackColor = System.Drawing.Color.Transparent
        Me.LblFehler.Name = "LblFehler"
        '
        'BtnKursverwaltung
        '
        resources.ApplyResources(Me.BtnKursverwaltung, "BtnKursverwaltung")
        Me.BtnKursverwaltung.BackColor = System.Drawing.Color.Transparent
        Me.BtnKursverwaltung.Image = My.Resources.Resources.grKurse
        Me.BtnKursverwaltung.Name = "BtnKursverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.BtnKursverwaltung, CType(resources.GetObject("BtnKursverwaltung.ShowHelp"), Boolean))
        Me.BtnKursverwaltung.UseVisualStyleBackColor = False
        '
        'BtnOK
        '
        resources.ApplyResources(Me.BtnOK, "BtnOK")
        Me.BtnOK.BackColor = System.Drawing.Color.Transparent
        Me.BtnOK.Image = My.Resources.Resources.I_OK
        Me.BtnOK.Name = "BtnOK"
        Me.HelpProvider1.SetShowHelp(Me.BtnOK, CType(resources.GetObject("BtnOK.ShowHelp"), Boolean))
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'LvZusammenfassung
        '
        resources.ApplyResources(Me.LvZusammenfassung, "LvZusammenfassung")
        Me.LvZusammenfassung.BackColor = System.Drawing.Color.Black
        Me.LvZusammenfassung.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChBezeichnung, Me.ChAnzahl, Me.ChKurswert, Me.ChSummeKauf, Me.ChSummeVerkauf, Me.ChGewinnVerlust, Me.ChAnteil})
        Me.LvZusammenfassung.HideSelection = False
        Me.LvZusammenfassung.Name = "LvZusammenfassung"
        Me.LvZusammenfassung.UseCompatibleStateImageBehavior = False
        Me.LvZusammenfassung.View = System.Windows.Forms.View.Details
        '
        'ChBezeichnung
        '
        resources.ApplyResources(Me.ChBezeichnung, "ChBezeichnung")
        '
        'ChAnzahl
        '
        resources.ApplyResources(Me.ChAnzahl, "ChAnzahl")
        '
        'ChKurswert
        '
        resources.ApplyResources(Me.ChKurswert, "ChKurswert")
        '
        'ChSummeKauf
        '
        resources.ApplyResources(Me.ChSummeKauf, "ChSummeKauf")
        '
        'ChSummeVerkauf
        '
        resources.ApplyResources(Me.ChSummeVerkauf, "ChSummeVerkauf")
        '
        'ChGewinnVerlust
        '
        resources.ApplyResources(Me.ChGewinnVerlust, "ChGewinnVerlust")
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.DimGray
        Me.TabPage2.Controls.Add(Me.LvLimits)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        '
        'LvLimits
        '
        Me.LvLimits.BackColor = System.Drawing.Color.Black
        Me.LvLimits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29})
        resources.ApplyResources(Me.LvLimits, "LvLimits")
        Me.LvLimits.HideSelection = False
        Me.LvLimits.Name = "LvLimits"
        Me.LvLimits.UseCompatibleStateImageBehavior = False
        Me.LvLimits.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader25
        '
        resources.ApplyResources(Me.ColumnHeader25, "ColumnHeader25")
        '
        'ColumnHeader26
        '
        resources.ApplyResources(Me.ColumnHeader26, "ColumnHeader26")
        '
        'ColumnHeader27
        '
        resources.ApplyResources(Me.ColumnHeader27, "ColumnHeader27")
        '
        'ColumnHeader28
        '
        resources.ApplyResources(Me.ColumnHeader28, "ColumnHeader28")
        '
        'ColumnHeader29
        '
        resources.ApplyResources(Me.ColumnHeader29, "ColumnHeader29")
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.DimGray
        Me.TabPage3.Controls.Add(Me.chaDepotuebersicht)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
        '
        'chaDepotuebersicht
        '
        Me.chaDepotuebersicht.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.chaDepotuebersicht.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.chaDepotuebersicht.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.chaDepotuebersicht.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chaDepotuebersicht.BorderlineWidth = 2
        Me.chaDepotuebersicht.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.chaDepotuebersicht.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea1.Area3DStyle.IsClustered = True
        ChartArea1.Area3DStyle.IsRightAngleAxes = False
        ChartArea1.Area3DStyle.PointGapDepth = 900
        ChartArea1.Area3DStyle.Rotation = 162
        ChartArea1.Area3DStyle.WallWidth = 25
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea1.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.MajorTickMark.Enabled = False
        ChartArea1.AxisX2.MajorGrid.Enabled = False
        ChartArea1.AxisX2.MajorTickMark.Enabled = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea1.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.Enabled = False
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.MajorTickMark.Enabled = False
        ChartArea1.AxisY2.MajorGrid.Enabled = False
        ChartArea1.AxisY2.MajorTickMark.Enabled = False
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea1.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.Name = "Area1"
        ChartArea1.ShadowColor = System.Drawing.Color.Transparent
        Me.chaDepotuebersicht.ChartAreas.Add(ChartArea1)
        resources.ApplyResources(Me.chaDepotuebersicht, "chaDepotuebersicht")
        Me.chaDepotuebersicht.IsSoftShadows = False
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.DockedToChartArea = "Area1"
        Legend1.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold)
        Legend1.ForeColor = System.Drawing.Color.White
        Legend1.HeaderSeparatorColor = System.Drawing.Color.WhiteSmoke
        Legend1.IsEquallySpacedItems = True
        Legend1.IsTextAutoFit = False
        Legend1.ItemColumnSeparatorColor = System.Drawing.Color.Gainsboro
        Legend1.Name = "Default"
        Legend1.TitleForeColor = System.Drawing.Color.White
        Legend1.TitleSeparatorColor = System.Drawing.Color.White
        Me.chaDepotuebersicht.Legends.Add(Legend1)
        Me.chaDepotuebersicht.Name = "chaDepotuebersicht"
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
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
        'ChAnteil
        '
        resources.ApplyResources(Me.ChAnteil, "ChAnteil")
        '
        'Aktien_Depot_Limits
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.LvProtokoll)
        Me.Controls.Add(Me.tcAuflistungen)
        Me.Name = "Aktien_Depot_Limits"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.tcAuflistungen.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanAuflistung.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.chaDepotuebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcAuflistungen As System.Windows.Forms.TabControl
    Friend WithEvents LblFehler As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Public WithEvents chaDepotuebersicht As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents PanAuflistung As System.Windows.Forms.Panel
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnKursverwaltung As System.Windows.Forms.Button
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents LvAktien As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LvZusammenfassung As System.Windows.Forms.ListView
    Friend WithEvents ChBezeichnung As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChAnzahl As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChKurswert As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChSummeKauf As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChSummeVerkauf As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChGewinnVerlust As System.Windows.Forms.ColumnHeader
    Friend WithEvents LvLimits As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChAnteil As System.Windows.Forms.ColumnHeader

End Class
