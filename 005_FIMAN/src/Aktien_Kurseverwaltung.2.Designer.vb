Partial Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Kann mit dem Windows Form-Designer modifiziert werden.  
    'Nicht mit dem Code-Editor bearbeiten.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Kurseverwaltung))
        Dim ChartArea37 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea38 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend37 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series109 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series110 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series111 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title37 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea39 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea40 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend38 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series112 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series113 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series114 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title38 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        ChartArea37.Area3DStyle.Inclination = 15
        ChartArea37.Area3DStyle.IsClustered = True
        ChartArea37.Area3DStyle.IsRightAngleAxes = False
        ChartArea37.Area3DStyle.Perspective = 10
        ChartArea37.Area3DStyle.Rotation = 10
        ChartArea37.Area3DStyle.WallWidth = 0
        ChartArea37.AxisX.IsLabelAutoFit = False
        ChartArea37.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea37.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea37.AxisY.IsLabelAutoFit = False
        ChartArea37.AxisY.IsStartedFromZero = False
        ChartArea37.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea37.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(228, Byte), Integer))
        ChartArea37.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea37.BackSecondaryColor = System.Drawing.Color.White
        ChartArea37.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea37.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea37.Name = "Kurs"
        ChartArea37.Position.Auto = False
        ChartArea37.Position.Height = 62.0!
        ChartArea37.Position.Width = 92.0!
        ChartArea37.Position.X = 1.0!
        ChartArea37.Position.Y = 10.0!
        ChartArea37.ShadowColor = System.Drawing.Color.Transparent
        ChartArea38.AlignWithChartArea = "Kurs"
        ChartArea38.Area3DStyle.Inclination = 15
        ChartArea38.Area3DStyle.IsClustered = True
        ChartArea38.Area3DStyle.IsRightAngleAxes = False
        ChartArea38.Area3DStyle.Perspective = 10
        ChartArea38.Area3DStyle.Rotation = 10
        ChartArea38.Area3DStyle.WallWidth = 0
        ChartArea38.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(228, Byte), Integer))
        ChartArea38.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea38.BackSecondaryColor = System.Drawing.Color.White
        ChartArea38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea38.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea38.Name = "Umsatz"
        ChartArea38.Position.Auto = False
        ChartArea38.Position.Height = 25.0!
        ChartArea38.Position.Width = 92.0!
        ChartArea38.Position.X = 1.0!
        ChartArea38.Position.Y = 71.0!
        ChartArea38.ShadowColor = System.Drawing.Color.Transparent
        ChaBoerseHeute.ChartAreas.Add(ChartArea37)
        ChaBoerseHeute.ChartAreas.Add(ChartArea38)
        Legend37.Alignment = System.Drawing.StringAlignment.Far
        Legend37.BackColor = System.Drawing.Color.Transparent
        Legend37.DockedToChartArea = "Kurs"
        Legend37.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend37.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Legend37.IsDockedInsideChartArea = False
        Legend37.IsTextAutoFit = False
        Legend37.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend37.Name = "Legende"
        ChaBoerseHeute.Legends.Add(Legend37)
        ChaBoerseHeute.Name = "ChaBoerseHeute"
        Series109.ChartArea = "Kurs"
        Series109.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Stock
        Series109.IsVisibleInLegend = False
        Series109.Legend = "Legende"
        Series109.Name = "Kurs"
        Series109.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series109.YValuesPerPoint = 4
        Series110.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Series110.ChartArea = "Umsatz"
        Series110.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(10, Byte), Integer))
        Series110.IsVisibleInLegend = False
        Series110.Legend = "Legende"
        Series110.Name = "Umsatz"
        Series110.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series111.ChartArea = "Kurs"
        Series111.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series111.IsVisibleInLegend = False
        Series111.Legend = "Legende"
        Series111.Name = "30Tage"
        Series111.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series111.YValuesPerPoint = 4
        ChaBoerseHeute.Series.Add(Series109)
        ChaBoerseHeute.Series.Add(Series110)
        ChaBoerseHeute.Series.Add(Series111)
        HelpProvider1.SetShowHelp(ChaBoerseHeute, CType(resources.GetObject("ChaBoerseHeute.ShowHelp"), Boolean))
        Title37.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title37.Name = "Title1"
        Title37.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title37.ShadowOffset = 3
        ChaBoerseHeute.Titles.Add(Title37)
        resources.ApplyResources(lblInfoKeinChart, "lblInfoKeinChart")
        lblInfoKeinChart.Name = "lblInfoKeinChart"
        HelpProvider1.SetShowHelp(lblInfoKeinChart, CType(resources.GetObject("lblInfoKeinChart.ShowHelp"), Boolean))
        resources.ApplyResources(Label69, "Label69")
        Label69.ForeColor = System.Drawing.Color.White
        Label69.Name = "Label69"
        HelpProvider1.SetShowHelp(Label69, CType(resources.GetObject("Label69.ShowHelp"), Boolean))
        resources.ApplyResources(Label4, "Label4")
        Label4.ForeColor = System.Drawing.Color.White
        Label4.Name = "Label4"
        HelpProvider1.SetShowHelp(Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        ToolTip1.IsBalloon = True
        btnAktualisierenNews.BackColor = System.Drawing.Color.Transparent
        btnAktualisierenNews.Image = My.Resources.Resources._16refresh
        resources.ApplyResources(btnAktualisierenNews, "btnAktualisierenNews")
        btnAktualisierenNews.Name = "btnAktualisierenNews"
        HelpProvider1.SetShowHelp(btnAktualisierenNews, CType(resources.GetObject("btnAktualisierenNews.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(btnAktualisierenNews, resources.GetString("btnAktualisierenNews.ToolTip"))
        btnAktualisierenNews.UseVisualStyleBackColor = False
        resources.ApplyResources(btnLinkAktualisieren, "btnLinkAktualisieren")
        btnLinkAktualisieren.BackColor = System.Drawing.Color.Transparent
        btnLinkAktualisieren.Image = My.Resources.Resources.Vista_Plus
        btnLinkAktualisieren.Name = "btnLinkAktualisieren"
        HelpProvider1.SetShowHelp(btnLinkAktualisieren, CType(resources.GetObject("btnLinkAktualisieren.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(btnLinkAktualisieren, resources.GetString("btnLinkAktualisieren.ToolTip"))
        btnLinkAktualisieren.UseVisualStyleBackColor = False
        txtLinkQuelle.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        txtLinkQuelle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtLinkQuelle.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(txtLinkQuelle, "txtLinkQuelle")
        txtLinkQuelle.Name = "txtLinkQuelle"
        HelpProvider1.SetShowHelp(txtLinkQuelle, CType(resources.GetObject("txtLinkQuelle.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(txtLinkQuelle, resources.GetString("txtLinkQuelle.ToolTip"))
        resources.ApplyResources(txtLinkLink, "txtLinkLink")
        txtLinkLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        txtLinkLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtLinkLink.ForeColor = System.Drawing.Color.Yellow
        txtLinkLink.Name = "txtLinkLink"
        HelpProvider1.SetShowHelp(txtLinkLink, CType(resources.GetObject("txtLinkLink.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(txtLinkLink, resources.GetString("txtLinkLink.ToolTip"))
        resources.ApplyResources(btnHomepage, "btnHomepage")
        btnHomepage.BackColor = System.Drawing.Color.Transparent
        btnHomepage.Image = My.Resources.Resources._16web_link
        btnHomepage.Name = "btnHomepage"
        HelpProvider1.SetShowHelp(btnHomepage, CType(resources.GetObject("btnHomepage.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(btnHomepage, resources.GetString("btnHomepage.ToolTip"))
        btnHomepage.UseVisualStyleBackColor = False
        btnVotumRefresh.BackColor = System.Drawing.Color.Transparent
        btnVotumRefresh.Image = My.Resources.Resources._16refresh
        resources.ApplyResources(btnVotumRefresh, "btnVotumRefresh")
        btnVotumRefresh.Name = "btnVotumRefresh"
        HelpProvider1.SetShowHelp(btnVotumRefresh, CType(resources.GetObject("btnVotumRefresh.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(btnVotumRefresh, resources.GetString("btnVotumRefresh.ToolTip"))
        btnVotumRefresh.UseVisualStyleBackColor = False
        txtIntradayYahoo.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        txtIntradayYahoo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtIntradayYahoo.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(txtIntradayYahoo, "txtIntradayYahoo")
        txtIntradayYahoo.Name = "txtIntradayYahoo"
        HelpProvider1.SetShowHelp(txtIntradayYahoo, CType(resources.GetObject("txtIntradayYahoo.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(txtIntradayYahoo, resources.GetString("txtIntradayYahoo.ToolTip"))
        resources.ApplyResources(TxtIntradayConsorsbank, "TxtIntradayConsorsbank")
        TxtIntradayConsorsbank.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        TxtIntradayConsorsbank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtIntradayConsorsbank.ForeColor = System.Drawing.Color.Yellow
        TxtIntradayConsorsbank.Name = "TxtIntradayConsorsbank"
        HelpProvider1.SetShowHelp(TxtIntradayConsorsbank, CType(resources.GetObject("TxtIntradayConsorsbank.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(TxtIntradayConsorsbank, resources.GetString("TxtIntradayConsorsbank.ToolTip"))
        resources.ApplyResources(btnLinkWWW, "btnLinkWWW")
        btnLinkWWW.BackColor = System.Drawing.Color.Transparent
        btnLinkWWW.Image = My.Resources.Resources._16web_link
        btnLinkWWW.Name = "btnLinkWWW"
        HelpProvider1.SetShowHelp(btnLinkWWW, CType(resources.GetObject("btnLinkWWW.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(btnLinkWWW, resources.GetString("btnLinkWWW.ToolTip"))
        btnLinkWWW.UseVisualStyleBackColor = False
        TxtKennungWikipedia.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        TxtKennungWikipedia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtKennungWikipedia.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(TxtKennungWikipedia, "TxtKennungWikipedia")
        TxtKennungWikipedia.Name = "TxtKennungWikipedia"
        HelpProvider1.SetShowHelp(TxtKennungWikipedia, CType(resources.GetObject("TxtKennungWikipedia.ShowHelp"), Boolean))
        ToolTip1.SetToolTip(TxtKennungWikipedia, resources.GetString("TxtKennungWikipedia.ToolTip"))
        resources.ApplyResources(PanListeZumLoeschen, "PanListeZumLoeschen")
        PanListeZumLoeschen.BackColor = System.Drawing.Color.Transparent
        PanListeZumLoeschen.Controls.Add(Me.ToolStrip6)
        PanListeZumLoeschen.Controls.Add(Me.LbListeZumLoeschen)
        PanListeZumLoeschen.Name = "PanListeZumLoeschen"
        HelpProvider1.SetShowHelp(PanListeZumLoeschen, CType(resources.GetObject("PanListeZumLoeschen.ShowHelp"), Boolean))
        ToolStrip6.ImageScalingSize = New System.Drawing.Size(32, 32)
        ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripSeparator10})
        resources.ApplyResources(ToolStrip6, "ToolStrip6")
        ToolStrip6.Name = "ToolStrip6"
        HelpProvider1.SetShowHelp(ToolStrip6, CType(resources.GetObject("ToolStrip6.ShowHelp"), Boolean))
        ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem12, Me.ToolStripSeparator9, Me.ToolStripMenuItem13, Me.FunktionBeendenToolStripMenuItem})
        ToolStripDropDownButton1.Image = My.Resources.Resources._16loeschen
        resources.ApplyResources(ToolStripDropDownButton1, "ToolStripDropDownButton1")
        ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        ToolStripMenuItem12.Image = My.Resources.Resources._16refresh
        ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        resources.ApplyResources(ToolStripMenuItem12, "ToolStripMenuItem12")
        ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(ToolStripSeparator9, "ToolStripSeparator9")
        ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        resources.ApplyResources(ToolStripMenuItem13, "ToolStripMenuItem13")
        FunktionBeendenToolStripMenuItem.Name = "FunktionBeendenToolStripMenuItem"
        resources.ApplyResources(FunktionBeendenToolStripMenuItem, "FunktionBeendenToolStripMenuItem")
        ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(ToolStripSeparator10, "ToolStripSeparator10")
        resources.ApplyResources(LbListeZumLoeschen, "LbListeZumLoeschen")
        LbListeZumLoeschen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        LbListeZumLoeschen.BorderStyle = System.Windows.Forms.BorderStyle.None
        LbListeZumLoeschen.ForeColor = System.Drawing.Color.White
        LbListeZumLoeschen.FormattingEnabled = True
        LbListeZumLoeschen.Name = "LbListeZumLoeschen"
        LbListeZumLoeschen.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        HelpProvider1.SetShowHelp(LbListeZumLoeschen, CType(resources.GetObject("LbListeZumLoeschen.ShowHelp"), Boolean))
        ToolStripButton5.Image = My.Resources.Resources._16hinzufuegen
        resources.ApplyResources(ToolStripButton5, "ToolStripButton5")
        ToolStripButton5.Name = "ToolStripButton5"
        ToolStripButton6.Image = My.Resources.Resources._16aendern
        resources.ApplyResources(ToolStripButton6, "ToolStripButton6")
        ToolStripButton6.Name = "ToolStripButton6"
        ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton7.Image = My.Resources.Resources._16loeschen
        resources.ApplyResources(ToolStripButton7, "ToolStripButton7")
        ToolStripButton7.Name = "ToolStripButton7"
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(ToolStripSeparator2, "ToolStripSeparator2")
        ToolStripButton8.Image = My.Resources.Resources._16new
        resources.ApplyResources(ToolStripButton8, "ToolStripButton8")
        ToolStripButton8.Name = "ToolStripButton8"
        ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(ToolStripMenuItem1, "ToolStripMenuItem1")
        ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(ToolStripMenuItem2, "ToolStripMenuItem2")
        ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(ToolStripMenuItem3, "ToolStripMenuItem3")
        ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(ToolStripMenuItem4, "ToolStripMenuItem4")
        ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(ToolStripSeparator8, "ToolStripSeparator8")
        ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(ToolStripMenuItem5, "ToolStripMenuItem5")
        ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        resources.ApplyResources(ToolStripMenuItem6, "ToolStripMenuItem6")
        ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        resources.ApplyResources(ToolStripMenuItem7, "ToolStripMenuItem7")
        ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        resources.ApplyResources(ToolStripMenuItem8, "ToolStripMenuItem8")
        ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        resources.ApplyResources(ToolStripMenuItem9, "ToolStripMenuItem9")
        ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        resources.ApplyResources(ToolStripMenuItem10, "ToolStripMenuItem10")
        ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        resources.ApplyResources(ToolStripMenuItem11, "ToolStripMenuItem11")
        resources.ApplyResources(HelpProvider1, "HelpProvider1")
        resources.ApplyResources(BtnSuchenLoeschen, "BtnSuchenLoeschen")
        BtnSuchenLoeschen.BackColor = System.Drawing.Color.Transparent
        BtnSuchenLoeschen.Image = My.Resources.Resources._16Undo
        BtnSuchenLoeschen.Name = "BtnSuchenLoeschen"
        HelpProvider1.SetShowHelp(BtnSuchenLoeschen, CType(resources.GetObject("BtnSuchenLoeschen.ShowHelp"), Boolean))
        BtnSuchenLoeschen.UseVisualStyleBackColor = False
        TpNachrichten.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TpNachrichten.Controls.Add(Me.txtNachrichtenWKN)
        TpNachrichten.Controls.Add(Me.TxtPubDate)
        TpNachrichten.Controls.Add(Me.LvNews)
        TpNachrichten.Controls.Add(Me.TxtLink)
        TpNachrichten.Controls.Add(Me.TxtAnbieter)
        TpNachrichten.Controls.Add(Me.btnHomepage)
        TpNachrichten.Controls.Add(Me.dtpNachrichtenDatum)
        TpNachrichten.Controls.Add(Me.txtNachrichtenISIN)
        TpNachrichten.Controls.Add(Me.Label75)
        TpNachrichten.Controls.Add(Me.Label22)
        TpNachrichten.Controls.Add(Me.dtpNewsVon)
        TpNachrichten.Controls.Add(Me.dtpNewsBis)
        TpNachrichten.Controls.Add(Me.btnAktualisierenNews)
        TpNachrichten.Controls.Add(Me.Label23)
        TpNachrichten.Controls.Add(Me.News_HTMLText)
        TpNachrichten.Controls.Add(Me.RichTextBox1)
        resources.ApplyResources(TpNachrichten, "TpNachrichten")
        TpNachrichten.Name = "TpNachrichten"
        HelpProvider1.SetShowHelp(TpNachrichten, CType(resources.GetObject("TpNachrichten.ShowHelp"), Boolean))
        resources.ApplyResources(txtNachrichtenWKN, "txtNachrichtenWKN")
        txtNachrichtenWKN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        txtNachrichtenWKN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtNachrichtenWKN.ForeColor = System.Drawing.Color.Yellow
        txtNachrichtenWKN.Name = "txtNachrichtenWKN"
        HelpProvider1.SetShowHelp(txtNachrichtenWKN, CType(resources.GetObject("txtNachrichtenWKN.ShowHelp"), Boolean))
        TxtPubDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        TxtPubDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtPubDate.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(TxtPubDate, "TxtPubDate")
        TxtPubDate.Name = "TxtPubDate"
        HelpProvider1.SetShowHelp(TxtPubDate, CType(resources.GetObject("TxtPubDate.ShowHelp"), Boolean))
        resources.ApplyResources(LvNews, "LvNews")
        LvNews.BackColor = System.Drawing.Color.Black
        LvNews.ForeColor = System.Drawing.Color.White
        LvNews.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader35})
        LvNews.HideSelection = False
        LvNews.Name = "LvNews"
        HelpProvider1.SetShowHelp(LvNews, CType(resources.GetObject("LvNews.ShowHelp"), Boolean))
        LvNews.UseCompatibleStateImageBehavior = False
        LvNews.View = System.Windows.Forms.View.Details
        resources.ApplyResources(ColumnHeader35, "ColumnHeader35")
        resources.ApplyResources(TxtLink, "TxtLink")
        TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        TxtLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtLink.ForeColor = System.Drawing.Color.Yellow
        TxtLink.Name = "TxtLink"
        HelpProvider1.SetShowHelp(TxtLink, CType(resources.GetObject("TxtLink.ShowHelp"), Boolean))
        resources.ApplyResources(TxtAnbieter, "TxtAnbieter")
        TxtAnbieter.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        TxtAnbieter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtAnbieter.ForeColor = System.Drawing.Color.Yellow
        TxtAnbieter.Name = "TxtAnbieter"
        HelpProvider1.SetShowHelp(TxtAnbieter, CType(resources.GetObject("TxtAnbieter.ShowHelp"), Boolean))
        dtpNachrichtenDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(dtpNachrichtenDatum, "dtpNachrichtenDatum")
        dtpNachrichtenDatum.Name = "dtpNachrichtenDatum"
        HelpProvider1.SetShowHelp(dtpNachrichtenDatum, CType(resources.GetObject("dtpNachrichtenDatum.ShowHelp"), Boolean))
        resources.ApplyResources(txtNachrichtenISIN, "txtNachrichtenISIN")
        txtNachrichtenISIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        txtNachrichtenISIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtNachrichtenISIN.ForeColor = System.Drawing.Color.Yellow
        txtNachrichtenISIN.Name = "txtNachrichtenISIN"
        HelpProvider1.SetShowHelp(txtNachrichtenISIN, CType(resources.GetObject("txtNachrichtenISIN.ShowHelp"), Boolean))
        resources.ApplyResources(Label75, "Label75")
        Label75.BackColor = System.Drawing.Color.Transparent
        Label75.ForeColor = System.Drawing.Color.White
        Label75.Name = "Label75"
        HelpProvider1.SetShowHelp(Label75, CType(resources.GetObject("Label75.ShowHelp"), Boolean))
        resources.ApplyResources(Label22, "Label22")
        Label22.BackColor = System.Drawing.Color.Transparent
        Label22.ForeColor = System.Drawing.Color.White
        Label22.Name = "Label22"
        HelpProvider1.SetShowHelp(Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        dtpNewsVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(dtpNewsVon, "dtpNewsVon")
        dtpNewsVon.Name = "dtpNewsVon"
        HelpProvider1.SetShowHelp(dtpNewsVon, CType(resources.GetObject("dtpNewsVon.ShowHelp"), Boolean))
        dtpNewsBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(dtpNewsBis, "dtpNewsBis")
        dtpNewsBis.Name = "dtpNewsBis"
        HelpProvider1.SetShowHelp(dtpNewsBis, CType(resources.GetObject("dtpNewsBis.ShowHelp"), Boolean))
        resources.ApplyResources(Label23, "Label23")
        Label23.BackColor = System.Drawing.Color.Transparent
        Label23.ForeColor = System.Drawing.Color.White
        Label23.Name = "Label23"
        HelpProvider1.SetShowHelp(Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        TpHistorischeKurse.Controls.Add(Me.PanHistorischeKurse)
        resources.ApplyResources(TpHistorischeKurse, "TpHistorischeKurse")
        TpHistorischeKurse.Name = "TpHistorischeKurse"
        HelpProvider1.SetShowHelp(TpHistorischeKurse, CType(resources.GetObject("TpHistorischeKurse.ShowHelp"), Boolean))
        PanHistorischeKurse.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        PanHistorischeKurse.Controls.Add(Me.Label64)
        PanHistorischeKurse.Controls.Add(Me.cboWaehrung)
        PanHistorischeKurse.Controls.Add(Me.Label76)
        PanHistorischeKurse.Controls.Add(Me.Label65)
        PanHistorischeKurse.Controls.Add(Me.btnTagesEntwicklung)
        PanHistorischeKurse.Controls.Add(Me.btnKurseRefresh)
        PanHistorischeKurse.Controls.Add(Me.dtpZeitraumBis)
        PanHistorischeKurse.Controls.Add(Me.lbKurs)
        PanHistorischeKurse.Controls.Add(Me.cboZeitraum)
        PanHistorischeKurse.Controls.Add(Me.chaHistory)
        PanHistorischeKurse.Controls.Add(Me.dtpZeitraumVon)
        PanHistorischeKurse.Controls.Add(Me.LvKursliste)
        resources.ApplyResources(PanHistorischeKurse, "PanHistorischeKurse")
        PanHistorischeKurse.Name = "PanHistorischeKurse"
        HelpProvider1.SetShowHelp(PanHistorischeKurse, CType(resources.GetObject("PanHistorischeKurse.ShowHelp"), Boolean))
        cboWaehrung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(cboWaehrung, "cboWaehrung")
        cboWaehrung.ForeColor = System.Drawing.Color.White
        cboWaehrung.FormattingEnabled = True
        cboWaehrung.Name = "cboWaehrung"
        HelpProvider1.SetShowHelp(cboWaehrung, CType(resources.GetObject("cboWaehrung.ShowHelp"), Boolean))
        resources.ApplyResources(Label76, "Label76")
        Label76.BackColor = System.Drawing.Color.Transparent
        Label76.ForeColor = System.Drawing.Color.White
        Label76.Name = "Label76"
        HelpProvider1.SetShowHelp(Label76, CType(resources.GetObject("Label76.ShowHelp"), Boolean))
        resources.ApplyResources(LvKursliste, "LvKursliste")
        LvKursliste.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        LvKursliste.ForeColor = System.Drawing.Color.Yellow
        LvKursliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        LvKursliste.HideSelection = False
        LvKursliste.Name = "LvKursliste"
        HelpProvider1.SetShowHelp(LvKursliste, CType(resources.GetObject("LvKursliste.ShowHelp"), Boolean))
        LvKursliste.UseCompatibleStateImageBehavior = False
        LvKursliste.View = System.Windows.Forms.View.Details
        resources.ApplyResources(ColumnHeader1, "ColumnHeader1")
        resources.ApplyResources(ColumnHeader2, "ColumnHeader2")
        resources.ApplyResources(ColumnHeader3, "ColumnHeader3")
        resources.ApplyResources(ColumnHeader4, "ColumnHeader4")
        resources.ApplyResources(ColumnHeader5, "ColumnHeader5")
        resources.ApplyResources(ColumnHeader6, "ColumnHeader6")
        resources.ApplyResources(ColumnHeader7, "ColumnHeader7")
        resources.ApplyResources(ColumnHeader8, "ColumnHeader8")
        resources.ApplyResources(ColumnHeader9, "ColumnHeader9")
        resources.ApplyResources(TpStammdaten, "TpStammdaten")
        TpStammdaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TpStammdaten.Controls.Add(Me.LvProtokoll)
        TpStammdaten.Controls.Add(Me.lbFehler)
        TpStammdaten.Controls.Add(Me.BtnInternet)
        TpStammdaten.Controls.Add(Me.TcStammdaten)
        TpStammdaten.Controls.Add(Me.LblKategorie)
        TpStammdaten.Controls.Add(Me.TxtAktie)
        TpStammdaten.Controls.Add(Me.TxtHomepage)
        TpStammdaten.Controls.Add(Me.lblGesellschaft)
        TpStammdaten.Controls.Add(Me.lblAktienNummer)
        TpStammdaten.Controls.Add(Me.LblAktienNummerTitel)
        TpStammdaten.Controls.Add(Me.Label5)
        TpStammdaten.Controls.Add(Me.txtInfo)
        TpStammdaten.Controls.Add(Me.Währung)
        TpStammdaten.Controls.Add(Me.Combo9)
        TpStammdaten.Controls.Add(Me.Label6)
        TpStammdaten.Name = "TpStammdaten"
        HelpProvider1.SetShowHelp(TpStammdaten, CType(resources.GetObject("TpStammdaten.ShowHelp"), Boolean))
        resources.ApplyResources(LvProtokoll, "LvProtokoll")
        LvProtokoll.BackColor = System.Drawing.Color.Black
        LvProtokoll.ForeColor = System.Drawing.Color.White
        LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        LvProtokoll.HideSelection = False
        LvProtokoll.Name = "LvProtokoll"
        HelpProvider1.SetShowHelp(LvProtokoll, CType(resources.GetObject("LvProtokoll.ShowHelp"), Boolean))
        LvProtokoll.UseCompatibleStateImageBehavior = False
        LvProtokoll.View = System.Windows.Forms.View.Details
        resources.ApplyResources(ChZeile, "ChZeile")
        resources.ApplyResources(ChCode, "ChCode")
        resources.ApplyResources(ChProtokoll, "ChProtokoll")
        lbFehler.FormattingEnabled = True
        resources.ApplyResources(lbFehler, "lbFehler")
        lbFehler.Name = "lbFehler"
        resources.ApplyResources(TcStammdaten, "TcStammdaten")
        TcStammdaten.Controls.Add(Me.TpAktuell)
        TcStammdaten.Controls.Add(Me.TpKennungen)
        TcStammdaten.Controls.Add(Me.TpStatistik)
        TcStammdaten.Controls.Add(Me.TpInformationen)
        TcStammdaten.Name = "TcStammdaten"
        TcStammdaten.SelectedIndex = 0
        HelpProvider1.SetShowHelp(TcStammdaten, CType(resources.GetObject("TcStammdaten.ShowHelp"), Boolean))
        resources.ApplyResources(TpAktuell, "TpAktuell")
        TpAktuell.Controls.Add(Me.rtbLogo)
        TpAktuell.Controls.Add(Me.LblDifferenz)
        TpAktuell.Controls.Add(Me.Label52)
        TpAktuell.Controls.Add(Me.LblDatumAktuell)
        TpAktuell.Controls.Add(Me.LblDatumVortag)
        TpAktuell.Controls.Add(Me.LblKursAktuellWaehrung)
        TpAktuell.Controls.Add(Me.LblVortagesDatum)
        TpAktuell.Controls.Add(Me.LblKursAktuell)
        TpAktuell.Controls.Add(Me.LblKursdatum)
        TpAktuell.Controls.Add(Me.ChartAktuell)
        TpAktuell.Controls.Add(Me.LblVortageskurs)
        TpAktuell.Controls.Add(Me.LblKursVortag)
        TpAktuell.Controls.Add(Me.LblDifferenzProzent)
        TpAktuell.Controls.Add(Me.LblAktuellerKurs)
        TpAktuell.Controls.Add(Me.BtnDepotverwaltungUebernehmen)
        TpAktuell.Controls.Add(Me.BtnChartvergleichUebernehmen)
        TpAktuell.Controls.Add(Me.pan52Wochen)
        TpAktuell.Controls.Add(Me.panSchnellChart)
        TpAktuell.Controls.Add(Me.LblAktie2)
        TpAktuell.Controls.Add(Me.PanSchnellNews)
        TpAktuell.Controls.Add(Me.PanAktuellUnsichtbar)
        TpAktuell.Name = "TpAktuell"
        HelpProvider1.SetShowHelp(TpAktuell, CType(resources.GetObject("TpAktuell.ShowHelp"), Boolean))
        resources.ApplyResources(panSchnellChart, "panSchnellChart")
        panSchnellChart.Controls.Add(Me.chaSchnellHistory)
        panSchnellChart.Name = "panSchnellChart"
        resources.ApplyResources(chaSchnellHistory, "chaSchnellHistory")
        chaSchnellHistory.BackColor = System.Drawing.Color.Black
        chaSchnellHistory.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        chaSchnellHistory.BackSecondaryColor = System.Drawing.Color.DarkGray
        chaSchnellHistory.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        chaSchnellHistory.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        chaSchnellHistory.BorderlineWidth = 2
        chaSchnellHistory.BorderSkin.PageColor = System.Drawing.Color.Transparent
        chaSchnellHistory.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea39.Area3DStyle.Inclination = 15
        ChartArea39.Area3DStyle.IsClustered = True
        ChartArea39.Area3DStyle.IsRightAngleAxes = False
        ChartArea39.Area3DStyle.Perspective = 10
        ChartArea39.Area3DStyle.Rotation = 10
        ChartArea39.Area3DStyle.WallWidth = 0
        ChartArea39.AxisX.IsLabelAutoFit = False
        ChartArea39.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea39.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea39.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea39.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea39.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea39.AxisY.IsLabelAutoFit = False
        ChartArea39.AxisY.IsStartedFromZero = False
        ChartArea39.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea39.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea39.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea39.BackColor = System.Drawing.Color.Black
        ChartArea39.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea39.BackSecondaryColor = System.Drawing.Color.DimGray
        ChartArea39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea39.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea39.CursorX.IsUserEnabled = True
        ChartArea39.CursorX.IsUserSelectionEnabled = True
        ChartArea39.CursorY.IsUserEnabled = True
        ChartArea39.CursorY.IsUserSelectionEnabled = True
        ChartArea39.Name = "Kurs"
        ChartArea39.Position.Auto = False
        ChartArea39.Position.Height = 62.0!
        ChartArea39.Position.Width = 92.0!
        ChartArea39.Position.X = 1.0!
        ChartArea39.Position.Y = 10.0!
        ChartArea39.ShadowColor = System.Drawing.Color.Transparent
        ChartArea40.AlignWithChartArea = "Kurs"
        ChartArea40.Area3DStyle.Inclination = 15
        ChartArea40.Area3DStyle.IsClustered = True
        ChartArea40.Area3DStyle.IsRightAngleAxes = False
        ChartArea40.Area3DStyle.Perspective = 10
        ChartArea40.Area3DStyle.Rotation = 10
        ChartArea40.Area3DStyle.WallWidth = 0
        ChartArea40.AxisY.TitleForeColor = System.Drawing.Color.White
        ChartArea40.AxisY2.TitleForeColor = System.Drawing.Color.White
        ChartArea40.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(228, Byte), Integer))
        ChartArea40.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea40.BackSecondaryColor = System.Drawing.Color.White
        ChartArea40.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea40.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea40.Name = "Umsatz"
        ChartArea40.Position.Auto = False
        ChartArea40.Position.Height = 25.0!
        ChartArea40.Position.Width = 92.0!
        ChartArea40.Position.X = 1.0!
        ChartArea40.Position.Y = 71.0!
        ChartArea40.ShadowColor = System.Drawing.Color.Transparent
        chaSchnellHistory.ChartAreas.Add(ChartArea39)
        chaSchnellHistory.ChartAreas.Add(ChartArea40)
        Legend38.Alignment = System.Drawing.StringAlignment.Far
        Legend38.BackColor = System.Drawing.Color.Transparent
        Legend38.DockedToChartArea = "Kurs"
        Legend38.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend38.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Legend38.IsDockedInsideChartArea = False
        Legend38.IsTextAutoFit = False
        Legend38.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend38.Name = "Legende"
        chaSchnellHistory.Legends.Add(Legend38)
        chaSchnellHistory.Name = "chaSchnellHistory"
        Series112.ChartArea = "Kurs"
        Series112.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Stock
        Series112.IsVisibleInLegend = False
        Series112.Legend = "Legende"
        Series112.Name = "Kurs"
        Series112.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series112.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series112.YValuesPerPoint = 4
        Series113.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Series113.ChartArea = "Umsatz"
        Series113.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(10, Byte), Integer))
        Series113.IsVisibleInLegend = False
        Series113.Legend = "Legende"
        Series113.Name = "Umsatz"
        Series113.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series114.ChartArea = "Kurs"
        Series114.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series114.IsVisibleInLegend = False
        Series114.Legend = "Legende"
        Series114.Name = "30Tage"
        Series114.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series114.YValuesPerPoint = 4
        chaSchnellHistory.Series.Add(Series112)
        chaSchnellHistory.Series.Add(Series113)
        chaSchnellHistory.Series.Add(Series114)
        HelpProvider1.SetShowHelp(chaSchnellHistory, CType(resources.GetObject("chaSchnellHistory.ShowHelp"), Boolean))
        Title38.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title38.Name = "Title1"
        Title38.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title38.ShadowOffset = 3
        chaSchnellHistory.Titles.Add(Title38)
        resources.ApplyResources(LblAktie2, "LblAktie2")
        LblAktie2.BackColor = System.Drawing.Color.Transparent
        LblAktie2.ForeColor = System.Drawing.Color.Yellow
        LblAktie2.Name = "LblAktie2"
        HelpProvider1.SetShowHelp(LblAktie2, CType(resources.GetObject("LblAktie2.ShowHelp"), Boolean))
        resources.ApplyResources(PanSchnellNews, "PanSchnellNews")
        PanSchnellNews.Controls.Add(Me.LvSchnellNews)
        PanSchnellNews.Name = "PanSchnellNews"
        resources.ApplyResources(LvSchnellNews, "LvSchnellNews")
        LvSchnellNews.BackColor = System.Drawing.Color.Black
        LvSchnellNews.ForeColor = System.Drawing.Color.White
        LvSchnellNews.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader34})
        LvSchnellNews.HideSelection = False
        LvSchnellNews.Name = "LvSchnellNews"
        LvSchnellNews.UseCompatibleStateImageBehavior = False
        LvSchnellNews.View = System.Windows.Forms.View.Details
        resources.ApplyResources(ColumnHeader34, "ColumnHeader34")
        resources.ApplyResources(TpKennungen, "TpKennungen")
        TpKennungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TpKennungen.Controls.Add(Me.btnOnlineAnlegen)
        TpKennungen.Controls.Add(Me.ChkFavorit)
        TpKennungen.Controls.Add(Me.TxtKennungWikipedia)
        TpKennungen.Controls.Add(Me.Label93)
        TpKennungen.Controls.Add(Me.CboWaehrungStammdaten)
        TpKennungen.Controls.Add(Me.Label32)
        TpKennungen.Controls.Add(Me.CboSpekulation)
        TpKennungen.Controls.Add(Me.BtnShowBrowser)
        TpKennungen.Controls.Add(Me.txtUID)
        TpKennungen.Controls.Add(Me.webBrowser1)
        TpKennungen.Controls.Add(Me.chkOnlineAnlegen)
        TpKennungen.Controls.Add(Me.ChartGleich)
        TpKennungen.Controls.Add(Me.Label16)
        TpKennungen.Controls.Add(Me.ChartAuf)
        TpKennungen.Controls.Add(Me.Label9)
        TpKennungen.Controls.Add(Me.ChartAb)
        TpKennungen.Controls.Add(Me.Label10)
        TpKennungen.Controls.Add(Me.txtSuchname)
        TpKennungen.Controls.Add(Me.Label11)
        TpKennungen.Controls.Add(Me.txtTicker)
        TpKennungen.Controls.Add(Me.Label12)
        TpKennungen.Controls.Add(Me.txtTicker2)
        TpKennungen.Controls.Add(Me.Label13)
        TpKennungen.Controls.Add(Me.txtISIN)
        TpKennungen.Controls.Add(Me.Label14)
        TpKennungen.Controls.Add(Me.txtWKN)
        TpKennungen.Controls.Add(Me.Label15)
        TpKennungen.Controls.Add(Me.ChkLoeschschutzKurseNachrichten)
        TpKennungen.Controls.Add(Me.txtSplittingfaktor)
        TpKennungen.Controls.Add(Me.Label20)
        TpKennungen.Controls.Add(Me.Label19)
        TpKennungen.Controls.Add(Me.cboArt)
        TpKennungen.Controls.Add(Me.Label18)
        TpKennungen.Controls.Add(Me.cboSegment)
        TpKennungen.Controls.Add(Me.Label17)
        TpKennungen.Controls.Add(Me.cboSegment2)
        TpKennungen.Controls.Add(Me.cboSegment3)
        TpKennungen.Controls.Add(Me.cboBranche)
        TpKennungen.Controls.Add(Me.txtIntradayYahoo)
        TpKennungen.Controls.Add(Me.Label82)
        TpKennungen.Name = "TpKennungen"
        HelpProvider1.SetShowHelp(TpKennungen, CType(resources.GetObject("TpKennungen.ShowHelp"), Boolean))
        btnOnlineAnlegen.BackColor = System.Drawing.Color.Transparent
        btnOnlineAnlegen.Image = My.Resources.Resources.i_welt1
        resources.ApplyResources(btnOnlineAnlegen, "btnOnlineAnlegen")
        btnOnlineAnlegen.Name = "btnOnlineAnlegen"
        HelpProvider1.SetShowHelp(btnOnlineAnlegen, CType(resources.GetObject("btnOnlineAnlegen.ShowHelp"), Boolean))
        btnOnlineAnlegen.UseVisualStyleBackColor = False
        ChkFavorit.BackColor = System.Drawing.Color.Transparent
        ChkFavorit.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(ChkFavorit, "ChkFavorit")
        ChkFavorit.Name = "ChkFavorit"
        HelpProvider1.SetShowHelp(ChkFavorit, CType(resources.GetObject("ChkFavorit.ShowHelp"), Boolean))
        ChkFavorit.UseVisualStyleBackColor = False
        resources.ApplyResources(Label93, "Label93")
        Label93.BackColor = System.Drawing.Color.Transparent
        Label93.ForeColor = System.Drawing.Color.White
        Label93.Name = "Label93"
        HelpProvider1.SetShowHelp(Label93, CType(resources.GetObject("Label93.ShowHelp"), Boolean))
        CboWaehrungStammdaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(CboWaehrungStammdaten, "CboWaehrungStammdaten")
        CboWaehrungStammdaten.ForeColor = System.Drawing.Color.Yellow
        CboWaehrungStammdaten.FormattingEnabled = True
        CboWaehrungStammdaten.Name = "CboWaehrungStammdaten"
        HelpProvider1.SetShowHelp(CboWaehrungStammdaten, CType(resources.GetObject("CboWaehrungStammdaten.ShowHelp"), Boolean))
        resources.ApplyResources(BtnShowBrowser, "BtnShowBrowser")
        BtnShowBrowser.BackColor = System.Drawing.Color.Transparent
        BtnShowBrowser.Image = My.Resources.Resources.grSchreiben
        BtnShowBrowser.Name = "BtnShowBrowser"
        HelpProvider1.SetShowHelp(BtnShowBrowser, CType(resources.GetObject("BtnShowBrowser.ShowHelp"), Boolean))
        BtnShowBrowser.UseVisualStyleBackColor = False
        resources.ApplyResources(txtUID, "txtUID")
        txtUID.BackColor = System.Drawing.Color.Transparent
        txtUID.ForeColor = System.Drawing.Color.White
        txtUID.Name = "txtUID"
        HelpProvider1.SetShowHelp(txtUID, CType(resources.GetObject("txtUID.ShowHelp"), Boolean))
        resources.ApplyResources(webBrowser1, "webBrowser1")
        webBrowser1.Name = "webBrowser1"
        HelpProvider1.SetShowHelp(webBrowser1, CType(resources.GetObject("webBrowser1.ShowHelp"), Boolean))
        chkOnlineAnlegen.BackColor = System.Drawing.Color.Transparent
        chkOnlineAnlegen.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(chkOnlineAnlegen, "chkOnlineAnlegen")
        chkOnlineAnlegen.Name = "chkOnlineAnlegen"
        HelpProvider1.SetShowHelp(chkOnlineAnlegen, CType(resources.GetObject("chkOnlineAnlegen.ShowHelp"), Boolean))
        chkOnlineAnlegen.UseVisualStyleBackColor = False
        resources.ApplyResources(Label82, "Label82")
        Label82.ForeColor = System.Drawing.Color.White
        Label82.Name = "Label82"
        HelpProvider1.SetShowHelp(Label82, CType(resources.GetObject("Label82.ShowHelp"), Boolean))
        resources.ApplyResources(TpStatistik, "TpStatistik")
        TpStatistik.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TpStatistik.Controls.Add(Me.Label34)
        TpStatistik.Controls.Add(Me.lblKurspflegedatum)
        TpStatistik.Controls.Add(Me.Label24)
        TpStatistik.Controls.Add(Me.lblDividendeDatum)
        TpStatistik.Controls.Add(Me.Label25)
        TpStatistik.Controls.Add(Me.TxtBuchwert)
        TpStatistik.Controls.Add(Me.Label26)
        TpStatistik.Controls.Add(Me.Label38)
        TpStatistik.Controls.Add(Me.Label27)
        TpStatistik.Controls.Add(Me.Label28)
        TpStatistik.Controls.Add(Me.TxtLetzteMeldung)
        TpStatistik.Controls.Add(Me.Label29)
        TpStatistik.Controls.Add(Me.TxtBoersenwert)
        TpStatistik.Controls.Add(Me.Label30a)
        TpStatistik.Controls.Add(Me.TxtMarktkapitalisierung)
        TpStatistik.Controls.Add(Me.Label31)
        TpStatistik.Controls.Add(Me.TxtNettoKonzernumsatz)
        TpStatistik.Controls.Add(Me.TxtStreubesitz)
        TpStatistik.Controls.Add(Me.Label33a)
        TpStatistik.Controls.Add(Me.TxtStammkapital)
        TpStatistik.Controls.Add(Me.TxtDividende)
        TpStatistik.Controls.Add(Me.TxtCashflow)
        TpStatistik.Controls.Add(Me.TxtGewinn)
        TpStatistik.Name = "TpStatistik"
        HelpProvider1.SetShowHelp(TpStatistik, CType(resources.GetObject("TpStatistik.ShowHelp"), Boolean))
        TpInformationen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TpInformationen.Controls.Add(Me.TableLayoutPanel1)
        TpInformationen.Controls.Add(Me.BtnInternetConsorsbank)
        TpInformationen.Controls.Add(Me.Label34a)
        TpInformationen.Controls.Add(Me.Label40)
        TpInformationen.Controls.Add(Me.TxtEmissionsjahr)
        TpInformationen.Controls.Add(Me.Label39)
        TpInformationen.Controls.Add(Me.TxtLetzteHV)
        TpInformationen.Controls.Add(Me.Label37)
        TpInformationen.Controls.Add(Me.TxtNaechsteHV)
        TpInformationen.Controls.Add(Me.Label35a)
        TpInformationen.Controls.Add(Me.TxtAusgabeaufschlag)
        TpInformationen.Controls.Add(Me.TxtVermGebuehren)
        TpInformationen.Controls.Add(Me.Label83)
        TpInformationen.Controls.Add(Me.TxtIntradayConsorsbank)
        resources.ApplyResources(TpInformationen, "TpInformationen")
        TpInformationen.Name = "TpInformationen"
        HelpProvider1.SetShowHelp(TpInformationen, CType(resources.GetObject("TpInformationen.ShowHelp"), Boolean))
        resources.ApplyResources(TableLayoutPanel1, "TableLayoutPanel1")
        TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        Panel2.Controls.Add(Me.BtnStammdatenAnmerkungenSchrift)
        Panel2.Controls.Add(Me.BtnTAB)
        Panel2.Controls.Add(Me.Label41)
        Panel2.Controls.Add(Me.RtbAnmerkungen)
        resources.ApplyResources(Panel2, "Panel2")
        Panel2.Name = "Panel2"
        resources.ApplyResources(BtnStammdatenAnmerkungenSchrift, "BtnStammdatenAnmerkungenSchrift")
        BtnStammdatenAnmerkungenSchrift.BackColor = System.Drawing.Color.Transparent
        BtnStammdatenAnmerkungenSchrift.Name = "BtnStammdatenAnmerkungenSchrift"
        HelpProvider1.SetShowHelp(BtnStammdatenAnmerkungenSchrift, CType(resources.GetObject("BtnStammdatenAnmerkungenSchrift.ShowHelp"), Boolean))
        BtnStammdatenAnmerkungenSchrift.UseVisualStyleBackColor = False
        resources.ApplyResources(BtnTAB, "BtnTAB")
        BtnTAB.BackColor = System.Drawing.Color.Transparent
        BtnTAB.Name = "BtnTAB"
        HelpProvider1.SetShowHelp(BtnTAB, CType(resources.GetObject("BtnTAB.ShowHelp"), Boolean))
        BtnTAB.UseVisualStyleBackColor = False
        Panel3.Controls.Add(Me.LblWikipediaEintrag)
        Panel3.Controls.Add(Me.WbWikipedia)
        resources.ApplyResources(Panel3, "Panel3")
        Panel3.Name = "Panel3"
        resources.ApplyResources(LblWikipediaEintrag, "LblWikipediaEintrag")
        LblWikipediaEintrag.ForeColor = System.Drawing.Color.White
        LblWikipediaEintrag.Name = "LblWikipediaEintrag"
        HelpProvider1.SetShowHelp(LblWikipediaEintrag, CType(resources.GetObject("LblWikipediaEintrag.ShowHelp"), Boolean))
        resources.ApplyResources(WbWikipedia, "WbWikipedia")
        WbWikipedia.Name = "WbWikipedia"
    End Sub

End Class
