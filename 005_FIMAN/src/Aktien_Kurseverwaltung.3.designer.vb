Partial Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur wird vom Windows Form-Designer benötigt.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Kurseverwaltung))
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueSuchnameSuchen, CType(resources.GetObject("BtnServiceMenueSuchnameSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueSuchnameSuchen.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.BtnServiceMenueISINSuchen, "BtnServiceMenueISINSuchen")
        Me.BtnServiceMenueISINSuchen.Name = "BtnServiceMenueISINSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueISINSuchen, CType(resources.GetObject("BtnServiceMenueISINSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueISINSuchen.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.BtnServiceMenueIndexSuchen, "BtnServiceMenueIndexSuchen")
        Me.BtnServiceMenueIndexSuchen.Name = "BtnServiceMenueIndexSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueIndexSuchen, CType(resources.GetObject("BtnServiceMenueIndexSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueIndexSuchen.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.BtnServiceMenueInfoSuchen, "BtnServiceMenueInfoSuchen")
        Me.BtnServiceMenueInfoSuchen.Name = "BtnServiceMenueInfoSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueInfoSuchen, CType(resources.GetObject("BtnServiceMenueInfoSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueInfoSuchen.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.BtnServiceMenueWKNSuchen, "BtnServiceMenueWKNSuchen")
        Me.BtnServiceMenueWKNSuchen.Name = "BtnServiceMenueWKNSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueWKNSuchen, CType(resources.GetObject("BtnServiceMenueWKNSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueWKNSuchen.UseVisualStyleBackColor = True
        '
        'BtnSchliessenSubmenue
        '
        Me.BtnSchliessenSubmenue.BackColor = System.Drawing.Color.Transparent
        Me.BtnSchliessenSubmenue.Image = My.Resources.Resources.btnFensterSchliessen
        resources.ApplyResources(Me.BtnSchliessenSubmenue, "BtnSchliessenSubmenue")
        Me.BtnSchliessenSubmenue.Name = "BtnSchliessenSubmenue"
        Me.HelpProvider1.SetShowHelp(Me.BtnSchliessenSubmenue, CType(resources.GetObject("BtnSchliessenSubmenue.ShowHelp"), Boolean))
        Me.BtnSchliessenSubmenue.UseVisualStyleBackColor = False
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.Label95.Name = "Label95"
        Me.HelpProvider1.SetShowHelp(Me.Label95, CType(resources.GetObject("Label95.ShowHelp"), Boolean))
        '
        'BtnServiceMenueMehrereWerteLoeschen
        '
        resources.ApplyResources(Me.BtnServiceMenueMehrereWerteLoeschen, "BtnServiceMenueMehrereWerteLoeschen")
        Me.BtnServiceMenueMehrereWerteLoeschen.Name = "BtnServiceMenueMehrereWerteLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueMehrereWerteLoeschen, CType(resources.GetObject("BtnServiceMenueMehrereWerteLoeschen.ShowHelp"), Boolean))
        Me.BtnServiceMenueMehrereWerteLoeschen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueKurszeitraumLoeschenAlle
        '
        resources.ApplyResources(Me.BtnServiceMenueKurszeitraumLoeschenAlle, "BtnServiceMenueKurszeitraumLoeschenAlle")
        Me.BtnServiceMenueKurszeitraumLoeschenAlle.Name = "BtnServiceMenueKurszeitraumLoeschenAlle"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueKurszeitraumLoeschenAlle, CType(resources.GetObject("BtnServiceMenueKurszeitraumLoeschenAlle.ShowHelp"), Boolean))
        Me.BtnServiceMenueKurszeitraumLoeschenAlle.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueKurszeitraumLoeschen
        '
        resources.ApplyResources(Me.BtnServiceMenueKurszeitraumLoeschen, "BtnServiceMenueKurszeitraumLoeschen")
        Me.BtnServiceMenueKurszeitraumLoeschen.Name = "BtnServiceMenueKurszeitraumLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueKurszeitraumLoeschen, CType(resources.GetObject("BtnServiceMenueKurszeitraumLoeschen.ShowHelp"), Boolean))
        Me.BtnServiceMenueKurszeitraumLoeschen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueFondsSuchen
        '
        resources.ApplyResources(Me.BtnServiceMenueFondsSuchen, "BtnServiceMenueFondsSuchen")
        Me.BtnServiceMenueFondsSuchen.Name = "BtnServiceMenueFondsSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueFondsSuchen, CType(resources.GetObject("BtnServiceMenueFondsSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueFondsSuchen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueAktienSuchen
        '
        resources.ApplyResources(Me.BtnServiceMenueAktienSuchen, "BtnServiceMenueAktienSuchen")
        Me.BtnServiceMenueAktienSuchen.Name = "BtnServiceMenueAktienSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueAktienSuchen, CType(resources.GetObject("BtnServiceMenueAktienSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueAktienSuchen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueAlleWerteSuchen
        '
        resources.ApplyResources(Me.BtnServiceMenueAlleWerteSuchen, "BtnServiceMenueAlleWerteSuchen")
        Me.BtnServiceMenueAlleWerteSuchen.Name = "BtnServiceMenueAlleWerteSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueAlleWerteSuchen, CType(resources.GetObject("BtnServiceMenueAlleWerteSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueAlleWerteSuchen.UseVisualStyleBackColor = True
        '
        'Ribbon1
        '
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
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Tabs.Add(Me.RtKursverwaltung)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RtKursverwaltung
        '
        Me.RtKursverwaltung.Panels.Add(Me.RpModul)
        Me.RtKursverwaltung.Panels.Add(Me.RpRefresh)
        Me.RtKursverwaltung.Panels.Add(Me.RpEditieren)
        Me.RtKursverwaltung.Panels.Add(Me.RpGrafik)
        Me.RtKursverwaltung.Panels.Add(Me.RpAktionen)
        Me.RtKursverwaltung.Panels.Add(Me.RpHilfe)
        resources.ApplyResources(Me.RtKursverwaltung, "RtKursverwaltung")
        '
        'RpModul
        '
        Me.RpModul.Items.Add(Me.RbModulBeenden)
        resources.ApplyResources(Me.RpModul, "RpModul")
        '
        'RbModulBeenden
        '
        Me.RbModulBeenden.Image = My.Resources.Resources.btnZurueck48
        Me.RbModulBeenden.SmallImage = CType(resources.GetObject("RbModulBeenden.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbModulBeenden, "RbModulBeenden")
        '
        'RpRefresh
        '
        Me.RpRefresh.Items.Add(Me.RbRefresh)
        resources.ApplyResources(Me.RpRefresh, "RpRefresh")
        '
        'RbRefresh
        '
        Me.RbRefresh.Image = My.Resources.Resources.btnRefresh481
        Me.RbRefresh.SmallImage = CType(resources.GetObject("RbRefresh.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbRefresh, "RbRefresh")
        '
        'RpEditieren
        '
        Me.RpEditieren.Items.Add(Me.RbNeu)
        Me.RpEditieren.Items.Add(Me.RbHinzufuegen)
        Me.RpEditieren.Items.Add(Me.RbAendern)
        Me.RpEditieren.Items.Add(Me.RbLoeschen)
        resources.ApplyResources(Me.RpEditieren, "RpEditieren")
        '
        'RbNeu
        '
        Me.RbNeu.Image = My.Resources.Resources.btnNeu48
        Me.RbNeu.SmallImage = CType(resources.GetObject("RbNeu.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbNeu, "RbNeu")
        '
        'RbHinzufuegen
        '
        Me.RbHinzufuegen.Image = My.Resources.Resources.btnHinzufuegen48
        Me.RbHinzufuegen.SmallImage = CType(resources.GetObject("RbHinzufuegen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbHinzufuegen, "RbHinzufuegen")
        '
        'RbAendern
        '
        Me.RbAendern.Image = My.Resources.Resources.btnAendern48
        Me.RbAendern.SmallImage = CType(resources.GetObject("RbAendern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAendern, "RbAendern")
        '
        'RbLoeschen
        '
        Me.RbLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.RbLoeschen.SmallImage = CType(resources.GetObject("RbLoeschen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbLoeschen, "RbLoeschen")
        '
        'RpGrafik
        '
        Me.RpGrafik.Items.Add(Me.RbGrafik)
        resources.ApplyResources(Me.RpGrafik, "RpGrafik")
        '
        'RbGrafik
        '
        Me.RbGrafik.Image = My.Resources.Resources.BtnChart
        Me.RbGrafik.SmallImage = CType(resources.GetObject("RbGrafik.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbGrafik, "RbGrafik")
        '
        'RpAktionen
        '
        Me.RpAktionen.Items.Add(Me.RbChartVergleich)
        Me.RpAktionen.Items.Add(Me.RibbonSeparator1)
        Me.RpAktionen.Items.Add(Me.RbImport)
        Me.RpAktionen.Items.Add(Me.RbWachstumswerte)
        Me.RpAktionen.Items.Add(Me.RibbonSeparator2)
        Me.RpAktionen.Items.Add(Me.RbNews)
        Me.RpAktionen.Items.Add(Me.RbVotum)
        resources.ApplyResources(Me.RpAktionen, "RpAktionen")
        '
        'RbChartVergleich
        '
        Me.RbChartVergleich.Image = My.Resources.Resources._16karrow_forward
        Me.RbChartVergleich.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbChartVergleich.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbChartVergleich, "RbChartVergleich")
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        '
        'RbImport
        '
        Me.RbImport.Image = My.Resources.Resources._16karrow_forward
        Me.RbImport.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbImport.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbImport, "RbImport")
        '
        'RbWachstumswerte
        '
        Me.RbWachstumswerte.Image = My.Resources.Resources._16karrow_forward
        Me.RbWachstumswerte.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbWachstumswerte.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbWachstumswerte, "RbWachstumswerte")
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        '
        'RbNews
        '
        Me.RbNews.Image = My.Resources.Resources._16karrow_forward
        Me.RbNews.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbNews.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbNews, "RbNews")
        '
        'RbVotum
        '
        Me.RbVotum.Image = My.Resources.Resources._16karrow_forward
        Me.RbVotum.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbVotum.SmallImage = My.Resources.Resources._16karrow_forward
        resources.ApplyResources(Me.RbVotum, "RbVotum")
        '
        'RpHilfe
        '
        Me.RpHilfe.Items.Add(Me.RbHilfe)
        Me.RpHilfe.Items.Add(Me.RbAssistent)
        resources.ApplyResources(Me.RpHilfe, "RpHilfe")
        '
        'RbHilfe
        '
        Me.RbHilfe.Image = My.Resources.Resources.btnHilfe48
        Me.RbHilfe.SmallImage = CType(resources.GetObject("RbHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbHilfe, "RbHilfe")
        '
        'RbAssistent
        '
        Me.RbAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.RbAssistent.SmallImage = My.Resources.Resources.i_Assistent32
        resources.ApplyResources(Me.RbAssistent, "RbAssistent")
        '
        'Aktien_Kurseverwaltung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanKursverwaltung)
        Me.Controls.Add(Me.PanServiceMenue)
        Me.KeyPreview = True
        Me.Name = "Aktien_Kurseverwaltung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanAktuellUnsichtbar.ResumeLayout(False)
        Me.PanAktuellUnsichtbar.PerformLayout()
        CType(Me.ChartAktuell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan52Wochen.ResumeLayout(False)
        Me.pan52Wochen.PerformLayout()
        CType(Me.ChartGleich, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartAuf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartAb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chaHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lbKurs.ResumeLayout(False)
        Me.lbKurs.PerformLayout()
        Me.panHochTiefWerte.ResumeLayout(False)
        Me.panHochTiefWerte.PerformLayout()
        CType(Me.ChaBoerseHeute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanListeZumLoeschen.ResumeLayout(False)
        Me.PanListeZumLoeschen.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.TpNachrichten.ResumeLayout(False)
        Me.TpNachrichten.PerformLayout()
        Me.TpHistorischeKurse.ResumeLayout(False)
        Me.PanHistorischeKurse.ResumeLayout(False)
        Me.PanHistorischeKurse.PerformLayout()
        Me.TpStammdaten.ResumeLayout(False)
        Me.TpStammdaten.PerformLayout()
        Me.TcStammdaten.ResumeLayout(False)
        Me.TpAktuell.ResumeLayout(False)
        Me.TpAktuell.PerformLayout()
        Me.panSchnellChart.ResumeLayout(False)
        CType(Me.chaSchnellHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanSchnellNews.ResumeLayout(False)
        Me.TpKennungen.ResumeLayout(False)
        Me.TpKennungen.PerformLayout()
        Me.TpStatistik.ResumeLayout(False)
        Me.TpStatistik.PerformLayout()
        Me.TpInformationen.ResumeLayout(False)
        Me.TpInformationen.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TcKursverwaltung.ResumeLayout(False)
        Me.TpNotizen.ResumeLayout(False)
        Me.TpNotizen.PerformLayout()
        Me.TpKGV.ResumeLayout(False)
        Me.TpKGV.PerformLayout()
        Me.TpBoerseHeute.ResumeLayout(False)
        Me.TpBoerseHeute.PerformLayout()
        Me.TpBeteiligungen.ResumeLayout(False)
        Me.TpBeteiligungen.PerformLayout()
        Me.TpLinks.ResumeLayout(False)
        Me.TpLinks.PerformLayout()
        CType(Me.WvLinkInhalt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TpVotum.ResumeLayout(False)
        Me.TpVotum.PerformLayout()
        Me.TpEntwicklung.ResumeLayout(False)
        Me.TpDividende.ResumeLayout(False)
        Me.TpDividende.PerformLayout()
        Me.TpVerknuepfungen.ResumeLayout(False)
        Me.TpVerknuepfungen.PerformLayout()
        Me.PanKursverwaltung.ResumeLayout(False)
        Me.PanKursverwaltung.PerformLayout()
        Me.PanServiceMenue.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
