Partial Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    'Anmerkung: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Internet))
        Me.HelpProvider1.SetShowHelp(Me.PanLeeway, CType(resources.GetObject("PanLeeway.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        Me.HelpProvider1.SetShowHelp(Me.Label94, CType(resources.GetObject("Label94.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
        Me.HelpProvider1.SetShowHelp(Me.Label93, CType(resources.GetObject("Label93.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        Me.HelpProvider1.SetShowHelp(Me.Label92, CType(resources.GetObject("Label92.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        Me.HelpProvider1.SetShowHelp(Me.Label91, CType(resources.GetObject("Label91.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        Me.HelpProvider1.SetShowHelp(Me.Label90, CType(resources.GetObject("Label90.ShowHelp"), Boolean))
        Me.BtnPfadAuswahlLeewayTickerdatei.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnPfadAuswahlLeewayTickerdatei, "BtnPfadAuswahlLeewayTickerdatei")
        Me.BtnPfadAuswahlLeewayTickerdatei.Image = My.Resources.Resources._16open
        Me.BtnPfadAuswahlLeewayTickerdatei.Name = "BtnPfadAuswahlLeewayTickerdatei"
        Me.HelpProvider1.SetShowHelp(Me.BtnPfadAuswahlLeewayTickerdatei, CType(resources.GetObject("BtnPfadAuswahlLeewayTickerdatei.ShowHelp"), Boolean))
        Me.BtnPfadAuswahlLeewayTickerdatei.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        Me.TxtPfadLeewayTickerdatei.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtPfadLeewayTickerdatei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPfadLeewayTickerdatei, "TxtPfadLeewayTickerdatei")
        Me.TxtPfadLeewayTickerdatei.ForeColor = System.Drawing.Color.Yellow
        Me.TxtPfadLeewayTickerdatei.Name = "TxtPfadLeewayTickerdatei"
        Me.HelpProvider1.SetShowHelp(Me.TxtPfadLeewayTickerdatei, CType(resources.GetObject("TxtPfadLeewayTickerdatei.ShowHelp"), Boolean))
        Me.TxtLeewayExchange.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLeewayExchange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtLeewayExchange, "TxtLeewayExchange")
        Me.TxtLeewayExchange.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLeewayExchange.Name = "TxtLeewayExchange"
        Me.HelpProvider1.SetShowHelp(Me.TxtLeewayExchange, CType(resources.GetObject("TxtLeewayExchange.ShowHelp"), Boolean))
        Me.TxtLeewayAccessKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLeewayAccessKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLeewayAccessKey.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtLeewayAccessKey, "TxtLeewayAccessKey")
        Me.TxtLeewayAccessKey.Name = "TxtLeewayAccessKey"
        Me.HelpProvider1.SetShowHelp(Me.TxtLeewayAccessKey, CType(resources.GetObject("TxtLeewayAccessKey.ShowHelp"), Boolean))
        Me.TxtLeewayMaximalAnzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLeewayMaximalAnzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLeewayMaximalAnzahl.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtLeewayMaximalAnzahl, "TxtLeewayMaximalAnzahl")
        Me.TxtLeewayMaximalAnzahl.Name = "TxtLeewayMaximalAnzahl"
        Me.HelpProvider1.SetShowHelp(Me.TxtLeewayMaximalAnzahl, CType(resources.GetObject("TxtLeewayMaximalAnzahl.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitLeeway.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitLeeway, "CbBoersenoeffnungszeitLeeway")
        Me.CbBoersenoeffnungszeitLeeway.Name = "CbBoersenoeffnungszeitLeeway"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitLeeway, CType(resources.GetObject("CbBoersenoeffnungszeitLeeway.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportLeeway, "chkImportLeeway")
        Me.chkImportLeeway.Name = "chkImportLeeway"
        Me.HelpProvider1.SetShowHelp(Me.chkImportLeeway, CType(resources.GetObject("chkImportLeeway.ShowHelp"), Boolean))
        Me.chkImportLeeway.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        Me.HelpProvider1.SetShowHelp(Me.Label86, CType(resources.GetObject("Label86.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        Me.HelpProvider1.SetShowHelp(Me.Label87, CType(resources.GetObject("Label87.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_WochentagLeewaySo, "Check_WochentagLeewaySo")
        Me.Check_WochentagLeewaySo.Name = "Check_WochentagLeewaySo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagLeewaySo, CType(resources.GetObject("Check_WochentagLeewaySo.ShowHelp"), Boolean))
        Me.Check_WochentagLeewaySo.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagLeewaySa, "Check_WochentagLeewaySa")
        Me.Check_WochentagLeewaySa.Name = "Check_WochentagLeewaySa"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagLeewaySa, CType(resources.GetObject("Check_WochentagLeewaySa.ShowHelp"), Boolean))
        Me.Check_WochentagLeewaySa.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagLeewayFr, "Check_WochentagLeewayFr")
        Me.Check_WochentagLeewayFr.Checked = True
        Me.Check_WochentagLeewayFr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagLeewayFr.Name = "Check_WochentagLeewayFr"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagLeewayFr, CType(resources.GetObject("Check_WochentagLeewayFr.ShowHelp"), Boolean))
        Me.Check_WochentagLeewayFr.UseVisualStyleBackColor = True
        Me.Check_WochentagLeewayDo.Checked = True
        Me.Check_WochentagLeewayDo.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagLeewayDo, "Check_WochentagLeewayDo")
        Me.Check_WochentagLeewayDo.Name = "Check_WochentagLeewayDo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagLeewayDo, CType(resources.GetObject("Check_WochentagLeewayDo.ShowHelp"), Boolean))
        Me.Check_WochentagLeewayDo.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagLeewayDi, "Check_WochentagLeewayDi")
        Me.Check_WochentagLeewayDi.Checked = True
        Me.Check_WochentagLeewayDi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagLeewayDi.Name = "Check_WochentagLeewayDi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagLeewayDi, CType(resources.GetObject("Check_WochentagLeewayDi.ShowHelp"), Boolean))
        Me.Check_WochentagLeewayDi.UseVisualStyleBackColor = True
        Me.Check_WochentagLeewayMi.Checked = True
        Me.Check_WochentagLeewayMi.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagLeewayMi, "Check_WochentagLeewayMi")
        Me.Check_WochentagLeewayMi.Name = "Check_WochentagLeewayMi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagLeewayMi, CType(resources.GetObject("Check_WochentagLeewayMi.ShowHelp"), Boolean))
        Me.Check_WochentagLeewayMi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagLeewayMo, "Check_WochentagLeewayMo")
        Me.Check_WochentagLeewayMo.Checked = True
        Me.Check_WochentagLeewayMo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagLeewayMo.Name = "Check_WochentagLeewayMo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagLeewayMo, CType(resources.GetObject("Check_WochentagLeewayMo.ShowHelp"), Boolean))
        Me.Check_WochentagLeewayMo.UseVisualStyleBackColor = True
        Me.BtnPfadAuswahlLeeway.BackColor = System.Drawing.Color.Transparent
        Me.BtnPfadAuswahlLeeway.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.BtnPfadAuswahlLeeway, "BtnPfadAuswahlLeeway")
        Me.BtnPfadAuswahlLeeway.Name = "BtnPfadAuswahlLeeway"
        Me.HelpProvider1.SetShowHelp(Me.BtnPfadAuswahlLeeway, CType(resources.GetObject("BtnPfadAuswahlLeeway.ShowHelp"), Boolean))
        Me.BtnPfadAuswahlLeeway.UseVisualStyleBackColor = False
        Me.TxtPfadLeeway.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtPfadLeeway.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPfadLeeway.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtPfadLeeway, "TxtPfadLeeway")
        Me.TxtPfadLeeway.Name = "TxtPfadLeeway"
        Me.HelpProvider1.SetShowHelp(Me.TxtPfadLeeway, CType(resources.GetObject("TxtPfadLeeway.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        Me.HelpProvider1.SetShowHelp(Me.Label88, CType(resources.GetObject("Label88.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.ForeColor = System.Drawing.Color.White
        Me.Label89.Name = "Label89"
        Me.HelpProvider1.SetShowHelp(Me.Label89, CType(resources.GetObject("Label89.ShowHelp"), Boolean))
        Me.PanMarketstack.BackColor = System.Drawing.Color.Transparent
        Me.PanMarketstack.Controls.Add(Me.BtnPfadAuswahlMarketstackTickerdatei)
        Me.PanMarketstack.Controls.Add(Me.TxtPfadMarketstackTickerdatei)
        Me.PanMarketstack.Controls.Add(Me.Label42)
        Me.PanMarketstack.Controls.Add(Me.TxtMarketstackExchange)
        Me.PanMarketstack.Controls.Add(Me.Label41)
        Me.PanMarketstack.Controls.Add(Me.TxtMarketstackAccessKey)
        Me.PanMarketstack.Controls.Add(Me.Label40)
        Me.PanMarketstack.Controls.Add(Me.CbBoersenoeffnungszeitMarketstack)
        Me.PanMarketstack.Controls.Add(Me.chkImportMarketstack)
        Me.PanMarketstack.Controls.Add(Me.Label25)
        Me.PanMarketstack.Controls.Add(Me.Label31)
        Me.PanMarketstack.Controls.Add(Me.Check_WochentagMarketstackSo)
        Me.PanMarketstack.Controls.Add(Me.Check_WochentagMarketstackSa)
        Me.PanMarketstack.Controls.Add(Me.Check_WochentagMarketstackFr)
        Me.PanMarketstack.Controls.Add(Me.Check_WochentagMarketstackDo)
        Me.PanMarketstack.Controls.Add(Me.Check_WochentagMarketstackMi)
        Me.PanMarketstack.Controls.Add(Me.Check_WochentagMarketstackDi)
        Me.PanMarketstack.Controls.Add(Me.Check_WochentagMarketstackMo)
        Me.PanMarketstack.Controls.Add(Me.BtnPfadAuswahlMarketstack)
        Me.PanMarketstack.Controls.Add(Me.TxtPfadMarketstack)
        Me.PanMarketstack.Controls.Add(Me.Label36)
        Me.PanMarketstack.Controls.Add(Me.btnMarketstackZurueck)
        Me.PanMarketstack.Controls.Add(Me.Label38)
        resources.ApplyResources(Me.PanMarketstack, "PanMarketstack")
        Me.PanMarketstack.Name = "PanMarketstack"
        Me.HelpProvider1.SetShowHelp(Me.PanMarketstack, CType(resources.GetObject("PanMarketstack.ShowHelp"), Boolean))
        Me.BtnPfadAuswahlMarketstackTickerdatei.BackColor = System.Drawing.Color.Transparent
        Me.BtnPfadAuswahlMarketstackTickerdatei.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.BtnPfadAuswahlMarketstackTickerdatei, "BtnPfadAuswahlMarketstackTickerdatei")
        Me.BtnPfadAuswahlMarketstackTickerdatei.Name = "BtnPfadAuswahlMarketstackTickerdatei"
        Me.HelpProvider1.SetShowHelp(Me.BtnPfadAuswahlMarketstackTickerdatei, CType(resources.GetObject("BtnPfadAuswahlMarketstackTickerdatei.ShowHelp"), Boolean))
        Me.BtnPfadAuswahlMarketstackTickerdatei.UseVisualStyleBackColor = False
        Me.TxtPfadMarketstackTickerdatei.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtPfadMarketstackTickerdatei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPfadMarketstackTickerdatei.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtPfadMarketstackTickerdatei, "TxtPfadMarketstackTickerdatei")
        Me.TxtPfadMarketstackTickerdatei.Name = "TxtPfadMarketstackTickerdatei"
        Me.HelpProvider1.SetShowHelp(Me.TxtPfadMarketstackTickerdatei, CType(resources.GetObject("TxtPfadMarketstackTickerdatei.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        Me.TxtMarketstackExchange.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtMarketstackExchange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMarketstackExchange.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtMarketstackExchange, "TxtMarketstackExchange")
        Me.TxtMarketstackExchange.Name = "TxtMarketstackExchange"
        Me.HelpProvider1.SetShowHelp(Me.TxtMarketstackExchange, CType(resources.GetObject("TxtMarketstackExchange.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        Me.TxtMarketstackAccessKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtMarketstackAccessKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMarketstackAccessKey.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtMarketstackAccessKey, "TxtMarketstackAccessKey")
        Me.TxtMarketstackAccessKey.Name = "TxtMarketstackAccessKey"
        Me.HelpProvider1.SetShowHelp(Me.TxtMarketstackAccessKey, CType(resources.GetObject("TxtMarketstackAccessKey.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitMarketstack.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitMarketstack, "CbBoersenoeffnungszeitMarketstack")
        Me.CbBoersenoeffnungszeitMarketstack.Name = "CbBoersenoeffnungszeitMarketstack"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitMarketstack, CType(resources.GetObject("CbBoersenoeffnungszeitMarketstack.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportMarketstack, "chkImportMarketstack")
        Me.chkImportMarketstack.Name = "chkImportMarketstack"
        Me.HelpProvider1.SetShowHelp(Me.chkImportMarketstack, CType(resources.GetObject("chkImportMarketstack.ShowHelp"), Boolean))
        Me.chkImportMarketstack.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_WochentagMarketstackSo, "Check_WochentagMarketstackSo")
        Me.Check_WochentagMarketstackSo.Name = "Check_WochentagMarketstackSo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMarketstackSo, CType(resources.GetObject("Check_WochentagMarketstackSo.ShowHelp"), Boolean))
        Me.Check_WochentagMarketstackSo.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagMarketstackSa, "Check_WochentagMarketstackSa")
        Me.Check_WochentagMarketstackSa.Name = "Check_WochentagMarketstackSa"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMarketstackSa, CType(resources.GetObject("Check_WochentagMarketstackSa.ShowHelp"), Boolean))
        Me.Check_WochentagMarketstackSa.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagMarketstackFr, "Check_WochentagMarketstackFr")
        Me.Check_WochentagMarketstackFr.Checked = True
        Me.Check_WochentagMarketstackFr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagMarketstackFr.Name = "Check_WochentagMarketstackFr"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMarketstackFr, CType(resources.GetObject("Check_WochentagMarketstackFr.ShowHelp"), Boolean))
        Me.Check_WochentagMarketstackFr.UseVisualStyleBackColor = True
        Me.Check_WochentagMarketstackDo.Checked = True
        Me.Check_WochentagMarketstackDo.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagMarketstackDo, "Check_WochentagMarketstackDo")
        Me.Check_WochentagMarketstackDo.Name = "Check_WochentagMarketstackDo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMarketstackDo, CType(resources.GetObject("Check_WochentagMarketstackDo.ShowHelp"), Boolean))
        Me.Check_WochentagMarketstackDo.UseVisualStyleBackColor = True
        Me.Check_WochentagMarketstackMi.Checked = True
        Me.Check_WochentagMarketstackMi.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagMarketstackMi, "Check_WochentagMarketstackMi")
        Me.Check_WochentagMarketstackMi.Name = "Check_WochentagMarketstackMi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMarketstackMi, CType(resources.GetObject("Check_WochentagMarketstackMi.ShowHelp"), Boolean))
        Me.Check_WochentagMarketstackMi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagMarketstackDi, "Check_WochentagMarketstackDi")
        Me.Check_WochentagMarketstackDi.Checked = True
        Me.Check_WochentagMarketstackDi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagMarketstackDi.Name = "Check_WochentagMarketstackDi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMarketstackDi, CType(resources.GetObject("Check_WochentagMarketstackDi.ShowHelp"), Boolean))
        Me.Check_WochentagMarketstackDi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagMarketstackMo, "Check_WochentagMarketstackMo")
        Me.Check_WochentagMarketstackMo.Checked = True
        Me.Check_WochentagMarketstackMo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagMarketstackMo.Name = "Check_WochentagMarketstackMo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMarketstackMo, CType(resources.GetObject("Check_WochentagMarketstackMo.ShowHelp"), Boolean))
        Me.Check_WochentagMarketstackMo.UseVisualStyleBackColor = True
        Me.BtnPfadAuswahlMarketstack.BackColor = System.Drawing.Color.Transparent
        Me.BtnPfadAuswahlMarketstack.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.BtnPfadAuswahlMarketstack, "BtnPfadAuswahlMarketstack")
        Me.BtnPfadAuswahlMarketstack.Name = "BtnPfadAuswahlMarketstack"
        Me.HelpProvider1.SetShowHelp(Me.BtnPfadAuswahlMarketstack, CType(resources.GetObject("BtnPfadAuswahlMarketstack.ShowHelp"), Boolean))
        Me.BtnPfadAuswahlMarketstack.UseVisualStyleBackColor = False
        Me.TxtPfadMarketstack.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtPfadMarketstack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPfadMarketstack.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtPfadMarketstack, "TxtPfadMarketstack")
        Me.TxtPfadMarketstack.Name = "TxtPfadMarketstack"
        Me.HelpProvider1.SetShowHelp(Me.TxtPfadMarketstack, CType(resources.GetObject("TxtPfadMarketstack.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanMsciCom, "PanMsciCom")
        Me.PanMsciCom.BackColor = System.Drawing.Color.Transparent
        Me.PanMsciCom.Controls.Add(Me.CbTageZurueckMSCIcom)
        Me.PanMsciCom.Controls.Add(Me.Label5)
        Me.PanMsciCom.Controls.Add(Me.CbBoersenoeffnungszeitMSCIcom)
        Me.PanMsciCom.Controls.Add(Me.chkImportMsciCom)
        Me.PanMsciCom.Controls.Add(Me.Label74)
        Me.PanMsciCom.Controls.Add(Me.Label75)
        Me.PanMsciCom.Controls.Add(Me.Check_WochentagMsciComSo)
        Me.PanMsciCom.Controls.Add(Me.Check_WochentagMsciComSa)
        Me.PanMsciCom.Controls.Add(Me.Check_WochentagMsciComFr)
        Me.PanMsciCom.Controls.Add(Me.Check_WochentagMsciComDo)
        Me.PanMsciCom.Controls.Add(Me.Check_WochentagMsciComMi)
        Me.PanMsciCom.Controls.Add(Me.Check_WochentagMsciComDi)
        Me.PanMsciCom.Controls.Add(Me.Check_WochentagMsciComMo)
        Me.PanMsciCom.Controls.Add(Me.btnPfadauswaehlenMsciCom)
        Me.PanMsciCom.Controls.Add(Me.txtPfadMsciCom)
        Me.PanMsciCom.Controls.Add(Me.Label76)
        Me.PanMsciCom.Controls.Add(Me.btnMsciComZurueck)
        Me.PanMsciCom.Controls.Add(Me.Label77)
        Me.PanMsciCom.Name = "PanMsciCom"
        Me.HelpProvider1.SetShowHelp(Me.PanMsciCom, CType(resources.GetObject("PanMsciCom.ShowHelp"), Boolean))
        Me.CbTageZurueckMSCIcom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTageZurueckMSCIcom.FormattingEnabled = True
        resources.ApplyResources(Me.CbTageZurueckMSCIcom, "CbTageZurueckMSCIcom")
        Me.CbTageZurueckMSCIcom.Name = "CbTageZurueckMSCIcom"
        Me.HelpProvider1.SetShowHelp(Me.CbTageZurueckMSCIcom, CType(resources.GetObject("CbTageZurueckMSCIcom.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitMSCIcom.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitMSCIcom, "CbBoersenoeffnungszeitMSCIcom")
        Me.CbBoersenoeffnungszeitMSCIcom.Name = "CbBoersenoeffnungszeitMSCIcom"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitMSCIcom, CType(resources.GetObject("CbBoersenoeffnungszeitMSCIcom.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportMsciCom, "chkImportMsciCom")
        Me.chkImportMsciCom.Name = "chkImportMsciCom"
        Me.HelpProvider1.SetShowHelp(Me.chkImportMsciCom, CType(resources.GetObject("chkImportMsciCom.ShowHelp"), Boolean))
        Me.chkImportMsciCom.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        Me.HelpProvider1.SetShowHelp(Me.Label74, CType(resources.GetObject("Label74.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        Me.HelpProvider1.SetShowHelp(Me.Label75, CType(resources.GetObject("Label75.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_WochentagMsciComSo, "Check_WochentagMsciComSo")
        Me.Check_WochentagMsciComSo.Name = "Check_WochentagMsciComSo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMsciComSo, CType(resources.GetObject("Check_WochentagMsciComSo.ShowHelp"), Boolean))
        Me.Check_WochentagMsciComSo.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagMsciComSa, "Check_WochentagMsciComSa")
        Me.Check_WochentagMsciComSa.Checked = True
        Me.Check_WochentagMsciComSa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagMsciComSa.Name = "Check_WochentagMsciComSa"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMsciComSa, CType(resources.GetObject("Check_WochentagMsciComSa.ShowHelp"), Boolean))
        Me.Check_WochentagMsciComSa.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagMsciComFr, "Check_WochentagMsciComFr")
        Me.Check_WochentagMsciComFr.Checked = True
        Me.Check_WochentagMsciComFr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagMsciComFr.Name = "Check_WochentagMsciComFr"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMsciComFr, CType(resources.GetObject("Check_WochentagMsciComFr.ShowHelp"), Boolean))
        Me.Check_WochentagMsciComFr.UseVisualStyleBackColor = True
        Me.Check_WochentagMsciComDo.Checked = True
        Me.Check_WochentagMsciComDo.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagMsciComDo, "Check_WochentagMsciComDo")
        Me.Check_WochentagMsciComDo.Name = "Check_WochentagMsciComDo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMsciComDo, CType(resources.GetObject("Check_WochentagMsciComDo.ShowHelp"), Boolean))
        Me.Check_WochentagMsciComDo.UseVisualStyleBackColor = True
        Me.Check_WochentagMsciComMi.Checked = True
        Me.Check_WochentagMsciComMi.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagMsciComMi, "Check_WochentagMsciComMi")
        Me.Check_WochentagMsciComMi.Name = "Check_WochentagMsciComMi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMsciComMi, CType(resources.GetObject("Check_WochentagMsciComMi.ShowHelp"), Boolean))
        Me.Check_WochentagMsciComMi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagMsciComDi, "Check_WochentagMsciComDi")
        Me.Check_WochentagMsciComDi.Checked = True
        Me.Check_WochentagMsciComDi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagMsciComDi.Name = "Check_WochentagMsciComDi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMsciComDi, CType(resources.GetObject("Check_WochentagMsciComDi.ShowHelp"), Boolean))
        Me.Check_WochentagMsciComDi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagMsciComMo, "Check_WochentagMsciComMo")
        Me.Check_WochentagMsciComMo.Name = "Check_WochentagMsciComMo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagMsciComMo, CType(resources.GetObject("Check_WochentagMsciComMo.ShowHelp"), Boolean))
        Me.Check_WochentagMsciComMo.UseVisualStyleBackColor = True
        Me.btnPfadauswaehlenMsciCom.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadauswaehlenMsciCom.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadauswaehlenMsciCom, "btnPfadauswaehlenMsciCom")
        Me.btnPfadauswaehlenMsciCom.Name = "btnPfadauswaehlenMsciCom"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadauswaehlenMsciCom, CType(resources.GetObject("btnPfadauswaehlenMsciCom.ShowHelp"), Boolean))
        Me.btnPfadauswaehlenMsciCom.UseVisualStyleBackColor = False
        Me.txtPfadMsciCom.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadMsciCom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadMsciCom.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadMsciCom, "txtPfadMsciCom")
        Me.txtPfadMsciCom.Name = "txtPfadMsciCom"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadMsciCom, CType(resources.GetObject("txtPfadMsciCom.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        Me.HelpProvider1.SetShowHelp(Me.Label76, CType(resources.GetObject("Label76.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        Me.HelpProvider1.SetShowHelp(Me.Label77, CType(resources.GetObject("Label77.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanCortalConsorsDe, "PanCortalConsorsDe")
        Me.PanCortalConsorsDe.BackColor = System.Drawing.Color.Transparent
        Me.PanCortalConsorsDe.Controls.Add(Me.CbBoersenoeffnungszeitCortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.chkImportCortalConsors)
        Me.PanCortalConsorsDe.Controls.Add(Me.Label49)
        Me.PanCortalConsorsDe.Controls.Add(Me.Label50)
        Me.PanCortalConsorsDe.Controls.Add(Me.Check_Wochentag1CortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.Check_Wochentag7CortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.Check_Wochentag6CortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.Check_Wochentag5CortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.Check_Wochentag3CortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.Check_Wochentag4CortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.Check_Wochentag2CortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.Button3)
        Me.PanCortalConsorsDe.Controls.Add(Me.txtPfadCortalConsorsDe)
        Me.PanCortalConsorsDe.Controls.Add(Me.Label51)
        Me.PanCortalConsorsDe.Controls.Add(Me.btnCortalConsorsZurueck)
        Me.PanCortalConsorsDe.Controls.Add(Me.Label52)
        Me.PanCortalConsorsDe.Name = "PanCortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.PanCortalConsorsDe, CType(resources.GetObject("PanCortalConsorsDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitCortalConsorsDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitCortalConsorsDe, "CbBoersenoeffnungszeitCortalConsorsDe")
        Me.CbBoersenoeffnungszeitCortalConsorsDe.Name = "CbBoersenoeffnungszeitCortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitCortalConsorsDe, CType(resources.GetObject("CbBoersenoeffnungszeitCortalConsorsDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportCortalConsors, "chkImportCortalConsors")
        Me.chkImportCortalConsors.Name = "chkImportCortalConsors"
        Me.HelpProvider1.SetShowHelp(Me.chkImportCortalConsors, CType(resources.GetObject("chkImportCortalConsors.ShowHelp"), Boolean))
        Me.chkImportCortalConsors.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1CortalConsorsDe, "Check_Wochentag1CortalConsorsDe")
        Me.Check_Wochentag1CortalConsorsDe.Name = "Check_Wochentag1CortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1CortalConsorsDe, CType(resources.GetObject("Check_Wochentag1CortalConsorsDe.ShowHelp"), Boolean))
        Me.Check_Wochentag1CortalConsorsDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7CortalConsorsDe, "Check_Wochentag7CortalConsorsDe")
        Me.Check_Wochentag7CortalConsorsDe.Name = "Check_Wochentag7CortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7CortalConsorsDe, CType(resources.GetObject("Check_Wochentag7CortalConsorsDe.ShowHelp"), Boolean))
        Me.Check_Wochentag7CortalConsorsDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6CortalConsorsDe, "Check_Wochentag6CortalConsorsDe")
        Me.Check_Wochentag6CortalConsorsDe.Checked = True
        Me.Check_Wochentag6CortalConsorsDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6CortalConsorsDe.Name = "Check_Wochentag6CortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6CortalConsorsDe, CType(resources.GetObject("Check_Wochentag6CortalConsorsDe.ShowHelp"), Boolean))
        Me.Check_Wochentag6CortalConsorsDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag5CortalConsorsDe.Checked = True
        Me.Check_Wochentag5CortalConsorsDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5CortalConsorsDe, "Check_Wochentag5CortalConsorsDe")
        Me.Check_Wochentag5CortalConsorsDe.Name = "Check_Wochentag5CortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5CortalConsorsDe, CType(resources.GetObject("Check_Wochentag5CortalConsorsDe.ShowHelp"), Boolean))
        Me.Check_Wochentag5CortalConsorsDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag3CortalConsorsDe, "Check_Wochentag3CortalConsorsDe")
        Me.Check_Wochentag3CortalConsorsDe.Checked = True
        Me.Check_Wochentag3CortalConsorsDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag3CortalConsorsDe.Name = "Check_Wochentag3CortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3CortalConsorsDe, CType(resources.GetObject("Check_Wochentag3CortalConsorsDe.ShowHelp"), Boolean))
        Me.Check_Wochentag3CortalConsorsDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag4CortalConsorsDe.Checked = True
        Me.Check_Wochentag4CortalConsorsDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag4CortalConsorsDe, "Check_Wochentag4CortalConsorsDe")
        Me.Check_Wochentag4CortalConsorsDe.Name = "Check_Wochentag4CortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4CortalConsorsDe, CType(resources.GetObject("Check_Wochentag4CortalConsorsDe.ShowHelp"), Boolean))
        Me.Check_Wochentag4CortalConsorsDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2CortalConsorsDe, "Check_Wochentag2CortalConsorsDe")
        Me.Check_Wochentag2CortalConsorsDe.Checked = True
        Me.Check_Wochentag2CortalConsorsDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2CortalConsorsDe.Name = "Check_Wochentag2CortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2CortalConsorsDe, CType(resources.GetObject("Check_Wochentag2CortalConsorsDe.ShowHelp"), Boolean))
        Me.Check_Wochentag2CortalConsorsDe.UseVisualStyleBackColor = True
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.HelpProvider1.SetShowHelp(Me.Button3, CType(resources.GetObject("Button3.ShowHelp"), Boolean))
        Me.Button3.UseVisualStyleBackColor = False
        Me.txtPfadCortalConsorsDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadCortalConsorsDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadCortalConsorsDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadCortalConsorsDe, "txtPfadCortalConsorsDe")
        Me.txtPfadCortalConsorsDe.Name = "txtPfadCortalConsorsDe"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadCortalConsorsDe, CType(resources.GetObject("txtPfadCortalConsorsDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanFinanzpartnerDe, "PanFinanzpartnerDe")
        Me.PanFinanzpartnerDe.BackColor = System.Drawing.Color.Transparent
        Me.PanFinanzpartnerDe.Controls.Add(Me.CbBoersenoeffnungszeitFinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.chkImportFinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Label26)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Label27)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Check_Wochentag1FinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Check_Wochentag7FinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Check_Wochentag6FinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Check_Wochentag5FinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Check_Wochentag3FinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Check_Wochentag4FinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Check_Wochentag2FinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.btnPfadauswaehlenFinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.txtPfadFinanzpartnerDe)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Label28)
        Me.PanFinanzpartnerDe.Controls.Add(Me.btnFinanzpartnerDeZurueck)
        Me.PanFinanzpartnerDe.Controls.Add(Me.Label29)
        Me.PanFinanzpartnerDe.Name = "PanFinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.PanFinanzpartnerDe, CType(resources.GetObject("PanFinanzpartnerDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitFinanzpartnerDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitFinanzpartnerDe, "CbBoersenoeffnungszeitFinanzpartnerDe")
        Me.CbBoersenoeffnungszeitFinanzpartnerDe.Name = "CbBoersenoeffnungszeitFinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitFinanzpartnerDe, CType(resources.GetObject("CbBoersenoeffnungszeitFinanzpartnerDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportFinanzpartnerDe, "chkImportFinanzpartnerDe")
        Me.chkImportFinanzpartnerDe.Name = "chkImportFinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.chkImportFinanzpartnerDe, CType(resources.GetObject("chkImportFinanzpartnerDe.ShowHelp"), Boolean))
        Me.chkImportFinanzpartnerDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1FinanzpartnerDe, "Check_Wochentag1FinanzpartnerDe")
        Me.Check_Wochentag1FinanzpartnerDe.Name = "Check_Wochentag1FinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1FinanzpartnerDe, CType(resources.GetObject("Check_Wochentag1FinanzpartnerDe.ShowHelp"), Boolean))
        Me.Check_Wochentag1FinanzpartnerDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7FinanzpartnerDe, "Check_Wochentag7FinanzpartnerDe")
        Me.Check_Wochentag7FinanzpartnerDe.Name = "Check_Wochentag7FinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7FinanzpartnerDe, CType(resources.GetObject("Check_Wochentag7FinanzpartnerDe.ShowHelp"), Boolean))
        Me.Check_Wochentag7FinanzpartnerDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6FinanzpartnerDe, "Check_Wochentag6FinanzpartnerDe")
        Me.Check_Wochentag6FinanzpartnerDe.Checked = True
        Me.Check_Wochentag6FinanzpartnerDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6FinanzpartnerDe.Name = "Check_Wochentag6FinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6FinanzpartnerDe, CType(resources.GetObject("Check_Wochentag6FinanzpartnerDe.ShowHelp"), Boolean))
        Me.Check_Wochentag6FinanzpartnerDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag5FinanzpartnerDe.Checked = True
        Me.Check_Wochentag5FinanzpartnerDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5FinanzpartnerDe, "Check_Wochentag5FinanzpartnerDe")
        Me.Check_Wochentag5FinanzpartnerDe.Name = "Check_Wochentag5FinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5FinanzpartnerDe, CType(resources.GetObject("Check_Wochentag5FinanzpartnerDe.ShowHelp"), Boolean))
        Me.Check_Wochentag5FinanzpartnerDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag3FinanzpartnerDe, "Check_Wochentag3FinanzpartnerDe")
        Me.Check_Wochentag3FinanzpartnerDe.Checked = True
        Me.Check_Wochentag3FinanzpartnerDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag3FinanzpartnerDe.Name = "Check_Wochentag3FinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3FinanzpartnerDe, CType(resources.GetObject("Check_Wochentag3FinanzpartnerDe.ShowHelp"), Boolean))
        Me.Check_Wochentag3FinanzpartnerDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag4FinanzpartnerDe.Checked = True
        Me.Check_Wochentag4FinanzpartnerDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag4FinanzpartnerDe, "Check_Wochentag4FinanzpartnerDe")
        Me.Check_Wochentag4FinanzpartnerDe.Name = "Check_Wochentag4FinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4FinanzpartnerDe, CType(resources.GetObject("Check_Wochentag4FinanzpartnerDe.ShowHelp"), Boolean))
        Me.Check_Wochentag4FinanzpartnerDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2FinanzpartnerDe, "Check_Wochentag2FinanzpartnerDe")
        Me.Check_Wochentag2FinanzpartnerDe.Checked = True
        Me.Check_Wochentag2FinanzpartnerDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2FinanzpartnerDe.Name = "Check_Wochentag2FinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2FinanzpartnerDe, CType(resources.GetObject("Check_Wochentag2FinanzpartnerDe.ShowHelp"), Boolean))
        Me.Check_Wochentag2FinanzpartnerDe.UseVisualStyleBackColor = True
        Me.btnPfadauswaehlenFinanzpartnerDe.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadauswaehlenFinanzpartnerDe.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadauswaehlenFinanzpartnerDe, "btnPfadauswaehlenFinanzpartnerDe")
        Me.btnPfadauswaehlenFinanzpartnerDe.Name = "btnPfadauswaehlenFinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadauswaehlenFinanzpartnerDe, CType(resources.GetObject("btnPfadauswaehlenFinanzpartnerDe.ShowHelp"), Boolean))
        Me.btnPfadauswaehlenFinanzpartnerDe.UseVisualStyleBackColor = False
        Me.txtPfadFinanzpartnerDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadFinanzpartnerDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadFinanzpartnerDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadFinanzpartnerDe, "txtPfadFinanzpartnerDe")
        Me.txtPfadFinanzpartnerDe.Name = "txtPfadFinanzpartnerDe"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadFinanzpartnerDe, CType(resources.GetObject("txtPfadFinanzpartnerDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanAktienBoerseDe, "PanAktienBoerseDe")
        Me.PanAktienBoerseDe.BackColor = System.Drawing.Color.Transparent
        Me.PanAktienBoerseDe.Controls.Add(Me.CbBoersenoeffnungszeitAktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.chkImportAktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.Label67)
        Me.PanAktienBoerseDe.Controls.Add(Me.Label66)
        Me.PanAktienBoerseDe.Controls.Add(Me.Check_Wochentag1AktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.Check_Wochentag7AktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.Check_Wochentag6AktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.Check_Wochentag5AktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.Check_Wochentag3AktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.Check_Wochentag4AktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.Check_Wochentag2AktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.btnPfadauswaehlen)
        Me.PanAktienBoerseDe.Controls.Add(Me.txtPfadAktienBoerseDe)
        Me.PanAktienBoerseDe.Controls.Add(Me.Label69)
        Me.PanAktienBoerseDe.Controls.Add(Me.btnAktienBoerseZurueck)
        Me.PanAktienBoerseDe.Controls.Add(Me.Label72)
        Me.PanAktienBoerseDe.Name = "PanAktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.PanAktienBoerseDe, CType(resources.GetObject("PanAktienBoerseDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitAktienBoerseDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitAktienBoerseDe, "CbBoersenoeffnungszeitAktienBoerseDe")
        Me.CbBoersenoeffnungszeitAktienBoerseDe.Name = "CbBoersenoeffnungszeitAktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitAktienBoerseDe, CType(resources.GetObject("CbBoersenoeffnungszeitAktienBoerseDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportAktienBoerseDe, "chkImportAktienBoerseDe")
        Me.chkImportAktienBoerseDe.Name = "chkImportAktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.chkImportAktienBoerseDe, CType(resources.GetObject("chkImportAktienBoerseDe.ShowHelp"), Boolean))
        Me.chkImportAktienBoerseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        Me.HelpProvider1.SetShowHelp(Me.Label66, CType(resources.GetObject("Label66.ShowHelp"), Boolean))
    End Sub

End Class
