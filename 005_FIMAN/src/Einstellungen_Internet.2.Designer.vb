Partial Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Internet))
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        Me.TabPageFavoriten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPageFavoriten.Controls.Add(Me.Label1)
        Me.TabPageFavoriten.Controls.Add(Me.TextBox1)
        Me.TabPageFavoriten.Controls.Add(Me.Label9)
        Me.TabPageFavoriten.Controls.Add(Me.Label8)
        Me.TabPageFavoriten.Controls.Add(Me.Label7)
        Me.TabPageFavoriten.Controls.Add(Me.Label6)
        Me.TabPageFavoriten.Controls.Add(Me.Text23)
        Me.TabPageFavoriten.Controls.Add(Me.Text16)
        Me.TabPageFavoriten.Controls.Add(Me.Text14)
        resources.ApplyResources(Me.TabPageFavoriten, "TabPageFavoriten")
        Me.TabPageFavoriten.Name = "TabPageFavoriten"
        Me.HelpProvider1.SetShowHelp(Me.TabPageFavoriten, CType(resources.GetObject("TabPageFavoriten.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.HelpProvider1.SetShowHelp(Me.TextBox1, CType(resources.GetObject("TextBox1.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        Me.Text23.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text23.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text23, "Text23")
        Me.Text23.Name = "Text23"
        Me.HelpProvider1.SetShowHelp(Me.Text23, CType(resources.GetObject("Text23.ShowHelp"), Boolean))
        Me.Text16.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text16.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text16, "Text16")
        Me.Text16.Name = "Text16"
        Me.HelpProvider1.SetShowHelp(Me.Text16, CType(resources.GetObject("Text16.ShowHelp"), Boolean))
        Me.Text14.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text14.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text14, "Text14")
        Me.Text14.Name = "Text14"
        Me.HelpProvider1.SetShowHelp(Me.Text14, CType(resources.GetObject("Text14.ShowHelp"), Boolean))
        Me.TabPageAbo.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPageAbo.Controls.Add(Me.BtnWaehrungsanbieterECBAuswahl)
        Me.TabPageAbo.Controls.Add(Me.BtnNtvDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnLeewayAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnMarketstackAuswahl)
        Me.TabPageAbo.Controls.Add(Me.BtnOeffnungszeiten)
        Me.TabPageAbo.Controls.Add(Me.btnFinanzenNetAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnOnvistaDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnArivaDeIndexesAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnMsciComAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnBoerseFrankfurtDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnFinanznachrichtenDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnFinanzpartnerDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnDownloadYahooDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnKurseDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnCortalConsorsDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnAktienBoerseDeAuswahl)
        Me.TabPageAbo.Controls.Add(Me.btnFIMANTermine)
        Me.TabPageAbo.Controls.Add(Me.btnFIMANNachrichten)
        Me.TabPageAbo.Controls.Add(Me.btnFIMANKurse)
        Me.TabPageAbo.Controls.Add(Me.txtGrundfreigabeKennwort)
        Me.TabPageAbo.Controls.Add(Me.txtGrundfreigabeKennung)
        Me.TabPageAbo.Controls.Add(Me.Label15)
        Me.TabPageAbo.Controls.Add(Me.Label14)
        Me.TabPageAbo.Controls.Add(Me.Label13)
        Me.TabPageAbo.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.TabPageAbo, "TabPageAbo")
        Me.TabPageAbo.Name = "TabPageAbo"
        Me.HelpProvider1.SetShowHelp(Me.TabPageAbo, CType(resources.GetObject("TabPageAbo.ShowHelp"), Boolean))
        Me.BtnWaehrungsanbieterECBAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.BtnWaehrungsanbieterECBAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.BtnWaehrungsanbieterECBAuswahl, "BtnWaehrungsanbieterECBAuswahl")
        Me.BtnWaehrungsanbieterECBAuswahl.Name = "BtnWaehrungsanbieterECBAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.BtnWaehrungsanbieterECBAuswahl, CType(resources.GetObject("BtnWaehrungsanbieterECBAuswahl.ShowHelp"), Boolean))
        Me.BtnWaehrungsanbieterECBAuswahl.UseVisualStyleBackColor = False
        Me.BtnNtvDeAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.BtnNtvDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.BtnNtvDeAuswahl, "BtnNtvDeAuswahl")
        Me.BtnNtvDeAuswahl.Name = "BtnNtvDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.BtnNtvDeAuswahl, CType(resources.GetObject("BtnNtvDeAuswahl.ShowHelp"), Boolean))
        Me.BtnNtvDeAuswahl.UseVisualStyleBackColor = False
        Me.btnLeewayAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnLeewayAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnLeewayAuswahl, "btnLeewayAuswahl")
        Me.btnLeewayAuswahl.Name = "btnLeewayAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnLeewayAuswahl, CType(resources.GetObject("btnLeewayAuswahl.ShowHelp"), Boolean))
        Me.btnLeewayAuswahl.UseVisualStyleBackColor = False
        Me.btnMarketstackAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnMarketstackAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnMarketstackAuswahl, "btnMarketstackAuswahl")
        Me.btnMarketstackAuswahl.Name = "btnMarketstackAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnMarketstackAuswahl, CType(resources.GetObject("btnMarketstackAuswahl.ShowHelp"), Boolean))
        Me.btnMarketstackAuswahl.UseVisualStyleBackColor = False
        Me.BtnOeffnungszeiten.BackColor = System.Drawing.Color.Transparent
        Me.BtnOeffnungszeiten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnOeffnungszeiten.Image = My.Resources.Resources.Uhr3
        resources.ApplyResources(Me.BtnOeffnungszeiten, "BtnOeffnungszeiten")
        Me.BtnOeffnungszeiten.Name = "BtnOeffnungszeiten"
        Me.HelpProvider1.SetShowHelp(Me.BtnOeffnungszeiten, CType(resources.GetObject("BtnOeffnungszeiten.ShowHelp"), Boolean))
        Me.BtnOeffnungszeiten.UseVisualStyleBackColor = False
        Me.btnFinanzenNetAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnFinanzenNetAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnFinanzenNetAuswahl, "btnFinanzenNetAuswahl")
        Me.btnFinanzenNetAuswahl.Name = "btnFinanzenNetAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnFinanzenNetAuswahl, CType(resources.GetObject("btnFinanzenNetAuswahl.ShowHelp"), Boolean))
        Me.btnFinanzenNetAuswahl.UseVisualStyleBackColor = False
        Me.btnOnvistaDeAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnOnvistaDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnOnvistaDeAuswahl, "btnOnvistaDeAuswahl")
        Me.btnOnvistaDeAuswahl.Name = "btnOnvistaDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnOnvistaDeAuswahl, CType(resources.GetObject("btnOnvistaDeAuswahl.ShowHelp"), Boolean))
        Me.btnOnvistaDeAuswahl.UseVisualStyleBackColor = False
        Me.btnArivaDeIndexesAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnArivaDeIndexesAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnArivaDeIndexesAuswahl, "btnArivaDeIndexesAuswahl")
        Me.btnArivaDeIndexesAuswahl.Name = "btnArivaDeIndexesAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnArivaDeIndexesAuswahl, CType(resources.GetObject("btnArivaDeIndexesAuswahl.ShowHelp"), Boolean))
        Me.btnArivaDeIndexesAuswahl.UseVisualStyleBackColor = False
        Me.btnMsciComAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnMsciComAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnMsciComAuswahl, "btnMsciComAuswahl")
        Me.btnMsciComAuswahl.Name = "btnMsciComAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnMsciComAuswahl, CType(resources.GetObject("btnMsciComAuswahl.ShowHelp"), Boolean))
        Me.btnMsciComAuswahl.UseVisualStyleBackColor = False
        Me.btnBoerseFrankfurtDeAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnBoerseFrankfurtDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnBoerseFrankfurtDeAuswahl, "btnBoerseFrankfurtDeAuswahl")
        Me.btnBoerseFrankfurtDeAuswahl.Name = "btnBoerseFrankfurtDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnBoerseFrankfurtDeAuswahl, CType(resources.GetObject("btnBoerseFrankfurtDeAuswahl.ShowHelp"), Boolean))
        Me.btnBoerseFrankfurtDeAuswahl.UseVisualStyleBackColor = False
        Me.btnFinanznachrichtenDeAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnFinanznachrichtenDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnFinanznachrichtenDeAuswahl, "btnFinanznachrichtenDeAuswahl")
        Me.btnFinanznachrichtenDeAuswahl.Name = "btnFinanznachrichtenDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnFinanznachrichtenDeAuswahl, CType(resources.GetObject("btnFinanznachrichtenDeAuswahl.ShowHelp"), Boolean))
        Me.btnFinanznachrichtenDeAuswahl.UseVisualStyleBackColor = False
        Me.btnFinanzpartnerDeAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnFinanzpartnerDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnFinanzpartnerDeAuswahl, "btnFinanzpartnerDeAuswahl")
        Me.btnFinanzpartnerDeAuswahl.Name = "btnFinanzpartnerDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnFinanzpartnerDeAuswahl, CType(resources.GetObject("btnFinanzpartnerDeAuswahl.ShowHelp"), Boolean))
        Me.btnFinanzpartnerDeAuswahl.UseVisualStyleBackColor = False
        Me.btnDownloadYahooDeAuswahl.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnDownloadYahooDeAuswahl, "btnDownloadYahooDeAuswahl")
        Me.btnDownloadYahooDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDownloadYahooDeAuswahl.Name = "btnDownloadYahooDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnDownloadYahooDeAuswahl, CType(resources.GetObject("btnDownloadYahooDeAuswahl.ShowHelp"), Boolean))
        Me.btnDownloadYahooDeAuswahl.UseVisualStyleBackColor = False
        Me.btnKurseDeAuswahl.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnKurseDeAuswahl, "btnKurseDeAuswahl")
        Me.btnKurseDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKurseDeAuswahl.Name = "btnKurseDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnKurseDeAuswahl, CType(resources.GetObject("btnKurseDeAuswahl.ShowHelp"), Boolean))
        Me.btnKurseDeAuswahl.UseVisualStyleBackColor = False
        Me.btnCortalConsorsDeAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnCortalConsorsDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnCortalConsorsDeAuswahl, "btnCortalConsorsDeAuswahl")
        Me.btnCortalConsorsDeAuswahl.Name = "btnCortalConsorsDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnCortalConsorsDeAuswahl, CType(resources.GetObject("btnCortalConsorsDeAuswahl.ShowHelp"), Boolean))
        Me.btnCortalConsorsDeAuswahl.UseVisualStyleBackColor = False
        Me.btnAktienBoerseDeAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.btnAktienBoerseDeAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnAktienBoerseDeAuswahl, "btnAktienBoerseDeAuswahl")
        Me.btnAktienBoerseDeAuswahl.Name = "btnAktienBoerseDeAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.btnAktienBoerseDeAuswahl, CType(resources.GetObject("btnAktienBoerseDeAuswahl.ShowHelp"), Boolean))
        Me.btnAktienBoerseDeAuswahl.UseVisualStyleBackColor = False
        Me.btnFIMANTermine.BackColor = System.Drawing.Color.Transparent
        Me.btnFIMANTermine.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnFIMANTermine, "btnFIMANTermine")
        Me.btnFIMANTermine.Name = "btnFIMANTermine"
        Me.HelpProvider1.SetShowHelp(Me.btnFIMANTermine, CType(resources.GetObject("btnFIMANTermine.ShowHelp"), Boolean))
        Me.btnFIMANTermine.UseVisualStyleBackColor = False
        Me.btnFIMANNachrichten.BackColor = System.Drawing.Color.Transparent
        Me.btnFIMANNachrichten.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnFIMANNachrichten, "btnFIMANNachrichten")
        Me.btnFIMANNachrichten.Name = "btnFIMANNachrichten"
        Me.HelpProvider1.SetShowHelp(Me.btnFIMANNachrichten, CType(resources.GetObject("btnFIMANNachrichten.ShowHelp"), Boolean))
        Me.btnFIMANNachrichten.UseVisualStyleBackColor = False
        Me.btnFIMANKurse.BackColor = System.Drawing.Color.Transparent
        Me.btnFIMANKurse.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnFIMANKurse, "btnFIMANKurse")
        Me.btnFIMANKurse.Name = "btnFIMANKurse"
        Me.HelpProvider1.SetShowHelp(Me.btnFIMANKurse, CType(resources.GetObject("btnFIMANKurse.ShowHelp"), Boolean))
        Me.btnFIMANKurse.UseVisualStyleBackColor = False
        Me.txtGrundfreigabeKennwort.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtGrundfreigabeKennwort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrundfreigabeKennwort.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtGrundfreigabeKennwort, "txtGrundfreigabeKennwort")
        Me.txtGrundfreigabeKennwort.Name = "txtGrundfreigabeKennwort"
        Me.HelpProvider1.SetShowHelp(Me.txtGrundfreigabeKennwort, CType(resources.GetObject("txtGrundfreigabeKennwort.ShowHelp"), Boolean))
        Me.txtGrundfreigabeKennung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtGrundfreigabeKennung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrundfreigabeKennung.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtGrundfreigabeKennung, "txtGrundfreigabeKennung")
        Me.txtGrundfreigabeKennung.Name = "txtGrundfreigabeKennung"
        Me.HelpProvider1.SetShowHelp(Me.txtGrundfreigabeKennung, CType(resources.GetObject("txtGrundfreigabeKennung.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanTermine, "PanTermine")
        Me.PanTermine.BackColor = System.Drawing.Color.Transparent
        Me.PanTermine.Controls.Add(Me.txtTermineNaechsteDatei)
        Me.PanTermine.Controls.Add(Me.Label34)
        Me.PanTermine.Controls.Add(Me.btnFIMANTermineZurueck)
        Me.PanTermine.Controls.Add(Me.Label32)
        Me.PanTermine.Controls.Add(Me.Label30)
        Me.PanTermine.Name = "PanTermine"
        Me.HelpProvider1.SetShowHelp(Me.PanTermine, CType(resources.GetObject("PanTermine.ShowHelp"), Boolean))
        Me.txtTermineNaechsteDatei.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTermineNaechsteDatei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTermineNaechsteDatei.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtTermineNaechsteDatei, "txtTermineNaechsteDatei")
        Me.txtTermineNaechsteDatei.Name = "txtTermineNaechsteDatei"
        Me.HelpProvider1.SetShowHelp(Me.txtTermineNaechsteDatei, CType(resources.GetObject("txtTermineNaechsteDatei.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        resources.ApplyResources(Me.btnFIMANTermineZurueck, "btnFIMANTermineZurueck")
        Me.btnFIMANTermineZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnFIMANTermineZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnFIMANTermineZurueck.Name = "btnFIMANTermineZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnFIMANTermineZurueck, CType(resources.GetObject("btnFIMANTermineZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnFIMANTermineZurueck, resources.GetString("btnFIMANTermineZurueck.ToolTip"))
        Me.btnFIMANTermineZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanFIMANNachrichten, "PanFIMANNachrichten")
        Me.PanFIMANNachrichten.BackColor = System.Drawing.Color.Transparent
        Me.PanFIMANNachrichten.Controls.Add(Me.txtNewsNaechsteDatei)
        Me.PanFIMANNachrichten.Controls.Add(Me.Label35)
        Me.PanFIMANNachrichten.Controls.Add(Me.Label37)
        Me.PanFIMANNachrichten.Controls.Add(Me.btnFIMANNachrichtenZurueck)
        Me.PanFIMANNachrichten.Controls.Add(Me.Label33)
        Me.PanFIMANNachrichten.Name = "PanFIMANNachrichten"
        Me.HelpProvider1.SetShowHelp(Me.PanFIMANNachrichten, CType(resources.GetObject("PanFIMANNachrichten.ShowHelp"), Boolean))
        Me.txtNewsNaechsteDatei.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtNewsNaechsteDatei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewsNaechsteDatei.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtNewsNaechsteDatei, "txtNewsNaechsteDatei")
        Me.txtNewsNaechsteDatei.Name = "txtNewsNaechsteDatei"
        Me.HelpProvider1.SetShowHelp(Me.txtNewsNaechsteDatei, CType(resources.GetObject("txtNewsNaechsteDatei.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        resources.ApplyResources(Me.btnFIMANNachrichtenZurueck, "btnFIMANNachrichtenZurueck")
        Me.btnFIMANNachrichtenZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnFIMANNachrichtenZurueck.Image = My.Resources.Resources.LeftBackButtonEnabled
        Me.btnFIMANNachrichtenZurueck.Name = "btnFIMANNachrichtenZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnFIMANNachrichtenZurueck, CType(resources.GetObject("btnFIMANNachrichtenZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnFIMANNachrichtenZurueck, resources.GetString("btnFIMANNachrichtenZurueck.ToolTip"))
        Me.btnFIMANNachrichtenZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanFIMANKurse, "PanFIMANKurse")
        Me.PanFIMANKurse.BackColor = System.Drawing.Color.Transparent
        Me.PanFIMANKurse.Controls.Add(Me.btnFIMANKurseStandard)
        Me.PanFIMANKurse.Controls.Add(Me.Label47)
        Me.PanFIMANKurse.Controls.Add(Me.Label46)
        Me.PanFIMANKurse.Controls.Add(Me.Text19)
        Me.PanFIMANKurse.Controls.Add(Me.Label39)
        Me.PanFIMANKurse.Controls.Add(Me.btnFIMANKurseZurueck)
        Me.PanFIMANKurse.Name = "PanFIMANKurse"
        Me.HelpProvider1.SetShowHelp(Me.PanFIMANKurse, CType(resources.GetObject("PanFIMANKurse.ShowHelp"), Boolean))
        resources.ApplyResources(Me.btnFIMANKurseStandard, "btnFIMANKurseStandard")
        Me.btnFIMANKurseStandard.BackColor = System.Drawing.Color.Transparent
        Me.btnFIMANKurseStandard.Name = "btnFIMANKurseStandard"
        Me.HelpProvider1.SetShowHelp(Me.btnFIMANKurseStandard, CType(resources.GetObject("btnFIMANKurseStandard.ShowHelp"), Boolean))
        Me.btnFIMANKurseStandard.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        Me.Text19.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text19.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text19, "Text19")
        Me.Text19.Name = "Text19"
        Me.HelpProvider1.SetShowHelp(Me.Text19, CType(resources.GetObject("Text19.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        resources.ApplyResources(Me.btnFIMANKurseZurueck, "btnFIMANKurseZurueck")
        Me.btnFIMANKurseZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnFIMANKurseZurueck.Image = My.Resources.Resources.LeftBackButtonEnabled
        Me.btnFIMANKurseZurueck.Name = "btnFIMANKurseZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnFIMANKurseZurueck, CType(resources.GetObject("btnFIMANKurseZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnFIMANKurseZurueck, resources.GetString("btnFIMANKurseZurueck.ToolTip"))
        Me.btnFIMANKurseZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnAktienBoerseZurueck, "btnAktienBoerseZurueck")
        Me.btnAktienBoerseZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnAktienBoerseZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnAktienBoerseZurueck.Name = "btnAktienBoerseZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnAktienBoerseZurueck, CType(resources.GetObject("btnAktienBoerseZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnAktienBoerseZurueck, resources.GetString("btnAktienBoerseZurueck.ToolTip"))
        Me.btnAktienBoerseZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnCortalConsorsZurueck, "btnCortalConsorsZurueck")
        Me.btnCortalConsorsZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnCortalConsorsZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnCortalConsorsZurueck.Name = "btnCortalConsorsZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnCortalConsorsZurueck, CType(resources.GetObject("btnCortalConsorsZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnCortalConsorsZurueck, resources.GetString("btnCortalConsorsZurueck.ToolTip"))
        Me.btnCortalConsorsZurueck.UseVisualStyleBackColor = False
        Me.btnKurseDeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnKurseDeZurueck.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnKurseDeZurueck, "btnKurseDeZurueck")
        Me.btnKurseDeZurueck.Name = "btnKurseDeZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnKurseDeZurueck, CType(resources.GetObject("btnKurseDeZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnKurseDeZurueck, resources.GetString("btnKurseDeZurueck.ToolTip"))
        Me.btnKurseDeZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnDownloadYahooDeZurueck, "btnDownloadYahooDeZurueck")
        Me.btnDownloadYahooDeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnDownloadYahooDeZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnDownloadYahooDeZurueck.Name = "btnDownloadYahooDeZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnDownloadYahooDeZurueck, CType(resources.GetObject("btnDownloadYahooDeZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnDownloadYahooDeZurueck, resources.GetString("btnDownloadYahooDeZurueck.ToolTip"))
        Me.btnDownloadYahooDeZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnFinanzpartnerDeZurueck, "btnFinanzpartnerDeZurueck")
        Me.btnFinanzpartnerDeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnFinanzpartnerDeZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnFinanzpartnerDeZurueck.Name = "btnFinanzpartnerDeZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnFinanzpartnerDeZurueck, CType(resources.GetObject("btnFinanzpartnerDeZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnFinanzpartnerDeZurueck, resources.GetString("btnFinanzpartnerDeZurueck.ToolTip"))
        Me.btnFinanzpartnerDeZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnFinanznachrichtenDeZurueck, "btnFinanznachrichtenDeZurueck")
        Me.btnFinanznachrichtenDeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnFinanznachrichtenDeZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnFinanznachrichtenDeZurueck.Name = "btnFinanznachrichtenDeZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnFinanznachrichtenDeZurueck, CType(resources.GetObject("btnFinanznachrichtenDeZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnFinanznachrichtenDeZurueck, resources.GetString("btnFinanznachrichtenDeZurueck.ToolTip"))
        Me.btnFinanznachrichtenDeZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnBoerseFrankfurtDeZurueck, "btnBoerseFrankfurtDeZurueck")
        Me.btnBoerseFrankfurtDeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnBoerseFrankfurtDeZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnBoerseFrankfurtDeZurueck.Name = "btnBoerseFrankfurtDeZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnBoerseFrankfurtDeZurueck, CType(resources.GetObject("btnBoerseFrankfurtDeZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnBoerseFrankfurtDeZurueck, resources.GetString("btnBoerseFrankfurtDeZurueck.ToolTip"))
        Me.btnBoerseFrankfurtDeZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnMsciComZurueck, "btnMsciComZurueck")
        Me.btnMsciComZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnMsciComZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnMsciComZurueck.Name = "btnMsciComZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnMsciComZurueck, CType(resources.GetObject("btnMsciComZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnMsciComZurueck, resources.GetString("btnMsciComZurueck.ToolTip"))
        Me.btnMsciComZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnArivaDeIndexesZurueck, "btnArivaDeIndexesZurueck")
        Me.btnArivaDeIndexesZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnArivaDeIndexesZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnArivaDeIndexesZurueck.Name = "btnArivaDeIndexesZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnArivaDeIndexesZurueck, CType(resources.GetObject("btnArivaDeIndexesZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnArivaDeIndexesZurueck, resources.GetString("btnArivaDeIndexesZurueck.ToolTip"))
        Me.btnArivaDeIndexesZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnOnvistaDeZurueck, "btnOnvistaDeZurueck")
        Me.btnOnvistaDeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnOnvistaDeZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnOnvistaDeZurueck.Name = "btnOnvistaDeZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnOnvistaDeZurueck, CType(resources.GetObject("btnOnvistaDeZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnOnvistaDeZurueck, resources.GetString("btnOnvistaDeZurueck.ToolTip"))
        Me.btnOnvistaDeZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.BtnFinanzenNetZurueck, "BtnFinanzenNetZurueck")
        Me.BtnFinanzenNetZurueck.BackColor = System.Drawing.Color.Transparent
        Me.BtnFinanzenNetZurueck.Image = My.Resources.Resources.Vista_links
        Me.BtnFinanzenNetZurueck.Name = "BtnFinanzenNetZurueck"
        Me.HelpProvider1.SetShowHelp(Me.BtnFinanzenNetZurueck, CType(resources.GetObject("BtnFinanzenNetZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnFinanzenNetZurueck, resources.GetString("BtnFinanzenNetZurueck.ToolTip"))
        Me.BtnFinanzenNetZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnMarketstackZurueck, "btnMarketstackZurueck")
        Me.btnMarketstackZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnMarketstackZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnMarketstackZurueck.Name = "btnMarketstackZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnMarketstackZurueck, CType(resources.GetObject("btnMarketstackZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnMarketstackZurueck, resources.GetString("btnMarketstackZurueck.ToolTip"))
        Me.btnMarketstackZurueck.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.btnLeewayZurueck, "btnLeewayZurueck")
        Me.btnLeewayZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnLeewayZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnLeewayZurueck.Name = "btnLeewayZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnLeewayZurueck, CType(resources.GetObject("btnLeewayZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnLeewayZurueck, resources.GetString("btnLeewayZurueck.ToolTip"))
        Me.btnLeewayZurueck.UseVisualStyleBackColor = False
        Me.CboSegment.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboSegment, "CboSegment")
        Me.CboSegment.ForeColor = System.Drawing.Color.Yellow
        Me.CboSegment.FormattingEnabled = True
        Me.CboSegment.Name = "CboSegment"
        Me.HelpProvider1.SetShowHelp(Me.CboSegment, CType(resources.GetObject("CboSegment.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CboSegment, resources.GetString("CboSegment.ToolTip"))
        Me.CboLand.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboLand, "CboLand")
        Me.CboLand.ForeColor = System.Drawing.Color.Yellow
        Me.CboLand.FormattingEnabled = True
        Me.CboLand.Name = "CboLand"
        Me.HelpProvider1.SetShowHelp(Me.CboLand, CType(resources.GetObject("CboLand.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CboLand, resources.GetString("CboLand.ToolTip"))
        Me.CboLandImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboLandImport, "CboLandImport")
        Me.CboLandImport.ForeColor = System.Drawing.Color.Yellow
        Me.CboLandImport.FormattingEnabled = True
        Me.CboLandImport.Name = "CboLandImport"
        Me.HelpProvider1.SetShowHelp(Me.CboLandImport, CType(resources.GetObject("CboLandImport.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CboLandImport, resources.GetString("CboLandImport.ToolTip"))
        Me.CboExchangeImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboExchangeImport, "CboExchangeImport")
        Me.CboExchangeImport.ForeColor = System.Drawing.Color.Yellow
        Me.CboExchangeImport.FormattingEnabled = True
        Me.CboExchangeImport.Name = "CboExchangeImport"
        Me.HelpProvider1.SetShowHelp(Me.CboExchangeImport, CType(resources.GetObject("CboExchangeImport.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CboExchangeImport, resources.GetString("CboExchangeImport.ToolTip"))
        resources.ApplyResources(Me.btnNtvDeZurueck, "btnNtvDeZurueck")
        Me.btnNtvDeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnNtvDeZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnNtvDeZurueck.Name = "btnNtvDeZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnNtvDeZurueck, CType(resources.GetObject("btnNtvDeZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnNtvDeZurueck, resources.GetString("btnNtvDeZurueck.ToolTip"))
        Me.btnNtvDeZurueck.UseVisualStyleBackColor = False
        Me.BtnWaehrungsanbieterECBStandardPfad.BackColor = System.Drawing.Color.Transparent
        Me.BtnWaehrungsanbieterECBStandardPfad.Image = My.Resources.Resources._16Undo
        resources.ApplyResources(Me.BtnWaehrungsanbieterECBStandardPfad, "BtnWaehrungsanbieterECBStandardPfad")
        Me.BtnWaehrungsanbieterECBStandardPfad.Name = "BtnWaehrungsanbieterECBStandardPfad"
        Me.HelpProvider1.SetShowHelp(Me.BtnWaehrungsanbieterECBStandardPfad, CType(resources.GetObject("BtnWaehrungsanbieterECBStandardPfad.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnWaehrungsanbieterECBStandardPfad, resources.GetString("BtnWaehrungsanbieterECBStandardPfad.ToolTip"))
        Me.BtnWaehrungsanbieterECBStandardPfad.UseVisualStyleBackColor = False
        Me.BtnWaehrungsanbieterECBStandardPfad90.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnWaehrungsanbieterECBStandardPfad90, "BtnWaehrungsanbieterECBStandardPfad90")
        Me.BtnWaehrungsanbieterECBStandardPfad90.Name = "BtnWaehrungsanbieterECBStandardPfad90"
        Me.HelpProvider1.SetShowHelp(Me.BtnWaehrungsanbieterECBStandardPfad90, CType(resources.GetObject("BtnWaehrungsanbieterECBStandardPfad90.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnWaehrungsanbieterECBStandardPfad90, resources.GetString("BtnWaehrungsanbieterECBStandardPfad90.ToolTip"))
        Me.BtnWaehrungsanbieterECBStandardPfad90.UseVisualStyleBackColor = False
        Me.BtnWaehrungsanbieterECBStandardPfad1999.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnWaehrungsanbieterECBStandardPfad1999, "BtnWaehrungsanbieterECBStandardPfad1999")
        Me.BtnWaehrungsanbieterECBStandardPfad1999.Name = "BtnWaehrungsanbieterECBStandardPfad1999"
        Me.HelpProvider1.SetShowHelp(Me.BtnWaehrungsanbieterECBStandardPfad1999, CType(resources.GetObject("BtnWaehrungsanbieterECBStandardPfad1999.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnWaehrungsanbieterECBStandardPfad1999, resources.GetString("BtnWaehrungsanbieterECBStandardPfad1999.ToolTip"))
        Me.BtnWaehrungsanbieterECBStandardPfad1999.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.PanAnbieterEinstellungen, "PanAnbieterEinstellungen")
        Me.PanAnbieterEinstellungen.BackColor = System.Drawing.Color.Transparent
        Me.PanAnbieterEinstellungen.Controls.Add(Me.TcEinstellungen)
        Me.PanAnbieterEinstellungen.ForeColor = System.Drawing.Color.White
        Me.PanAnbieterEinstellungen.Name = "PanAnbieterEinstellungen"
        Me.HelpProvider1.SetShowHelp(Me.PanAnbieterEinstellungen, CType(resources.GetObject("PanAnbieterEinstellungen.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanNtvDe, "PanNtvDe")
        Me.PanNtvDe.BackColor = System.Drawing.Color.Transparent
        Me.PanNtvDe.Controls.Add(Me.CbBoersenoeffnungszeitNtvDe)
        Me.PanNtvDe.Controls.Add(Me.chkImportNtvDe)
        Me.PanNtvDe.Controls.Add(Me.Label96)
        Me.PanNtvDe.Controls.Add(Me.Label97)
        Me.PanNtvDe.Controls.Add(Me.Check_WochentagNtvDeSo)
        Me.PanNtvDe.Controls.Add(Me.Check_WochentagNtvDeSa)
        Me.PanNtvDe.Controls.Add(Me.Check_WochentagNtvDeFr)
        Me.PanNtvDe.Controls.Add(Me.Check_WochentagNtvDeDo)
        Me.PanNtvDe.Controls.Add(Me.Check_WochentagNtvDeMi)
        Me.PanNtvDe.Controls.Add(Me.Check_WochentagNtvDeDi)
        Me.PanNtvDe.Controls.Add(Me.Check_WochentagNtvDeMo)
        Me.PanNtvDe.Controls.Add(Me.BtnPfadauswaehlenNtvDe)
        Me.PanNtvDe.Controls.Add(Me.TxtPfadNtvDe)
        Me.PanNtvDe.Controls.Add(Me.Label98)
        Me.PanNtvDe.Controls.Add(Me.btnNtvDeZurueck)
        Me.PanNtvDe.Controls.Add(Me.Label99)
        Me.PanNtvDe.Name = "PanNtvDe"
        Me.HelpProvider1.SetShowHelp(Me.PanNtvDe, CType(resources.GetObject("PanNtvDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitNtvDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitNtvDe, "CbBoersenoeffnungszeitNtvDe")
        Me.CbBoersenoeffnungszeitNtvDe.Name = "CbBoersenoeffnungszeitNtvDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitNtvDe, CType(resources.GetObject("CbBoersenoeffnungszeitNtvDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportNtvDe, "chkImportNtvDe")
        Me.chkImportNtvDe.Name = "chkImportNtvDe"
        Me.HelpProvider1.SetShowHelp(Me.chkImportNtvDe, CType(resources.GetObject("chkImportNtvDe.ShowHelp"), Boolean))
        Me.chkImportNtvDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
        Me.HelpProvider1.SetShowHelp(Me.Label96, CType(resources.GetObject("Label96.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        Me.HelpProvider1.SetShowHelp(Me.Label97, CType(resources.GetObject("Label97.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_WochentagNtvDeSo, "Check_WochentagNtvDeSo")
        Me.Check_WochentagNtvDeSo.Name = "Check_WochentagNtvDeSo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagNtvDeSo, CType(resources.GetObject("Check_WochentagNtvDeSo.ShowHelp"), Boolean))
        Me.Check_WochentagNtvDeSo.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagNtvDeSa, "Check_WochentagNtvDeSa")
        Me.Check_WochentagNtvDeSa.Checked = True
        Me.Check_WochentagNtvDeSa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagNtvDeSa.Name = "Check_WochentagNtvDeSa"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagNtvDeSa, CType(resources.GetObject("Check_WochentagNtvDeSa.ShowHelp"), Boolean))
        Me.Check_WochentagNtvDeSa.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagNtvDeFr, "Check_WochentagNtvDeFr")
        Me.Check_WochentagNtvDeFr.Checked = True
        Me.Check_WochentagNtvDeFr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagNtvDeFr.Name = "Check_WochentagNtvDeFr"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagNtvDeFr, CType(resources.GetObject("Check_WochentagNtvDeFr.ShowHelp"), Boolean))
        Me.Check_WochentagNtvDeFr.UseVisualStyleBackColor = True
        Me.Check_WochentagNtvDeDo.Checked = True
        Me.Check_WochentagNtvDeDo.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagNtvDeDo, "Check_WochentagNtvDeDo")
        Me.Check_WochentagNtvDeDo.Name = "Check_WochentagNtvDeDo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagNtvDeDo, CType(resources.GetObject("Check_WochentagNtvDeDo.ShowHelp"), Boolean))
        Me.Check_WochentagNtvDeDo.UseVisualStyleBackColor = True
        Me.Check_WochentagNtvDeMi.Checked = True
        Me.Check_WochentagNtvDeMi.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagNtvDeMi, "Check_WochentagNtvDeMi")
        Me.Check_WochentagNtvDeMi.Name = "Check_WochentagNtvDeMi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagNtvDeMi, CType(resources.GetObject("Check_WochentagNtvDeMi.ShowHelp"), Boolean))
        Me.Check_WochentagNtvDeMi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagNtvDeDi, "Check_WochentagNtvDeDi")
        Me.Check_WochentagNtvDeDi.Checked = True
        Me.Check_WochentagNtvDeDi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagNtvDeDi.Name = "Check_WochentagNtvDeDi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagNtvDeDi, CType(resources.GetObject("Check_WochentagNtvDeDi.ShowHelp"), Boolean))
        Me.Check_WochentagNtvDeDi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagNtvDeMo, "Check_WochentagNtvDeMo")
        Me.Check_WochentagNtvDeMo.Name = "Check_WochentagNtvDeMo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagNtvDeMo, CType(resources.GetObject("Check_WochentagNtvDeMo.ShowHelp"), Boolean))
        Me.Check_WochentagNtvDeMo.UseVisualStyleBackColor = True
        Me.BtnPfadauswaehlenNtvDe.BackColor = System.Drawing.Color.Transparent
        Me.BtnPfadauswaehlenNtvDe.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.BtnPfadauswaehlenNtvDe, "BtnPfadauswaehlenNtvDe")
        Me.BtnPfadauswaehlenNtvDe.Name = "BtnPfadauswaehlenNtvDe"
        Me.HelpProvider1.SetShowHelp(Me.BtnPfadauswaehlenNtvDe, CType(resources.GetObject("BtnPfadauswaehlenNtvDe.ShowHelp"), Boolean))
        Me.BtnPfadauswaehlenNtvDe.UseVisualStyleBackColor = False
        Me.TxtPfadNtvDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtPfadNtvDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPfadNtvDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtPfadNtvDe, "TxtPfadNtvDe")
        Me.TxtPfadNtvDe.Name = "TxtPfadNtvDe"
        Me.HelpProvider1.SetShowHelp(Me.TxtPfadNtvDe, CType(resources.GetObject("TxtPfadNtvDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.Name = "Label98"
        Me.HelpProvider1.SetShowHelp(Me.Label98, CType(resources.GetObject("Label98.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        Me.HelpProvider1.SetShowHelp(Me.Label99, CType(resources.GetObject("Label99.ShowHelp"), Boolean))
        Me.PanLeeway.BackColor = System.Drawing.Color.Transparent
        Me.PanLeeway.Controls.Add(Me.CboExchangeImport)
        Me.PanLeeway.Controls.Add(Me.Label94)
        Me.PanLeeway.Controls.Add(Me.CboLandImport)
        Me.PanLeeway.Controls.Add(Me.Label93)
        Me.PanLeeway.Controls.Add(Me.Label92)
        Me.PanLeeway.Controls.Add(Me.CboLand)
        Me.PanLeeway.Controls.Add(Me.CboSegment)
        Me.PanLeeway.Controls.Add(Me.Label91)
        Me.PanLeeway.Controls.Add(Me.Label90)
        Me.PanLeeway.Controls.Add(Me.BtnPfadAuswahlLeewayTickerdatei)
        Me.PanLeeway.Controls.Add(Me.Label43)
        Me.PanLeeway.Controls.Add(Me.Label44)
        Me.PanLeeway.Controls.Add(Me.TxtPfadLeewayTickerdatei)
        Me.PanLeeway.Controls.Add(Me.TxtLeewayExchange)
        Me.PanLeeway.Controls.Add(Me.TxtLeewayAccessKey)
        Me.PanLeeway.Controls.Add(Me.TxtLeewayMaximalAnzahl)
        Me.PanLeeway.Controls.Add(Me.Label45)
        Me.PanLeeway.Controls.Add(Me.CbBoersenoeffnungszeitLeeway)
        Me.PanLeeway.Controls.Add(Me.chkImportLeeway)
        Me.PanLeeway.Controls.Add(Me.Label86)
        Me.PanLeeway.Controls.Add(Me.Label87)
        Me.PanLeeway.Controls.Add(Me.Check_WochentagLeewaySo)
        Me.PanLeeway.Controls.Add(Me.Check_WochentagLeewaySa)
        Me.PanLeeway.Controls.Add(Me.Check_WochentagLeewayFr)
        Me.PanLeeway.Controls.Add(Me.Check_WochentagLeewayDo)
        Me.PanLeeway.Controls.Add(Me.Check_WochentagLeewayDi)
        Me.PanLeeway.Controls.Add(Me.Check_WochentagLeewayMi)
        Me.PanLeeway.Controls.Add(Me.Check_WochentagLeewayMo)
        Me.PanLeeway.Controls.Add(Me.BtnPfadAuswahlLeeway)
        Me.PanLeeway.Controls.Add(Me.TxtPfadLeeway)
        Me.PanLeeway.Controls.Add(Me.Label88)
        Me.PanLeeway.Controls.Add(Me.btnLeewayZurueck)
        Me.PanLeeway.Controls.Add(Me.Label89)
        resources.ApplyResources(Me.PanLeeway, "PanLeeway")
        Me.PanLeeway.Name = "PanLeeway"
    End Sub

End Class
