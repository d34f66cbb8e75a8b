<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AktienKurse_Doppel_Charts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AktienKurse_Doppel_Charts))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.lbAusgewaehlteAktien = New System.Windows.Forms.ListBox()
        Me.btnLaden = New System.Windows.Forms.Button()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.btnHinzufuegen = New System.Windows.Forms.Button()
        Me.btnLoeschen = New System.Windows.Forms.Button()
        Me.TxtSuche = New System.Windows.Forms.TextBox()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.lbVerfuegbareAktien = New System.Windows.Forms.ListBox()
        Me.DtpDatum = New System.Windows.Forms.DateTimePicker()
        Me.PanChart = New System.Windows.Forms.Panel()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cboWaehrung = New System.Windows.Forms.ComboBox()
        Me.chkIndexvergleich = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblSuche = New System.Windows.Forms.Label()
        Me.LblVerfuegbareAktien = New System.Windows.Forms.Label()
        Me.LblAusgewaehlteAktien = New System.Windows.Forms.Label()
        Me.LblFehler = New System.Windows.Forms.Label()
        Me.LblGrafikmoeglichkeit = New System.Windows.Forms.Label()
        Me.LblZeitraum = New System.Windows.Forms.Label()
        Me.LblDatum = New System.Windows.Forms.Label()
        Me.LblWaehrung = New System.Windows.Forms.Label()
        Me.cboZeitraum = New System.Windows.Forms.ComboBox()
        Me.cboGrafikmoeglichkeit = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RtChartvergleich = New System.Windows.Forms.RibbonTab()
        Me.RpModul = New System.Windows.Forms.RibbonPanel()
        Me.RbModul = New System.Windows.Forms.RibbonButton()
        Me.RpAusgabe = New System.Windows.Forms.RibbonPanel()
        Me.RbDrucken = New System.Windows.Forms.RibbonButton()
        Me.RpAktionen = New System.Windows.Forms.RibbonPanel()
        Me.RbFavoritenLaden = New System.Windows.Forms.RibbonButton()
        Me.RbChartBerechnen = New System.Windows.Forms.RibbonButton()
        Me.ChVergleich = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanChart.SuspendLayout()
        CType(Me.ChVergleich, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.BackColor = System.Drawing.Color.Black
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbFehler)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbAusgewaehlteAktien)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnLaden)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnSpeichern)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnHinzufuegen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnLoeschen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TxtSuche)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Command6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbVerfuegbareAktien)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblFehler)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblAusgewaehlteAktien)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblVerfuegbareAktien)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblSuche)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1.Panel1, CType(resources.GetObject("SplitContainer1.Panel1.ShowHelp"), Boolean))
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel2.Controls.Add(Me.DtpDatum)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanChart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboWaehrung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkIndexvergleich)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboZeitraum)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboGrafikmoeglichkeit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblWaehrung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblDatum)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblZeitraum)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblGrafikmoeglichkeit)
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1.Panel2, CType(resources.GetObject("SplitContainer1.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.SplitContainer1, CType(resources.GetObject("SplitContainer1.ShowHelp"), Boolean))
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'lbAusgewaehlteAktien
        '
        resources.ApplyResources(Me.lbAusgewaehlteAktien, "lbAusgewaehlteAktien")
        Me.lbAusgewaehlteAktien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbAusgewaehlteAktien.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbAusgewaehlteAktien.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbAusgewaehlteAktien.FormattingEnabled = True
        Me.lbAusgewaehlteAktien.Name = "lbAusgewaehlteAktien"
        Me.HelpProvider1.SetShowHelp(Me.lbAusgewaehlteAktien, CType(resources.GetObject("lbAusgewaehlteAktien.ShowHelp"), Boolean))
        '
        'btnLaden
        '
        Me.btnLaden.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnLaden, "btnLaden")
        Me.btnLaden.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnLaden.Name = "btnLaden"
        Me.HelpProvider1.SetShowHelp(Me.btnLaden, CType(resources.GetObject("btnLaden.ShowHelp"), Boolean))
        Me.btnLaden.UseVisualStyleBackColor = False
        '
        'btnSpeichern
        '
        Me.btnSpeichern.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnSpeichern, "btnSpeichern")
        Me.btnSpeichern.Image = My.Resources.Resources.Vista_Diskette
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.HelpProvider1.SetShowHelp(Me.btnSpeichern, CType(resources.GetObject("btnSpeichern.ShowHelp"), Boolean))
        Me.btnSpeichern.UseVisualStyleBackColor = False
        '
        'btnHinzufuegen
        '
        Me.btnHinzufuegen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHinzufuegen, "btnHinzufuegen")
        Me.btnHinzufuegen.Image = My.Resources.Resources.Vista_AAb
        Me.btnHinzufuegen.Name = "btnHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.btnHinzufuegen, CType(resources.GetObject("btnHinzufuegen.ShowHelp"), Boolean))
        Me.btnHinzufuegen.UseVisualStyleBackColor = False
        '
        'btnLoeschen
        '
        Me.btnLoeschen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnLoeschen, "btnLoeschen")
        Me.btnLoeschen.Image = My.Resources.Resources.Vista_AAuf
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.btnLoeschen.UseVisualStyleBackColor = False
        '
        'TxtSuche
        '
        resources.ApplyResources(Me.TxtSuche, "TxtSuche")
        Me.TxtSuche.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtSuche.Name = "TxtSuche"
        Me.HelpProvider1.SetShowHelp(Me.TxtSuche, CType(resources.GetObject("TxtSuche.ShowHelp"), Boolean))
        '
        'Command6
        '
        resources.ApplyResources(Me.Command6, "Command6")
        Me.Command6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Command6.Image = My.Resources.Resources._16Undo
        Me.Command6.Name = "Command6"
        Me.HelpProvider1.SetShowHelp(Me.Command6, CType(resources.GetObject("Command6.ShowHelp"), Boolean))
        Me.Command6.UseVisualStyleBackColor = False
        '
        'lbVerfuegbareAktien
        '
        resources.ApplyResources(Me.lbVerfuegbareAktien, "lbVerfuegbareAktien")
        Me.lbVerfuegbareAktien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbVerfuegbareAktien.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbVerfuegbareAktien.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbVerfuegbareAktien.FormattingEnabled = True
        Me.lbVerfuegbareAktien.Name = "lbVerfuegbareAktien"
        Me.HelpProvider1.SetShowHelp(Me.lbVerfuegbareAktien, CType(resources.GetObject("lbVerfuegbareAktien.ShowHelp"), Boolean))
        '
        'DtpDatum
        '
        Me.DtpDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DtpDatum, "DtpDatum")
        Me.DtpDatum.MinDate = New Date(1920, 1, 1, 0, 0, 0, 0)
        Me.DtpDatum.Name = "DtpDatum"
        '
        'PanChart
        '
        resources.ApplyResources(Me.PanChart, "PanChart")
        Me.PanChart.Controls.Add(Me.ChVergleich)
        Me.PanChart.Controls.Add(Me.LvProtokoll)
        Me.PanChart.Name = "PanChart"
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
        'cboWaehrung
        '
        Me.cboWaehrung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrung, "cboWaehrung")
        Me.cboWaehrung.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrung.FormattingEnabled = True
        Me.cboWaehrung.Name = "cboWaehrung"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrung, CType(resources.GetObject("cboWaehrung.ShowHelp"), Boolean))
        '
        'chkIndexvergleich
        '
        resources.ApplyResources(Me.chkIndexvergleich, "chkIndexvergleich")
        Me.chkIndexvergleich.BackColor = System.Drawing.Color.Transparent
        Me.chkIndexvergleich.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkIndexvergleich.Name = "chkIndexvergleich"
        Me.HelpProvider1.SetShowHelp(Me.chkIndexvergleich, CType(resources.GetObject("chkIndexvergleich.ShowHelp"), Boolean))
        Me.chkIndexvergleich.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'LblSuche
        '
        resources.ApplyResources(Me.LblSuche, "LblSuche")
        Me.LblSuche.Name = "LblSuche"
        'LblVerfuegbareAktien
        '
        resources.ApplyResources(Me.LblVerfuegbareAktien, "LblVerfuegbareAktien")
        Me.LblVerfuegbareAktien.Name = "LblVerfuegbareAktien"
        'LblAusgewaehlteAktien
        '
        resources.ApplyResources(Me.LblAusgewaehlteAktien, "LblAusgewaehlteAktien")
        Me.LblAusgewaehlteAktien.Name = "LblAusgewaehlteAktien"
        'LblFehler
        '
        resources.ApplyResources(Me.LblFehler, "LblFehler")
        Me.LblFehler.Name = "LblFehler"
        'LblGrafikmoeglichkeit
        '
        resources.ApplyResources(Me.LblGrafikmoeglichkeit, "LblGrafikmoeglichkeit")
        Me.LblGrafikmoeglichkeit.Name = "LblGrafikmoeglichkeit"
        'LblZeitraum
        '
        resources.ApplyResources(Me.LblZeitraum, "LblZeitraum")
        Me.LblZeitraum.Name = "LblZeitraum"
        'LblDatum
        '
        resources.ApplyResources(Me.LblDatum, "LblDatum")
        Me.LblDatum.Name = "LblDatum"
        'LblWaehrung
        '
        resources.ApplyResources(Me.LblWaehrung, "LblWaehrung")
        Me.LblWaehrung.Name = "LblWaehrung"
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'cboZeitraum
        '
        Me.cboZeitraum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboZeitraum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboZeitraum, "cboZeitraum")
        Me.cboZeitraum.ForeColor = System.Drawing.Color.Yellow
        Me.cboZeitraum.FormattingEnabled = True
        Me.cboZeitraum.Name = "cboZeitraum"
        Me.HelpProvider1.SetShowHelp(Me.cboZeitraum, CType(resources.GetObject("cboZeitraum.ShowHelp"), Boolean))
        '
        'cboGrafikmoeglichkeit
        '
        Me.cboGrafikmoeglichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboGrafikmoeglichkeit, "cboGrafikmoeglichkeit")
        Me.cboGrafikmoeglichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.cboGrafikmoeglichkeit.FormattingEnabled = True
        Me.cboGrafikmoeglichkeit.Name = "cboGrafikmoeglichkeit"
        Me.HelpProvider1.SetShowHelp(Me.cboGrafikmoeglichkeit, CType(resources.GetObject("cboGrafikmoeglichkeit.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Ribbon1
        '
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
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Tabs.Add(Me.RtChartvergleich)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.Ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'RtChartvergleich
        '
        Me.RtChartvergleich.Panels.Add(Me.RpModul)
        Me.RtChartvergleich.Panels.Add(Me.RpAusgabe)
        Me.RtChartvergleich.Panels.Add(Me.RpAktionen)
        resources.ApplyResources(Me.RtChartvergleich, "RtChartvergleich")
        '
        'RpModul
        '
        Me.RpModul.Items.Add(Me.RbModul)
        resources.ApplyResources(Me.RpModul, "RpModul")
        '
        'RbModul
        '
        Me.RbModul.Image = My.Resources.Resources.btnZurueck48
        Me.RbModul.SmallImage = CType(resources.GetObject("RbModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbModul, "RbModul")
        '
        'RpAusgabe
        '
        Me.RpAusgabe.Items.Add(Me.RbDrucken)
        resources.ApplyResources(Me.RpAusgabe, "RpAusgabe")
        '
        'RbDrucken
        '
        Me.RbDrucken.Image = My.Resources.Resources.btnDrucken48
        Me.RbDrucken.SmallImage = CType(resources.GetObject("RbDrucken.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbDrucken, "RbDrucken")
        '
        'RpAktionen
        '
        Me.RpAktionen.Items.Add(Me.RbFavoritenLaden)
        Me.RpAktionen.Items.Add(Me.RbChartBerechnen)
        resources.ApplyResources(Me.RpAktionen, "RpAktionen")
        '
        'RbFavoritenLaden
        '
        Me.RbFavoritenLaden.Image = My.Resources.Resources._16karrow_forward
        Me.RbFavoritenLaden.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbFavoritenLaden.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbFavoritenLaden, "RbFavoritenLaden")
        '
        'RbChartBerechnen
        '
        Me.RbChartBerechnen.Image = My.Resources.Resources._16karrow_forward
        Me.RbChartBerechnen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbChartBerechnen.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbChartBerechnen, "RbChartBerechnen")
        '
        'ChVergleich
        '
        Me.ChVergleich.BackColor = System.Drawing.Color.Black
        Me.ChVergleich.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChVergleich.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChVergleich.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChVergleich.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChVergleich.BorderlineWidth = 2
        Me.ChVergleich.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChVergleich.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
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
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 85.0!
        ChartArea2.Position.Width = 97.0!
        ChartArea2.Position.Y = 10.0!
        ChartArea2.ShadowColor = System.Drawing.Color.Transparent
        Me.ChVergleich.ChartAreas.Add(ChartArea2)
        resources.ApplyResources(Me.ChVergleich, "ChVergleich")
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
        Me.ChVergleich.Legends.Add(Legend1)
        Me.ChVergleich.Name = "ChVergleich"
        Series1.ChartArea = "Kurs"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.LabelForeColor = System.Drawing.Color.White
        Series1.Legend = "Legende"
        Series1.Name = "heute"
        Series1.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series1.YValuesPerPoint = 4
        Series2.ChartArea = "Kurs"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.LabelForeColor = System.Drawing.Color.White
        Series2.Legend = "Legende"
        Series2.Name = "gestern"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.YValuesPerPoint = 4
        Me.ChVergleich.Series.Add(Series1)
        Me.ChVergleich.Series.Add(Series2)
        Me.HelpProvider1.SetShowHelp(Me.ChVergleich, CType(resources.GetObject("ChVergleich.ShowHelp"), Boolean))
        Title1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title1.Name = "Title1"
        Title1.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title1.ShadowOffset = 3
        Me.ChVergleich.Titles.Add(Title1)
        '
        'AktienKurse_Doppel_Charts
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "AktienKurse_Doppel_Charts"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanChart.ResumeLayout(False)
        CType(Me.ChVergleich, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Command6 As System.Windows.Forms.Button
    Friend WithEvents lbVerfuegbareAktien As System.Windows.Forms.ListBox
    Friend WithEvents TxtSuche As System.Windows.Forms.TextBox
    Friend WithEvents cboZeitraum As System.Windows.Forms.ComboBox
    Friend WithEvents cboGrafikmoeglichkeit As System.Windows.Forms.ComboBox
    Friend WithEvents chkIndexvergleich As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblSuche As System.Windows.Forms.Label
    Friend WithEvents LblVerfuegbareAktien As System.Windows.Forms.Label
    Friend WithEvents LblAusgewaehlteAktien As System.Windows.Forms.Label
    Friend WithEvents LblFehler As System.Windows.Forms.Label
    Friend WithEvents LblGrafikmoeglichkeit As System.Windows.Forms.Label
    Friend WithEvents LblZeitraum As System.Windows.Forms.Label
    Friend WithEvents LblDatum As System.Windows.Forms.Label
    Friend WithEvents LblWaehrung As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnLaden As System.Windows.Forms.Button
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents btnHinzufuegen As System.Windows.Forms.Button
    Friend WithEvents btnLoeschen As System.Windows.Forms.Button
    Friend WithEvents lbAusgewaehlteAktien As System.Windows.Forms.ListBox
    Friend WithEvents cboWaehrung As System.Windows.Forms.ComboBox
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents PanChart As System.Windows.Forms.Panel
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RtChartvergleich As System.Windows.Forms.RibbonTab
    Friend WithEvents RpModul As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbModul As System.Windows.Forms.RibbonButton
    Friend WithEvents RpAusgabe As System.Windows.Forms.RibbonPanel
    Friend WithEvents RpAktionen As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbDrucken As System.Windows.Forms.RibbonButton
    Friend WithEvents RbChartBerechnen As System.Windows.Forms.RibbonButton
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
    Friend WithEvents DtpDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents RbFavoritenLaden As System.Windows.Forms.RibbonButton
    Friend WithEvents ChVergleich As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
