<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Statistik_Grafik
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Statistik_Grafik))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnMonatsstatistik = New System.Windows.Forms.Button()
        Me.BtnJahresstatistik = New System.Windows.Forms.Button()
        Me.bezeichnung7 = New System.Windows.Forms.Label()
        Me.Bezeichnung8 = New System.Windows.Forms.Label()
        Me.bezeichnung10 = New System.Windows.Forms.Label()
        Me.bezeichnung11 = New System.Windows.Forms.Label()
        Me.Bezeichnung15 = New System.Windows.Forms.Label()
        Me.Bezeichnung5 = New System.Windows.Forms.GroupBox()
        Me.LvKontoliste = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PanKonten = New System.Windows.Forms.Panel()
        Me.PanChart = New System.Windows.Forms.Panel()
        Me.TlpChart = New System.Windows.Forms.TableLayoutPanel()
        Me.SuchenTextBox = New System.Windows.Forms.TextBox()
        Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
        Me.LblSuchen = New System.Windows.Forms.Label()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Bezeichnung5.SuspendLayout()
        CType(Me.ChChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanKonten.SuspendLayout()
        Me.PanChart.SuspendLayout()
        Me.TlpChart.SuspendLayout()
        Me.SuspendLayout()
        '
        'Image3
        '
        Me.Image3.BackColor = System.Drawing.Color.Transparent
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(12, 25)
        Me.Image3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(78, 101)
        Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Image3.TabIndex = 0
        Me.Image3.TabStop = False
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.Font = New System.Drawing.Font("Times New Roman", 22.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Location = New System.Drawing.Point(252, 37)
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(178, 51)
        Me.lblTitel.TabIndex = 1
        Me.lblTitel.Text = "Statistik"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(254, 111)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 49)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Lassen Sie sich die Entwicklungen eines Kontos grafisch darstellen ..."
        '
        'BtnMonatsstatistik
        '
        Me.BtnMonatsstatistik.BackColor = System.Drawing.Color.Transparent
        Me.BtnMonatsstatistik.Enabled = False
        Me.BtnMonatsstatistik.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnMonatsstatistik.Location = New System.Drawing.Point(7, 252)
        Me.BtnMonatsstatistik.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnMonatsstatistik.Name = "BtnMonatsstatistik"
        Me.BtnMonatsstatistik.Size = New System.Drawing.Size(252, 49)
        Me.BtnMonatsstatistik.TabIndex = 3
        Me.BtnMonatsstatistik.Text = "Monatsstatistik"
        Me.BtnMonatsstatistik.UseVisualStyleBackColor = False
        '
        'BtnJahresstatistik
        '
        Me.BtnJahresstatistik.BackColor = System.Drawing.Color.Transparent
        Me.BtnJahresstatistik.Enabled = False
        Me.BtnJahresstatistik.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnJahresstatistik.Location = New System.Drawing.Point(8, 306)
        Me.BtnJahresstatistik.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnJahresstatistik.Name = "BtnJahresstatistik"
        Me.BtnJahresstatistik.Size = New System.Drawing.Size(252, 49)
        Me.BtnJahresstatistik.TabIndex = 4
        Me.BtnJahresstatistik.Text = "Jahrestatistik"
        Me.BtnJahresstatistik.UseVisualStyleBackColor = False
        '
        'bezeichnung7
        '
        Me.bezeichnung7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bezeichnung7.Location = New System.Drawing.Point(12, 25)
        Me.bezeichnung7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.bezeichnung7.Name = "bezeichnung7"
        Me.bezeichnung7.Size = New System.Drawing.Size(240, 49)
        Me.bezeichnung7.TabIndex = 8
        Me.bezeichnung7.Text = "?"
        '
        'Bezeichnung8
        '
        Me.Bezeichnung8.AutoSize = True
        Me.Bezeichnung8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bezeichnung8.Location = New System.Drawing.Point(12, 74)
        Me.Bezeichnung8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bezeichnung8.Name = "Bezeichnung8"
        Me.Bezeichnung8.Size = New System.Drawing.Size(119, 20)
        Me.Bezeichnung8.TabIndex = 9
        Me.Bezeichnung8.Text = "Summen S/H"
        '
        'bezeichnung10
        '
        Me.bezeichnung10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bezeichnung10.Location = New System.Drawing.Point(12, 98)
        Me.bezeichnung10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.bezeichnung10.Name = "bezeichnung10"
        Me.bezeichnung10.Size = New System.Drawing.Size(120, 35)
        Me.bezeichnung10.TabIndex = 11
        Me.bezeichnung10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bezeichnung11
        '
        Me.bezeichnung11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bezeichnung11.Location = New System.Drawing.Point(132, 98)
        Me.bezeichnung11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.bezeichnung11.Name = "bezeichnung11"
        Me.bezeichnung11.Size = New System.Drawing.Size(120, 35)
        Me.bezeichnung11.TabIndex = 12
        Me.bezeichnung11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Bezeichnung15
        '
        Me.Bezeichnung15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bezeichnung15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bezeichnung15.Location = New System.Drawing.Point(12, 138)
        Me.Bezeichnung15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bezeichnung15.Name = "Bezeichnung15"
        Me.Bezeichnung15.Size = New System.Drawing.Size(234, 36)
        Me.Bezeichnung15.TabIndex = 45
        '
        'Bezeichnung5
        '
        Me.Bezeichnung5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Bezeichnung5.Controls.Add(Me.Bezeichnung15)
        Me.Bezeichnung5.Controls.Add(Me.bezeichnung7)
        Me.Bezeichnung5.Controls.Add(Me.Bezeichnung8)
        Me.Bezeichnung5.Controls.Add(Me.bezeichnung10)
        Me.Bezeichnung5.Controls.Add(Me.bezeichnung11)
        Me.Bezeichnung5.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung5.Location = New System.Drawing.Point(4, 66)
        Me.Bezeichnung5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bezeichnung5.Name = "Bezeichnung5"
        Me.Bezeichnung5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Bezeichnung5.Size = New System.Drawing.Size(258, 180)
        Me.Bezeichnung5.TabIndex = 46
        Me.Bezeichnung5.TabStop = False
        Me.Bezeichnung5.Text = "Kontenbezeichnung"
        '
        'LvKontoliste
        '
        Me.LvKontoliste.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvKontoliste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvKontoliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvKontoliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LvKontoliste.ForeColor = System.Drawing.Color.Yellow
        Me.LvKontoliste.FullRowSelect = True
        Me.LvKontoliste.HideSelection = False
        Me.LvKontoliste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LvKontoliste.Location = New System.Drawing.Point(8, 362)
        Me.LvKontoliste.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LvKontoliste.Name = "LvKontoliste"
        Me.LvKontoliste.Size = New System.Drawing.Size(251, 680)
        Me.LvKontoliste.TabIndex = 47
        Me.LvKontoliste.UseCompatibleStateImageBehavior = False
        Me.LvKontoliste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nummer"
        Me.ColumnHeader1.Width = 111
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Kurzzeichen"
        Me.ColumnHeader2.Width = 106
        '
        'ChChart
        '
        Me.ChChart.BackColor = System.Drawing.Color.Black
        Me.ChChart.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChChart.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChChart.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChChart.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChChart.BorderlineWidth = 2
        Me.ChChart.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChChart.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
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
        Me.ChChart.ChartAreas.Add(ChartArea2)
        Me.ChChart.Dock = System.Windows.Forms.DockStyle.Fill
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
        Me.ChChart.Legends.Add(Legend2)
        Me.ChChart.Location = New System.Drawing.Point(0, 0)
        Me.ChChart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChChart.Name = "ChChart"
        Series2.ChartArea = "Kurs"
        Series2.LabelForeColor = System.Drawing.Color.White
        Series2.Legend = "Legende"
        Series2.Name = "Summe"
        Series2.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series2.YValuesPerPoint = 4
        Me.ChChart.Series.Add(Series2)
        Me.ChChart.Size = New System.Drawing.Size(1261, 1052)
        Me.ChChart.TabIndex = 107
        Me.ChChart.Text = "Chart"
        Title2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title2.Name = "Title1"
        Title2.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title2.ShadowOffset = 3
        Me.ChChart.Titles.Add(Title2)
        Me.ChChart.Visible = False
        '
        'PanKonten
        '
        Me.PanKonten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanKonten.Controls.Add(Me.btnSuchenLoeschen)
        Me.PanKonten.Controls.Add(Me.LblSuchen)
        Me.PanKonten.Controls.Add(Me.SuchenTextBox)
        Me.PanKonten.Controls.Add(Me.BtnMonatsstatistik)
        Me.PanKonten.Controls.Add(Me.BtnJahresstatistik)
        Me.PanKonten.Controls.Add(Me.LvKontoliste)
        Me.PanKonten.Controls.Add(Me.Bezeichnung5)
        Me.PanKonten.Location = New System.Drawing.Point(3, 3)
        Me.PanKonten.Name = "PanKonten"
        Me.PanKonten.Size = New System.Drawing.Size(268, 1052)
        Me.PanKonten.TabIndex = 108
        '
        'PanChart
        '
        Me.PanChart.Controls.Add(Me.ChChart)
        Me.PanChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanChart.Location = New System.Drawing.Point(277, 3)
        Me.PanChart.Name = "PanChart"
        Me.PanChart.Size = New System.Drawing.Size(1261, 1052)
        Me.PanChart.TabIndex = 109
        '
        'TlpChart
        '
        Me.TlpChart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TlpChart.ColumnCount = 2
        Me.TlpChart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TlpChart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpChart.Controls.Add(Me.PanKonten, 0, 0)
        Me.TlpChart.Controls.Add(Me.PanChart, 1, 0)
        Me.TlpChart.Location = New System.Drawing.Point(1, 163)
        Me.TlpChart.Name = "TlpChart"
        Me.TlpChart.RowCount = 1
        Me.TlpChart.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpChart.Size = New System.Drawing.Size(1541, 1058)
        Me.TlpChart.TabIndex = 110
        '
        'SuchenTextBox
        '
        Me.SuchenTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SuchenTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuchenTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.SuchenTextBox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SuchenTextBox.Location = New System.Drawing.Point(4, 26)
        Me.SuchenTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SuchenTextBox.Name = "SuchenTextBox"
        Me.SuchenTextBox.Size = New System.Drawing.Size(210, 33)
        Me.SuchenTextBox.TabIndex = 48
        '
        'LblSuchen
        '
        Me.LblSuchen.AutoSize = True
        Me.LblSuchen.Location = New System.Drawing.Point(4, 2)
        Me.LblSuchen.Name = "LblSuchen"
        Me.LblSuchen.Text = "Konto suchen:"
        '
        'btnSuchenLoeschen
        '
        Me.btnSuchenLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchenLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnSuchenLoeschen.Image = My.Resources.Resources.btnUndo32
        Me.btnSuchenLoeschen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSuchenLoeschen.Location = New System.Drawing.Point(222, 20)
        Me.btnSuchenLoeschen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSuchenLoeschen.Name = "btnSuchenLoeschen"
        Me.btnSuchenLoeschen.Size = New System.Drawing.Size(38, 42)
        Me.btnSuchenLoeschen.TabIndex = 84
        Me.btnSuchenLoeschen.UseVisualStyleBackColor = False
        '
        'Statistik_Grafik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1546, 1247)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpChart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.Image3)
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Statistik_Grafik"
        Me.Text = "Statistik"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Bezeichnung5.ResumeLayout(False)
        Me.Bezeichnung5.PerformLayout()
        CType(Me.ChChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanKonten.ResumeLayout(False)
        Me.PanKonten.PerformLayout()
        Me.PanChart.ResumeLayout(False)
        Me.TlpChart.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Image3 As PictureBox
    Friend WithEvents lblTitel As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents BtnMonatsstatistik As Button
    Friend WithEvents BtnJahresstatistik As Button
    Friend WithEvents bezeichnung7 As Label
    Friend WithEvents Bezeichnung8 As Label
    Friend WithEvents bezeichnung10 As Label
    Friend WithEvents bezeichnung11 As Label
    Friend WithEvents Bezeichnung15 As Label
    Friend WithEvents Bezeichnung5 As GroupBox
    Friend WithEvents LvKontoliste As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ChChart As DataVisualization.Charting.Chart
    Friend WithEvents PanKonten As Panel
    Friend WithEvents PanChart As Panel
    Friend WithEvents TlpChart As TableLayoutPanel
    Friend WithEvents SuchenTextBox As TextBox
    Friend WithEvents btnSuchenLoeschen As Button
    Friend WithEvents LblSuchen As Label
End Class
