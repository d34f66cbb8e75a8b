Partial Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Internet))
        Me.Check_Wochentag1FinanzenNet.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7FinanzenNet, "Check_Wochentag7FinanzenNet")
        Me.Check_Wochentag7FinanzenNet.Name = "Check_Wochentag7FinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7FinanzenNet, CType(resources.GetObject("Check_Wochentag7FinanzenNet.ShowHelp"), Boolean))
        Me.Check_Wochentag7FinanzenNet.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6FinanzenNet, "Check_Wochentag6FinanzenNet")
        Me.Check_Wochentag6FinanzenNet.Checked = True
        Me.Check_Wochentag6FinanzenNet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6FinanzenNet.Name = "Check_Wochentag6FinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6FinanzenNet, CType(resources.GetObject("Check_Wochentag6FinanzenNet.ShowHelp"), Boolean))
        Me.Check_Wochentag6FinanzenNet.UseVisualStyleBackColor = True
        Me.Check_Wochentag5FinanzenNet.Checked = True
        Me.Check_Wochentag5FinanzenNet.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5FinanzenNet, "Check_Wochentag5FinanzenNet")
        Me.Check_Wochentag5FinanzenNet.Name = "Check_Wochentag5FinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5FinanzenNet, CType(resources.GetObject("Check_Wochentag5FinanzenNet.ShowHelp"), Boolean))
        Me.Check_Wochentag5FinanzenNet.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag3FinanzenNet, "Check_Wochentag3FinanzenNet")
        Me.Check_Wochentag3FinanzenNet.Checked = True
        Me.Check_Wochentag3FinanzenNet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag3FinanzenNet.Name = "Check_Wochentag3FinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3FinanzenNet, CType(resources.GetObject("Check_Wochentag3FinanzenNet.ShowHelp"), Boolean))
        Me.Check_Wochentag3FinanzenNet.UseVisualStyleBackColor = True
        Me.Check_Wochentag4FinanzenNet.Checked = True
        Me.Check_Wochentag4FinanzenNet.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag4FinanzenNet, "Check_Wochentag4FinanzenNet")
        Me.Check_Wochentag4FinanzenNet.Name = "Check_Wochentag4FinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4FinanzenNet, CType(resources.GetObject("Check_Wochentag4FinanzenNet.ShowHelp"), Boolean))
        Me.Check_Wochentag4FinanzenNet.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2FinanzenNet, "Check_Wochentag2FinanzenNet")
        Me.Check_Wochentag2FinanzenNet.Checked = True
        Me.Check_Wochentag2FinanzenNet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2FinanzenNet.Name = "Check_Wochentag2FinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2FinanzenNet, CType(resources.GetObject("Check_Wochentag2FinanzenNet.ShowHelp"), Boolean))
        Me.Check_Wochentag2FinanzenNet.UseVisualStyleBackColor = True
        Me.btnPfadauswaehlenFinanzenNet.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadauswaehlenFinanzenNet.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadauswaehlenFinanzenNet, "btnPfadauswaehlenFinanzenNet")
        Me.btnPfadauswaehlenFinanzenNet.Name = "btnPfadauswaehlenFinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadauswaehlenFinanzenNet, CType(resources.GetObject("btnPfadauswaehlenFinanzenNet.ShowHelp"), Boolean))
        Me.btnPfadauswaehlenFinanzenNet.UseVisualStyleBackColor = False
        Me.TxtPfadFinanzenNet.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtPfadFinanzenNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPfadFinanzenNet.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtPfadFinanzenNet, "TxtPfadFinanzenNet")
        Me.TxtPfadFinanzenNet.Name = "TxtPfadFinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.TxtPfadFinanzenNet, CType(resources.GetObject("TxtPfadFinanzenNet.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanWaehrungsanbieterECB, "PanWaehrungsanbieterECB")
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.ChkMailFehlerECB)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.BtnWaehrungsanbieterECBStandardPfad1999)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.BtnWaehrungsanbieterECBStandardPfad90)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.BtnWaehrungsanbieterECBStandardWaehrungHinten)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.BtnWaehrungsanbieterECBStandardWaehrungVorne)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.BtnWaehrungsanbieterECBStandardPfad)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.TxtWaehrungsanbieterECBWaehrungHinten)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Label105)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.TxtWaehrungsanbieterECBWaehrungVorne)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Label104)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.TxtWaehrungsanbieterECBLink)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Label103)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.CbBoersenoeffnungszeitWaehrungsanbieterECB)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.ChkImportWaehrungsanbieterECB)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Label95)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Label100)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Check_WochentagWaehrungsanbieterECBSo)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Check_WochentagWaehrungsanbieterECBSa)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Check_WochentagWaehrungsanbieterECBFr)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Check_WochentagWaehrungsanbieterECBDo)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Check_WochentagWaehrungsanbieterECBDi)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Check_WochentagWaehrungsanbieterECBMi)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Check_WochentagWaehrungsanbieterECBMo)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.BtnPfadauswahlWaehrungsanbieterECB)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.TxtPfadWaehrungsanbieterECB)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Label101)
        Me.PanWaehrungsanbieterECB.Controls.Add(Me.Label102)
        Me.PanWaehrungsanbieterECB.Name = "PanWaehrungsanbieterECB"
        resources.ApplyResources(Me.ChkMailFehlerECB, "ChkMailFehlerECB")
        Me.ChkMailFehlerECB.Name = "ChkMailFehlerECB"
        Me.HelpProvider1.SetShowHelp(Me.ChkMailFehlerECB, CType(resources.GetObject("ChkMailFehlerECB.ShowHelp"), Boolean))
        Me.ChkMailFehlerECB.UseVisualStyleBackColor = True
        Me.BtnWaehrungsanbieterECBStandardWaehrungHinten.BackColor = System.Drawing.Color.Transparent
        Me.BtnWaehrungsanbieterECBStandardWaehrungHinten.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.BtnWaehrungsanbieterECBStandardWaehrungHinten, "BtnWaehrungsanbieterECBStandardWaehrungHinten")
        Me.BtnWaehrungsanbieterECBStandardWaehrungHinten.Name = "BtnWaehrungsanbieterECBStandardWaehrungHinten"
        Me.HelpProvider1.SetShowHelp(Me.BtnWaehrungsanbieterECBStandardWaehrungHinten, CType(resources.GetObject("BtnWaehrungsanbieterECBStandardWaehrungHinten.ShowHelp"), Boolean))
        Me.BtnWaehrungsanbieterECBStandardWaehrungHinten.UseVisualStyleBackColor = False
        Me.BtnWaehrungsanbieterECBStandardWaehrungVorne.BackColor = System.Drawing.Color.Transparent
        Me.BtnWaehrungsanbieterECBStandardWaehrungVorne.Image = My.Resources.Resources._16Undo
        resources.ApplyResources(Me.BtnWaehrungsanbieterECBStandardWaehrungVorne, "BtnWaehrungsanbieterECBStandardWaehrungVorne")
        Me.BtnWaehrungsanbieterECBStandardWaehrungVorne.Name = "BtnWaehrungsanbieterECBStandardWaehrungVorne"
        Me.HelpProvider1.SetShowHelp(Me.BtnWaehrungsanbieterECBStandardWaehrungVorne, CType(resources.GetObject("BtnWaehrungsanbieterECBStandardWaehrungVorne.ShowHelp"), Boolean))
        Me.BtnWaehrungsanbieterECBStandardWaehrungVorne.UseVisualStyleBackColor = False
        Me.TxtWaehrungsanbieterECBWaehrungHinten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtWaehrungsanbieterECBWaehrungHinten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtWaehrungsanbieterECBWaehrungHinten.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtWaehrungsanbieterECBWaehrungHinten, "TxtWaehrungsanbieterECBWaehrungHinten")
        Me.TxtWaehrungsanbieterECBWaehrungHinten.Name = "TxtWaehrungsanbieterECBWaehrungHinten"
        Me.HelpProvider1.SetShowHelp(Me.TxtWaehrungsanbieterECBWaehrungHinten, CType(resources.GetObject("TxtWaehrungsanbieterECBWaehrungHinten.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.Name = "Label105"
        Me.HelpProvider1.SetShowHelp(Me.Label105, CType(resources.GetObject("Label105.ShowHelp"), Boolean))
        Me.TxtWaehrungsanbieterECBWaehrungVorne.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtWaehrungsanbieterECBWaehrungVorne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtWaehrungsanbieterECBWaehrungVorne.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtWaehrungsanbieterECBWaehrungVorne, "TxtWaehrungsanbieterECBWaehrungVorne")
        Me.TxtWaehrungsanbieterECBWaehrungVorne.Name = "TxtWaehrungsanbieterECBWaehrungVorne"
        Me.HelpProvider1.SetShowHelp(Me.TxtWaehrungsanbieterECBWaehrungVorne, CType(resources.GetObject("TxtWaehrungsanbieterECBWaehrungVorne.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.Name = "Label104"
        Me.HelpProvider1.SetShowHelp(Me.Label104, CType(resources.GetObject("Label104.ShowHelp"), Boolean))
        Me.TxtWaehrungsanbieterECBLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtWaehrungsanbieterECBLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtWaehrungsanbieterECBLink.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtWaehrungsanbieterECBLink, "TxtWaehrungsanbieterECBLink")
        Me.TxtWaehrungsanbieterECBLink.Name = "TxtWaehrungsanbieterECBLink"
        Me.HelpProvider1.SetShowHelp(Me.TxtWaehrungsanbieterECBLink, CType(resources.GetObject("TxtWaehrungsanbieterECBLink.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.Name = "Label103"
        Me.HelpProvider1.SetShowHelp(Me.Label103, CType(resources.GetObject("Label103.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitWaehrungsanbieterECB.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitWaehrungsanbieterECB, "CbBoersenoeffnungszeitWaehrungsanbieterECB")
        Me.CbBoersenoeffnungszeitWaehrungsanbieterECB.Name = "CbBoersenoeffnungszeitWaehrungsanbieterECB"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitWaehrungsanbieterECB, CType(resources.GetObject("CbBoersenoeffnungszeitWaehrungsanbieterECB.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ChkImportWaehrungsanbieterECB, "ChkImportWaehrungsanbieterECB")
        Me.ChkImportWaehrungsanbieterECB.Name = "ChkImportWaehrungsanbieterECB"
        Me.HelpProvider1.SetShowHelp(Me.ChkImportWaehrungsanbieterECB, CType(resources.GetObject("ChkImportWaehrungsanbieterECB.ShowHelp"), Boolean))
        Me.ChkImportWaehrungsanbieterECB.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        Me.HelpProvider1.SetShowHelp(Me.Label95, CType(resources.GetObject("Label95.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.Name = "Label100"
        Me.HelpProvider1.SetShowHelp(Me.Label100, CType(resources.GetObject("Label100.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_WochentagWaehrungsanbieterECBSo, "Check_WochentagWaehrungsanbieterECBSo")
        Me.Check_WochentagWaehrungsanbieterECBSo.Name = "Check_WochentagWaehrungsanbieterECBSo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagWaehrungsanbieterECBSo, CType(resources.GetObject("Check_WochentagWaehrungsanbieterECBSo.ShowHelp"), Boolean))
        Me.Check_WochentagWaehrungsanbieterECBSo.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagWaehrungsanbieterECBSa, "Check_WochentagWaehrungsanbieterECBSa")
        Me.Check_WochentagWaehrungsanbieterECBSa.Name = "Check_WochentagWaehrungsanbieterECBSa"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagWaehrungsanbieterECBSa, CType(resources.GetObject("Check_WochentagWaehrungsanbieterECBSa.ShowHelp"), Boolean))
        Me.Check_WochentagWaehrungsanbieterECBSa.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagWaehrungsanbieterECBFr, "Check_WochentagWaehrungsanbieterECBFr")
        Me.Check_WochentagWaehrungsanbieterECBFr.Checked = True
        Me.Check_WochentagWaehrungsanbieterECBFr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagWaehrungsanbieterECBFr.Name = "Check_WochentagWaehrungsanbieterECBFr"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagWaehrungsanbieterECBFr, CType(resources.GetObject("Check_WochentagWaehrungsanbieterECBFr.ShowHelp"), Boolean))
        Me.Check_WochentagWaehrungsanbieterECBFr.UseVisualStyleBackColor = True
        Me.Check_WochentagWaehrungsanbieterECBDo.Checked = True
        Me.Check_WochentagWaehrungsanbieterECBDo.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagWaehrungsanbieterECBDo, "Check_WochentagWaehrungsanbieterECBDo")
        Me.Check_WochentagWaehrungsanbieterECBDo.Name = "Check_WochentagWaehrungsanbieterECBDo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagWaehrungsanbieterECBDo, CType(resources.GetObject("Check_WochentagWaehrungsanbieterECBDo.ShowHelp"), Boolean))
        Me.Check_WochentagWaehrungsanbieterECBDo.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagWaehrungsanbieterECBDi, "Check_WochentagWaehrungsanbieterECBDi")
        Me.Check_WochentagWaehrungsanbieterECBDi.Checked = True
        Me.Check_WochentagWaehrungsanbieterECBDi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagWaehrungsanbieterECBDi.Name = "Check_WochentagWaehrungsanbieterECBDi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagWaehrungsanbieterECBDi, CType(resources.GetObject("Check_WochentagWaehrungsanbieterECBDi.ShowHelp"), Boolean))
        Me.Check_WochentagWaehrungsanbieterECBDi.UseVisualStyleBackColor = True
        Me.Check_WochentagWaehrungsanbieterECBMi.Checked = True
        Me.Check_WochentagWaehrungsanbieterECBMi.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_WochentagWaehrungsanbieterECBMi, "Check_WochentagWaehrungsanbieterECBMi")
        Me.Check_WochentagWaehrungsanbieterECBMi.Name = "Check_WochentagWaehrungsanbieterECBMi"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagWaehrungsanbieterECBMi, CType(resources.GetObject("Check_WochentagWaehrungsanbieterECBMi.ShowHelp"), Boolean))
        Me.Check_WochentagWaehrungsanbieterECBMi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_WochentagWaehrungsanbieterECBMo, "Check_WochentagWaehrungsanbieterECBMo")
        Me.Check_WochentagWaehrungsanbieterECBMo.Checked = True
        Me.Check_WochentagWaehrungsanbieterECBMo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WochentagWaehrungsanbieterECBMo.Name = "Check_WochentagWaehrungsanbieterECBMo"
        Me.HelpProvider1.SetShowHelp(Me.Check_WochentagWaehrungsanbieterECBMo, CType(resources.GetObject("Check_WochentagWaehrungsanbieterECBMo.ShowHelp"), Boolean))
        Me.Check_WochentagWaehrungsanbieterECBMo.UseVisualStyleBackColor = True
        Me.BtnPfadauswahlWaehrungsanbieterECB.BackColor = System.Drawing.Color.Transparent
        Me.BtnPfadauswahlWaehrungsanbieterECB.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.BtnPfadauswahlWaehrungsanbieterECB, "BtnPfadauswahlWaehrungsanbieterECB")
        Me.BtnPfadauswahlWaehrungsanbieterECB.Name = "BtnPfadauswahlWaehrungsanbieterECB"
        Me.HelpProvider1.SetShowHelp(Me.BtnPfadauswahlWaehrungsanbieterECB, CType(resources.GetObject("BtnPfadauswahlWaehrungsanbieterECB.ShowHelp"), Boolean))
        Me.BtnPfadauswahlWaehrungsanbieterECB.UseVisualStyleBackColor = False
        Me.TxtPfadWaehrungsanbieterECB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtPfadWaehrungsanbieterECB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPfadWaehrungsanbieterECB.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtPfadWaehrungsanbieterECB, "TxtPfadWaehrungsanbieterECB")
        Me.TxtPfadWaehrungsanbieterECB.Name = "TxtPfadWaehrungsanbieterECB"
        Me.HelpProvider1.SetShowHelp(Me.TxtPfadWaehrungsanbieterECB, CType(resources.GetObject("TxtPfadWaehrungsanbieterECB.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.Name = "Label101"
        Me.HelpProvider1.SetShowHelp(Me.Label101, CType(resources.GetObject("Label101.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.ForeColor = System.Drawing.Color.White
        Me.Label102.Name = "Label102"
        Me.HelpProvider1.SetShowHelp(Me.Label102, CType(resources.GetObject("Label102.ShowHelp"), Boolean))
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        resources.ApplyResources(Me.PanKurseDe, "PanKurseDe")
        Me.PanKurseDe.BackColor = System.Drawing.Color.Transparent
        Me.PanKurseDe.Controls.Add(Me.CbBoersenoeffnungszeitKurseDe)
        Me.PanKurseDe.Controls.Add(Me.chkImportKurseDe)
        Me.PanKurseDe.Controls.Add(Me.Label53)
        Me.PanKurseDe.Controls.Add(Me.Label54)
        Me.PanKurseDe.Controls.Add(Me.Check_Wochentag1KurseDe)
        Me.PanKurseDe.Controls.Add(Me.Check_Wochentag7KurseDe)
        Me.PanKurseDe.Controls.Add(Me.Check_Wochentag6KurseDe)
        Me.PanKurseDe.Controls.Add(Me.Check_Wochentag5KurseDe)
        Me.PanKurseDe.Controls.Add(Me.Check_Wochentag3KurseDe)
        Me.PanKurseDe.Controls.Add(Me.Check_Wochentag4KurseDe)
        Me.PanKurseDe.Controls.Add(Me.Check_Wochentag2KurseDe)
        Me.PanKurseDe.Controls.Add(Me.Button5)
        Me.PanKurseDe.Controls.Add(Me.txtPfadKurseDe)
        Me.PanKurseDe.Controls.Add(Me.Label55)
        Me.PanKurseDe.Controls.Add(Me.btnKurseDeZurueck)
        Me.PanKurseDe.Controls.Add(Me.Label68)
        Me.PanKurseDe.ForeColor = System.Drawing.Color.White
        Me.PanKurseDe.Name = "PanKurseDe"
        Me.HelpProvider1.SetShowHelp(Me.PanKurseDe, CType(resources.GetObject("PanKurseDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitKurseDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitKurseDe, "CbBoersenoeffnungszeitKurseDe")
        Me.CbBoersenoeffnungszeitKurseDe.Name = "CbBoersenoeffnungszeitKurseDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitKurseDe, CType(resources.GetObject("CbBoersenoeffnungszeitKurseDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportKurseDe, "chkImportKurseDe")
        Me.chkImportKurseDe.Name = "chkImportKurseDe"
        Me.HelpProvider1.SetShowHelp(Me.chkImportKurseDe, CType(resources.GetObject("chkImportKurseDe.ShowHelp"), Boolean))
        Me.chkImportKurseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1KurseDe, "Check_Wochentag1KurseDe")
        Me.Check_Wochentag1KurseDe.Name = "Check_Wochentag1KurseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1KurseDe, CType(resources.GetObject("Check_Wochentag1KurseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag1KurseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7KurseDe, "Check_Wochentag7KurseDe")
        Me.Check_Wochentag7KurseDe.Name = "Check_Wochentag7KurseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7KurseDe, CType(resources.GetObject("Check_Wochentag7KurseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag7KurseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6KurseDe, "Check_Wochentag6KurseDe")
        Me.Check_Wochentag6KurseDe.Checked = True
        Me.Check_Wochentag6KurseDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6KurseDe.Name = "Check_Wochentag6KurseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6KurseDe, CType(resources.GetObject("Check_Wochentag6KurseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag6KurseDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag5KurseDe.Checked = True
        Me.Check_Wochentag5KurseDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5KurseDe, "Check_Wochentag5KurseDe")
        Me.Check_Wochentag5KurseDe.Name = "Check_Wochentag5KurseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5KurseDe, CType(resources.GetObject("Check_Wochentag5KurseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag5KurseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag3KurseDe, "Check_Wochentag3KurseDe")
        Me.Check_Wochentag3KurseDe.Checked = True
        Me.Check_Wochentag3KurseDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag3KurseDe.Name = "Check_Wochentag3KurseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3KurseDe, CType(resources.GetObject("Check_Wochentag3KurseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag3KurseDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag4KurseDe.Checked = True
        Me.Check_Wochentag4KurseDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag4KurseDe, "Check_Wochentag4KurseDe")
        Me.Check_Wochentag4KurseDe.Name = "Check_Wochentag4KurseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4KurseDe, CType(resources.GetObject("Check_Wochentag4KurseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag4KurseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2KurseDe, "Check_Wochentag2KurseDe")
        Me.Check_Wochentag2KurseDe.Checked = True
        Me.Check_Wochentag2KurseDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2KurseDe.Name = "Check_Wochentag2KurseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2KurseDe, CType(resources.GetObject("Check_Wochentag2KurseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag2KurseDe.UseVisualStyleBackColor = True
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.HelpProvider1.SetShowHelp(Me.Button5, CType(resources.GetObject("Button5.ShowHelp"), Boolean))
        Me.Button5.UseVisualStyleBackColor = False
        Me.txtPfadKurseDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadKurseDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadKurseDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadKurseDe, "txtPfadKurseDe")
        Me.txtPfadKurseDe.Name = "txtPfadKurseDe"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadKurseDe, CType(resources.GetObject("txtPfadKurseDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        Me.HelpProvider1.SetShowHelp(Me.Label68, CType(resources.GetObject("Label68.ShowHelp"), Boolean))
        resources.ApplyResources(Me.btnUebernehmen, "btnUebernehmen")
        Me.btnUebernehmen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUebernehmen.Image = My.Resources.Resources.Vista_Diskette
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.HelpProvider1.SetShowHelp(Me.btnUebernehmen, CType(resources.GetObject("btnUebernehmen.ShowHelp"), Boolean))
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
        Me.btnOK.UseVisualStyleBackColor = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.PanFIMANNachrichten)
        Me.Controls.Add(Me.PanFIMANKurse)
        Me.Controls.Add(Me.PanArivaDeIndexes)
        Me.Controls.Add(Me.PanLeeway)
        Me.Controls.Add(Me.PanMarketstack)
        Me.Controls.Add(Me.PanCortalConsorsDe)
        Me.Controls.Add(Me.btnUebernehmen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.PanAktienBoerseDe)
        Me.Controls.Add(Me.PanFinanzpartnerDe)
        Me.Controls.Add(Me.PanMsciCom)
        Me.Controls.Add(Me.PanAnbieterEinstellungen)
        Me.Controls.Add(Me.PanKurseDe)
        Me.Controls.Add(Me.PanNtvDe)
        Me.Controls.Add(Me.PanWaehrungsanbieterECB)
        Me.Controls.Add(Me.PanFinanzenNet)
        Me.Controls.Add(Me.PanTermine)
        Me.Controls.Add(Me.PanOnvistaDe)
        Me.Controls.Add(Me.PanDownloadYahooDe)
        Me.Controls.Add(Me.PanFinanznachrichtenDe)
        Me.Controls.Add(Me.PanBoerseFrankfurtDe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen_Internet"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TcEinstellungen.ResumeLayout(False)
        Me.TabPageProtokoll.ResumeLayout(False)
        Me.TabPageProtokoll.PerformLayout()
        Me.TabPageKurslisten.ResumeLayout(False)
        Me.TabPageKurslisten.PerformLayout()
        Me.TabPageFavoriten.ResumeLayout(False)
        Me.TabPageFavoriten.PerformLayout()
        Me.TabPageAbo.ResumeLayout(False)
        Me.TabPageAbo.PerformLayout()
        Me.PanTermine.ResumeLayout(False)
        Me.PanTermine.PerformLayout()
        Me.PanFIMANNachrichten.ResumeLayout(False)
        Me.PanFIMANNachrichten.PerformLayout()
        Me.PanFIMANKurse.ResumeLayout(False)
        Me.PanFIMANKurse.PerformLayout()
        Me.PanAnbieterEinstellungen.ResumeLayout(False)
        Me.PanNtvDe.ResumeLayout(False)
        Me.PanNtvDe.PerformLayout()
        Me.PanLeeway.ResumeLayout(False)
        Me.PanLeeway.PerformLayout()
        Me.PanMarketstack.ResumeLayout(False)
        Me.PanMarketstack.PerformLayout()
        Me.PanMsciCom.ResumeLayout(False)
        Me.PanMsciCom.PerformLayout()
        Me.PanCortalConsorsDe.ResumeLayout(False)
        Me.PanCortalConsorsDe.PerformLayout()
        Me.PanFinanzpartnerDe.ResumeLayout(False)
        Me.PanFinanzpartnerDe.PerformLayout()
        Me.PanAktienBoerseDe.ResumeLayout(False)
        Me.PanAktienBoerseDe.PerformLayout()
        Me.PanBoerseFrankfurtDe.ResumeLayout(False)
        Me.PanBoerseFrankfurtDe.PerformLayout()
        Me.PanFinanznachrichtenDe.ResumeLayout(False)
        Me.PanFinanznachrichtenDe.PerformLayout()
        Me.PanDownloadYahooDe.ResumeLayout(False)
        Me.PanDownloadYahooDe.PerformLayout()
        Me.PanOnvistaDe.ResumeLayout(False)
        Me.PanOnvistaDe.PerformLayout()
        Me.PanArivaDeIndexes.ResumeLayout(False)
        Me.PanArivaDeIndexes.PerformLayout()
        Me.PanFinanzenNet.ResumeLayout(False)
        Me.PanFinanzenNet.PerformLayout()
        Me.PanWaehrungsanbieterECB.ResumeLayout(False)
        Me.PanWaehrungsanbieterECB.PerformLayout()
        Me.PanKurseDe.ResumeLayout(False)
        Me.PanKurseDe.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
