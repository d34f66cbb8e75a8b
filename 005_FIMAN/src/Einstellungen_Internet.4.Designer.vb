Partial Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Internet))
        resources.ApplyResources(Me.Check_Wochentag1AktienBoerseDe, "Check_Wochentag1AktienBoerseDe")
        Me.Check_Wochentag1AktienBoerseDe.Name = "Check_Wochentag1AktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1AktienBoerseDe, CType(resources.GetObject("Check_Wochentag1AktienBoerseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag1AktienBoerseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7AktienBoerseDe, "Check_Wochentag7AktienBoerseDe")
        Me.Check_Wochentag7AktienBoerseDe.Name = "Check_Wochentag7AktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7AktienBoerseDe, CType(resources.GetObject("Check_Wochentag7AktienBoerseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag7AktienBoerseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6AktienBoerseDe, "Check_Wochentag6AktienBoerseDe")
        Me.Check_Wochentag6AktienBoerseDe.Checked = True
        Me.Check_Wochentag6AktienBoerseDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6AktienBoerseDe.Name = "Check_Wochentag6AktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6AktienBoerseDe, CType(resources.GetObject("Check_Wochentag6AktienBoerseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag6AktienBoerseDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag5AktienBoerseDe.Checked = True
        Me.Check_Wochentag5AktienBoerseDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5AktienBoerseDe, "Check_Wochentag5AktienBoerseDe")
        Me.Check_Wochentag5AktienBoerseDe.Name = "Check_Wochentag5AktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5AktienBoerseDe, CType(resources.GetObject("Check_Wochentag5AktienBoerseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag5AktienBoerseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag3AktienBoerseDe, "Check_Wochentag3AktienBoerseDe")
        Me.Check_Wochentag3AktienBoerseDe.Checked = True
        Me.Check_Wochentag3AktienBoerseDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag3AktienBoerseDe.Name = "Check_Wochentag3AktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3AktienBoerseDe, CType(resources.GetObject("Check_Wochentag3AktienBoerseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag3AktienBoerseDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag4AktienBoerseDe.Checked = True
        Me.Check_Wochentag4AktienBoerseDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag4AktienBoerseDe, "Check_Wochentag4AktienBoerseDe")
        Me.Check_Wochentag4AktienBoerseDe.Name = "Check_Wochentag4AktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4AktienBoerseDe, CType(resources.GetObject("Check_Wochentag4AktienBoerseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag4AktienBoerseDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2AktienBoerseDe, "Check_Wochentag2AktienBoerseDe")
        Me.Check_Wochentag2AktienBoerseDe.Checked = True
        Me.Check_Wochentag2AktienBoerseDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2AktienBoerseDe.Name = "Check_Wochentag2AktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2AktienBoerseDe, CType(resources.GetObject("Check_Wochentag2AktienBoerseDe.ShowHelp"), Boolean))
        Me.Check_Wochentag2AktienBoerseDe.UseVisualStyleBackColor = True
        Me.btnPfadauswaehlen.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadauswaehlen.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadauswaehlen, "btnPfadauswaehlen")
        Me.btnPfadauswaehlen.Name = "btnPfadauswaehlen"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadauswaehlen, CType(resources.GetObject("btnPfadauswaehlen.ShowHelp"), Boolean))
        Me.btnPfadauswaehlen.UseVisualStyleBackColor = False
        Me.txtPfadAktienBoerseDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadAktienBoerseDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadAktienBoerseDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadAktienBoerseDe, "txtPfadAktienBoerseDe")
        Me.txtPfadAktienBoerseDe.Name = "txtPfadAktienBoerseDe"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadAktienBoerseDe, CType(resources.GetObject("txtPfadAktienBoerseDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        Me.HelpProvider1.SetShowHelp(Me.Label69, CType(resources.GetObject("Label69.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanBoerseFrankfurtDe, "PanBoerseFrankfurtDe")
        Me.PanBoerseFrankfurtDe.BackColor = System.Drawing.Color.Transparent
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.CbBoersenoeffnungszeitBoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.chkImportBoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Label59)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Label70)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Check_Wochentag1BoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Check_Wochentag7BoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Check_Wochentag6BoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Check_Wochentag5BoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Check_Wochentag4BoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Check_Wochentag3BoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Check_Wochentag2BoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.btnPfadauswaehlenBoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.txtPfadBoerseFrankfurtDe)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Label71)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.btnBoerseFrankfurtDeZurueck)
        Me.PanBoerseFrankfurtDe.Controls.Add(Me.Label73)
        Me.PanBoerseFrankfurtDe.Name = "PanBoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.PanBoerseFrankfurtDe, CType(resources.GetObject("PanBoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitBoerseFrankfurtDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitBoerseFrankfurtDe, "CbBoersenoeffnungszeitBoerseFrankfurtDe")
        Me.CbBoersenoeffnungszeitBoerseFrankfurtDe.Name = "CbBoersenoeffnungszeitBoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitBoerseFrankfurtDe, CType(resources.GetObject("CbBoersenoeffnungszeitBoerseFrankfurtDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportBoerseFrankfurtDe, "chkImportBoerseFrankfurtDe")
        Me.chkImportBoerseFrankfurtDe.Name = "chkImportBoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.chkImportBoerseFrankfurtDe, CType(resources.GetObject("chkImportBoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.chkImportBoerseFrankfurtDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        Me.HelpProvider1.SetShowHelp(Me.Label59, CType(resources.GetObject("Label59.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1BoerseFrankfurtDe, "Check_Wochentag1BoerseFrankfurtDe")
        Me.Check_Wochentag1BoerseFrankfurtDe.Name = "Check_Wochentag1BoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1BoerseFrankfurtDe, CType(resources.GetObject("Check_Wochentag1BoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.Check_Wochentag1BoerseFrankfurtDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7BoerseFrankfurtDe, "Check_Wochentag7BoerseFrankfurtDe")
        Me.Check_Wochentag7BoerseFrankfurtDe.Name = "Check_Wochentag7BoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7BoerseFrankfurtDe, CType(resources.GetObject("Check_Wochentag7BoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.Check_Wochentag7BoerseFrankfurtDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6BoerseFrankfurtDe, "Check_Wochentag6BoerseFrankfurtDe")
        Me.Check_Wochentag6BoerseFrankfurtDe.Checked = True
        Me.Check_Wochentag6BoerseFrankfurtDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6BoerseFrankfurtDe.Name = "Check_Wochentag6BoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6BoerseFrankfurtDe, CType(resources.GetObject("Check_Wochentag6BoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.Check_Wochentag6BoerseFrankfurtDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag5BoerseFrankfurtDe.Checked = True
        Me.Check_Wochentag5BoerseFrankfurtDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5BoerseFrankfurtDe, "Check_Wochentag5BoerseFrankfurtDe")
        Me.Check_Wochentag5BoerseFrankfurtDe.Name = "Check_Wochentag5BoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5BoerseFrankfurtDe, CType(resources.GetObject("Check_Wochentag5BoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.Check_Wochentag5BoerseFrankfurtDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag4BoerseFrankfurtDe, "Check_Wochentag4BoerseFrankfurtDe")
        Me.Check_Wochentag4BoerseFrankfurtDe.Checked = True
        Me.Check_Wochentag4BoerseFrankfurtDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag4BoerseFrankfurtDe.Name = "Check_Wochentag4BoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4BoerseFrankfurtDe, CType(resources.GetObject("Check_Wochentag4BoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.Check_Wochentag4BoerseFrankfurtDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag3BoerseFrankfurtDe.Checked = True
        Me.Check_Wochentag3BoerseFrankfurtDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag3BoerseFrankfurtDe, "Check_Wochentag3BoerseFrankfurtDe")
        Me.Check_Wochentag3BoerseFrankfurtDe.Name = "Check_Wochentag3BoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3BoerseFrankfurtDe, CType(resources.GetObject("Check_Wochentag3BoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.Check_Wochentag3BoerseFrankfurtDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2BoerseFrankfurtDe, "Check_Wochentag2BoerseFrankfurtDe")
        Me.Check_Wochentag2BoerseFrankfurtDe.Checked = True
        Me.Check_Wochentag2BoerseFrankfurtDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2BoerseFrankfurtDe.Name = "Check_Wochentag2BoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2BoerseFrankfurtDe, CType(resources.GetObject("Check_Wochentag2BoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.Check_Wochentag2BoerseFrankfurtDe.UseVisualStyleBackColor = True
        Me.btnPfadauswaehlenBoerseFrankfurtDe.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadauswaehlenBoerseFrankfurtDe.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadauswaehlenBoerseFrankfurtDe, "btnPfadauswaehlenBoerseFrankfurtDe")
        Me.btnPfadauswaehlenBoerseFrankfurtDe.Name = "btnPfadauswaehlenBoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadauswaehlenBoerseFrankfurtDe, CType(resources.GetObject("btnPfadauswaehlenBoerseFrankfurtDe.ShowHelp"), Boolean))
        Me.btnPfadauswaehlenBoerseFrankfurtDe.UseVisualStyleBackColor = False
        Me.txtPfadBoerseFrankfurtDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadBoerseFrankfurtDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadBoerseFrankfurtDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadBoerseFrankfurtDe, "txtPfadBoerseFrankfurtDe")
        Me.txtPfadBoerseFrankfurtDe.Name = "txtPfadBoerseFrankfurtDe"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadBoerseFrankfurtDe, CType(resources.GetObject("txtPfadBoerseFrankfurtDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        Me.HelpProvider1.SetShowHelp(Me.Label71, CType(resources.GetObject("Label71.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.ForeColor = System.Drawing.Color.White
        Me.Label73.Name = "Label73"
        Me.HelpProvider1.SetShowHelp(Me.Label73, CType(resources.GetObject("Label73.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanFinanznachrichtenDe, "PanFinanznachrichtenDe")
        Me.PanFinanznachrichtenDe.BackColor = System.Drawing.Color.Transparent
        Me.PanFinanznachrichtenDe.Controls.Add(Me.CbBoersenoeffnungszeitFinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.chkImportFinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Label48)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Label56)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Check_Wochentag1FinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Check_Wochentag7FinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Check_Wochentag6FinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Check_Wochentag5FinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Check_Wochentag3FinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Check_Wochentag4FinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Check_Wochentag2FinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.btnPfadauswaehlenFinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.txtPfadFinanznachrichtenDe)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Label57)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.btnFinanznachrichtenDeZurueck)
        Me.PanFinanznachrichtenDe.Controls.Add(Me.Label58)
        Me.PanFinanznachrichtenDe.Name = "PanFinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.PanFinanznachrichtenDe, CType(resources.GetObject("PanFinanznachrichtenDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitFinanznachrichtenDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitFinanznachrichtenDe, "CbBoersenoeffnungszeitFinanznachrichtenDe")
        Me.CbBoersenoeffnungszeitFinanznachrichtenDe.Name = "CbBoersenoeffnungszeitFinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitFinanznachrichtenDe, CType(resources.GetObject("CbBoersenoeffnungszeitFinanznachrichtenDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportFinanznachrichtenDe, "chkImportFinanznachrichtenDe")
        Me.chkImportFinanznachrichtenDe.Name = "chkImportFinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.chkImportFinanznachrichtenDe, CType(resources.GetObject("chkImportFinanznachrichtenDe.ShowHelp"), Boolean))
        Me.chkImportFinanznachrichtenDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1FinanznachrichtenDe, "Check_Wochentag1FinanznachrichtenDe")
        Me.Check_Wochentag1FinanznachrichtenDe.Name = "Check_Wochentag1FinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1FinanznachrichtenDe, CType(resources.GetObject("Check_Wochentag1FinanznachrichtenDe.ShowHelp"), Boolean))
        Me.Check_Wochentag1FinanznachrichtenDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7FinanznachrichtenDe, "Check_Wochentag7FinanznachrichtenDe")
        Me.Check_Wochentag7FinanznachrichtenDe.Name = "Check_Wochentag7FinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7FinanznachrichtenDe, CType(resources.GetObject("Check_Wochentag7FinanznachrichtenDe.ShowHelp"), Boolean))
        Me.Check_Wochentag7FinanznachrichtenDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6FinanznachrichtenDe, "Check_Wochentag6FinanznachrichtenDe")
        Me.Check_Wochentag6FinanznachrichtenDe.Checked = True
        Me.Check_Wochentag6FinanznachrichtenDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6FinanznachrichtenDe.Name = "Check_Wochentag6FinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6FinanznachrichtenDe, CType(resources.GetObject("Check_Wochentag6FinanznachrichtenDe.ShowHelp"), Boolean))
        Me.Check_Wochentag6FinanznachrichtenDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag5FinanznachrichtenDe.Checked = True
        Me.Check_Wochentag5FinanznachrichtenDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5FinanznachrichtenDe, "Check_Wochentag5FinanznachrichtenDe")
        Me.Check_Wochentag5FinanznachrichtenDe.Name = "Check_Wochentag5FinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5FinanznachrichtenDe, CType(resources.GetObject("Check_Wochentag5FinanznachrichtenDe.ShowHelp"), Boolean))
        Me.Check_Wochentag5FinanznachrichtenDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag3FinanznachrichtenDe, "Check_Wochentag3FinanznachrichtenDe")
        Me.Check_Wochentag3FinanznachrichtenDe.Checked = True
        Me.Check_Wochentag3FinanznachrichtenDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag3FinanznachrichtenDe.Name = "Check_Wochentag3FinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3FinanznachrichtenDe, CType(resources.GetObject("Check_Wochentag3FinanznachrichtenDe.ShowHelp"), Boolean))
        Me.Check_Wochentag3FinanznachrichtenDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag4FinanznachrichtenDe.Checked = True
        Me.Check_Wochentag4FinanznachrichtenDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag4FinanznachrichtenDe, "Check_Wochentag4FinanznachrichtenDe")
        Me.Check_Wochentag4FinanznachrichtenDe.Name = "Check_Wochentag4FinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4FinanznachrichtenDe, CType(resources.GetObject("Check_Wochentag4FinanznachrichtenDe.ShowHelp"), Boolean))
        Me.Check_Wochentag4FinanznachrichtenDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2FinanznachrichtenDe, "Check_Wochentag2FinanznachrichtenDe")
        Me.Check_Wochentag2FinanznachrichtenDe.Checked = True
        Me.Check_Wochentag2FinanznachrichtenDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2FinanznachrichtenDe.Name = "Check_Wochentag2FinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2FinanznachrichtenDe, CType(resources.GetObject("Check_Wochentag2FinanznachrichtenDe.ShowHelp"), Boolean))
        Me.Check_Wochentag2FinanznachrichtenDe.UseVisualStyleBackColor = True
        Me.btnPfadauswaehlenFinanznachrichtenDe.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadauswaehlenFinanznachrichtenDe.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadauswaehlenFinanznachrichtenDe, "btnPfadauswaehlenFinanznachrichtenDe")
        Me.btnPfadauswaehlenFinanznachrichtenDe.Name = "btnPfadauswaehlenFinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadauswaehlenFinanznachrichtenDe, CType(resources.GetObject("btnPfadauswaehlenFinanznachrichtenDe.ShowHelp"), Boolean))
        Me.btnPfadauswaehlenFinanznachrichtenDe.UseVisualStyleBackColor = False
        Me.txtPfadFinanznachrichtenDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadFinanznachrichtenDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadFinanznachrichtenDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadFinanznachrichtenDe, "txtPfadFinanznachrichtenDe")
        Me.txtPfadFinanznachrichtenDe.Name = "txtPfadFinanznachrichtenDe"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadFinanznachrichtenDe, CType(resources.GetObject("txtPfadFinanznachrichtenDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanDownloadYahooDe, "PanDownloadYahooDe")
        Me.PanDownloadYahooDe.BackColor = System.Drawing.Color.Transparent
        Me.PanDownloadYahooDe.Controls.Add(Me.CbBoersenoeffnungszeitYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.chkImportDownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.Label21)
        Me.PanDownloadYahooDe.Controls.Add(Me.Label22)
        Me.PanDownloadYahooDe.Controls.Add(Me.Check_Wochentag1DownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.Check_Wochentag7DownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.Check_Wochentag6DownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.Check_Wochentag5DownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.Check_Wochentag3DownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.Check_Wochentag4DownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.Check_Wochentag2DownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.btnPfadauswaehlenDownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.txtPfadDownloadYahooDe)
        Me.PanDownloadYahooDe.Controls.Add(Me.Label23)
        Me.PanDownloadYahooDe.Controls.Add(Me.btnDownloadYahooDeZurueck)
        Me.PanDownloadYahooDe.Controls.Add(Me.Label24)
        Me.PanDownloadYahooDe.Name = "PanDownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.PanDownloadYahooDe, CType(resources.GetObject("PanDownloadYahooDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitYahooDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitYahooDe, "CbBoersenoeffnungszeitYahooDe")
        Me.CbBoersenoeffnungszeitYahooDe.Name = "CbBoersenoeffnungszeitYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitYahooDe, CType(resources.GetObject("CbBoersenoeffnungszeitYahooDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportDownloadYahooDe, "chkImportDownloadYahooDe")
        Me.chkImportDownloadYahooDe.Name = "chkImportDownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.chkImportDownloadYahooDe, CType(resources.GetObject("chkImportDownloadYahooDe.ShowHelp"), Boolean))
        Me.chkImportDownloadYahooDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1DownloadYahooDe, "Check_Wochentag1DownloadYahooDe")
        Me.Check_Wochentag1DownloadYahooDe.Name = "Check_Wochentag1DownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1DownloadYahooDe, CType(resources.GetObject("Check_Wochentag1DownloadYahooDe.ShowHelp"), Boolean))
        Me.Check_Wochentag1DownloadYahooDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7DownloadYahooDe, "Check_Wochentag7DownloadYahooDe")
        Me.Check_Wochentag7DownloadYahooDe.Name = "Check_Wochentag7DownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7DownloadYahooDe, CType(resources.GetObject("Check_Wochentag7DownloadYahooDe.ShowHelp"), Boolean))
        Me.Check_Wochentag7DownloadYahooDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6DownloadYahooDe, "Check_Wochentag6DownloadYahooDe")
        Me.Check_Wochentag6DownloadYahooDe.Checked = True
        Me.Check_Wochentag6DownloadYahooDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6DownloadYahooDe.Name = "Check_Wochentag6DownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6DownloadYahooDe, CType(resources.GetObject("Check_Wochentag6DownloadYahooDe.ShowHelp"), Boolean))
        Me.Check_Wochentag6DownloadYahooDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag5DownloadYahooDe.Checked = True
        Me.Check_Wochentag5DownloadYahooDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5DownloadYahooDe, "Check_Wochentag5DownloadYahooDe")
        Me.Check_Wochentag5DownloadYahooDe.Name = "Check_Wochentag5DownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5DownloadYahooDe, CType(resources.GetObject("Check_Wochentag5DownloadYahooDe.ShowHelp"), Boolean))
        Me.Check_Wochentag5DownloadYahooDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag3DownloadYahooDe, "Check_Wochentag3DownloadYahooDe")
        Me.Check_Wochentag3DownloadYahooDe.Checked = True
        Me.Check_Wochentag3DownloadYahooDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag3DownloadYahooDe.Name = "Check_Wochentag3DownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3DownloadYahooDe, CType(resources.GetObject("Check_Wochentag3DownloadYahooDe.ShowHelp"), Boolean))
        Me.Check_Wochentag3DownloadYahooDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag4DownloadYahooDe.Checked = True
        Me.Check_Wochentag4DownloadYahooDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag4DownloadYahooDe, "Check_Wochentag4DownloadYahooDe")
        Me.Check_Wochentag4DownloadYahooDe.Name = "Check_Wochentag4DownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4DownloadYahooDe, CType(resources.GetObject("Check_Wochentag4DownloadYahooDe.ShowHelp"), Boolean))
        Me.Check_Wochentag4DownloadYahooDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2DownloadYahooDe, "Check_Wochentag2DownloadYahooDe")
        Me.Check_Wochentag2DownloadYahooDe.Checked = True
        Me.Check_Wochentag2DownloadYahooDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2DownloadYahooDe.Name = "Check_Wochentag2DownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2DownloadYahooDe, CType(resources.GetObject("Check_Wochentag2DownloadYahooDe.ShowHelp"), Boolean))
        Me.Check_Wochentag2DownloadYahooDe.UseVisualStyleBackColor = True
        Me.btnPfadauswaehlenDownloadYahooDe.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadauswaehlenDownloadYahooDe.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadauswaehlenDownloadYahooDe, "btnPfadauswaehlenDownloadYahooDe")
        Me.btnPfadauswaehlenDownloadYahooDe.Name = "btnPfadauswaehlenDownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadauswaehlenDownloadYahooDe, CType(resources.GetObject("btnPfadauswaehlenDownloadYahooDe.ShowHelp"), Boolean))
        Me.btnPfadauswaehlenDownloadYahooDe.UseVisualStyleBackColor = False
        Me.txtPfadDownloadYahooDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadDownloadYahooDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadDownloadYahooDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadDownloadYahooDe, "txtPfadDownloadYahooDe")
        Me.txtPfadDownloadYahooDe.Name = "txtPfadDownloadYahooDe"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadDownloadYahooDe, CType(resources.GetObject("txtPfadDownloadYahooDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        Me.PanOnvistaDe.BackColor = System.Drawing.Color.Transparent
        Me.PanOnvistaDe.Controls.Add(Me.CbBoersenoeffnungszeitOnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.chkImportOnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.Label82)
        Me.PanOnvistaDe.Controls.Add(Me.Label83)
        Me.PanOnvistaDe.Controls.Add(Me.Check_Wochentag1OnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.Check_Wochentag7OnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.Check_Wochentag6OnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.Check_Wochentag5OnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.Check_Wochentag4OnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.Check_Wochentag3OnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.Check_Wochentag2OnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.btnPfadAuswaehlenOnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.txtPfadOnvistaDe)
        Me.PanOnvistaDe.Controls.Add(Me.Label84)
        Me.PanOnvistaDe.Controls.Add(Me.btnOnvistaDeZurueck)
        Me.PanOnvistaDe.Controls.Add(Me.Label85)
        resources.ApplyResources(Me.PanOnvistaDe, "PanOnvistaDe")
        Me.PanOnvistaDe.Name = "PanOnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.PanOnvistaDe, CType(resources.GetObject("PanOnvistaDe.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitOnvistaDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitOnvistaDe, "CbBoersenoeffnungszeitOnvistaDe")
        Me.CbBoersenoeffnungszeitOnvistaDe.Name = "CbBoersenoeffnungszeitOnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitOnvistaDe, CType(resources.GetObject("CbBoersenoeffnungszeitOnvistaDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportOnvistaDe, "chkImportOnvistaDe")
        Me.chkImportOnvistaDe.Name = "chkImportOnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.chkImportOnvistaDe, CType(resources.GetObject("chkImportOnvistaDe.ShowHelp"), Boolean))
        Me.chkImportOnvistaDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        Me.HelpProvider1.SetShowHelp(Me.Label82, CType(resources.GetObject("Label82.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        Me.HelpProvider1.SetShowHelp(Me.Label83, CType(resources.GetObject("Label83.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1OnvistaDe, "Check_Wochentag1OnvistaDe")
        Me.Check_Wochentag1OnvistaDe.Name = "Check_Wochentag1OnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1OnvistaDe, CType(resources.GetObject("Check_Wochentag1OnvistaDe.ShowHelp"), Boolean))
        Me.Check_Wochentag1OnvistaDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7OnvistaDe, "Check_Wochentag7OnvistaDe")
        Me.Check_Wochentag7OnvistaDe.Name = "Check_Wochentag7OnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7OnvistaDe, CType(resources.GetObject("Check_Wochentag7OnvistaDe.ShowHelp"), Boolean))
        Me.Check_Wochentag7OnvistaDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6OnvistaDe, "Check_Wochentag6OnvistaDe")
        Me.Check_Wochentag6OnvistaDe.Checked = True
        Me.Check_Wochentag6OnvistaDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6OnvistaDe.Name = "Check_Wochentag6OnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6OnvistaDe, CType(resources.GetObject("Check_Wochentag6OnvistaDe.ShowHelp"), Boolean))
        Me.Check_Wochentag6OnvistaDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag5OnvistaDe.Checked = True
        Me.Check_Wochentag5OnvistaDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5OnvistaDe, "Check_Wochentag5OnvistaDe")
        Me.Check_Wochentag5OnvistaDe.Name = "Check_Wochentag5OnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5OnvistaDe, CType(resources.GetObject("Check_Wochentag5OnvistaDe.ShowHelp"), Boolean))
        Me.Check_Wochentag5OnvistaDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag4OnvistaDe, "Check_Wochentag4OnvistaDe")
        Me.Check_Wochentag4OnvistaDe.Checked = True
        Me.Check_Wochentag4OnvistaDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag4OnvistaDe.Name = "Check_Wochentag4OnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4OnvistaDe, CType(resources.GetObject("Check_Wochentag4OnvistaDe.ShowHelp"), Boolean))
        Me.Check_Wochentag4OnvistaDe.UseVisualStyleBackColor = True
        Me.Check_Wochentag3OnvistaDe.Checked = True
        Me.Check_Wochentag3OnvistaDe.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag3OnvistaDe, "Check_Wochentag3OnvistaDe")
        Me.Check_Wochentag3OnvistaDe.Name = "Check_Wochentag3OnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3OnvistaDe, CType(resources.GetObject("Check_Wochentag3OnvistaDe.ShowHelp"), Boolean))
        Me.Check_Wochentag3OnvistaDe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2OnvistaDe, "Check_Wochentag2OnvistaDe")
        Me.Check_Wochentag2OnvistaDe.Checked = True
        Me.Check_Wochentag2OnvistaDe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2OnvistaDe.Name = "Check_Wochentag2OnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2OnvistaDe, CType(resources.GetObject("Check_Wochentag2OnvistaDe.ShowHelp"), Boolean))
        Me.Check_Wochentag2OnvistaDe.UseVisualStyleBackColor = True
        Me.btnPfadAuswaehlenOnvistaDe.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadAuswaehlenOnvistaDe.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadAuswaehlenOnvistaDe, "btnPfadAuswaehlenOnvistaDe")
        Me.btnPfadAuswaehlenOnvistaDe.Name = "btnPfadAuswaehlenOnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadAuswaehlenOnvistaDe, CType(resources.GetObject("btnPfadAuswaehlenOnvistaDe.ShowHelp"), Boolean))
        Me.btnPfadAuswaehlenOnvistaDe.UseVisualStyleBackColor = False
        Me.txtPfadOnvistaDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadOnvistaDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadOnvistaDe.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadOnvistaDe, "txtPfadOnvistaDe")
        Me.txtPfadOnvistaDe.Name = "txtPfadOnvistaDe"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadOnvistaDe, CType(resources.GetObject("txtPfadOnvistaDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        Me.HelpProvider1.SetShowHelp(Me.Label84, CType(resources.GetObject("Label84.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Name = "Label85"
        Me.HelpProvider1.SetShowHelp(Me.Label85, CType(resources.GetObject("Label85.ShowHelp"), Boolean))
        Me.PanArivaDeIndexes.BackColor = System.Drawing.Color.Transparent
        Me.PanArivaDeIndexes.Controls.Add(Me.CbBoersenoeffnungszeitArivaDe)
        Me.PanArivaDeIndexes.Controls.Add(Me.chkImportArivaIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.Label78)
        Me.PanArivaDeIndexes.Controls.Add(Me.Label79)
        Me.PanArivaDeIndexes.Controls.Add(Me.Check_Wochentag1ArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.Check_Wochentag7ArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.Check_Wochentag6ArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.Check_Wochentag5ArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.Check_Wochentag4ArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.Check_Wochentag3ArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.Check_Wochentag2ArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.btnPfadauswaehlenArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.txtPfadArivaDeIndexes)
        Me.PanArivaDeIndexes.Controls.Add(Me.Label80)
        Me.PanArivaDeIndexes.Controls.Add(Me.btnArivaDeIndexesZurueck)
        Me.PanArivaDeIndexes.Controls.Add(Me.Label81)
        resources.ApplyResources(Me.PanArivaDeIndexes, "PanArivaDeIndexes")
        Me.PanArivaDeIndexes.Name = "PanArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.PanArivaDeIndexes, CType(resources.GetObject("PanArivaDeIndexes.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitArivaDe.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitArivaDe, "CbBoersenoeffnungszeitArivaDe")
        Me.CbBoersenoeffnungszeitArivaDe.Name = "CbBoersenoeffnungszeitArivaDe"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitArivaDe, CType(resources.GetObject("CbBoersenoeffnungszeitArivaDe.ShowHelp"), Boolean))
        resources.ApplyResources(Me.chkImportArivaIndexes, "chkImportArivaIndexes")
        Me.chkImportArivaIndexes.Name = "chkImportArivaIndexes"
        Me.HelpProvider1.SetShowHelp(Me.chkImportArivaIndexes, CType(resources.GetObject("chkImportArivaIndexes.ShowHelp"), Boolean))
        Me.chkImportArivaIndexes.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        Me.HelpProvider1.SetShowHelp(Me.Label78, CType(resources.GetObject("Label78.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        Me.HelpProvider1.SetShowHelp(Me.Label79, CType(resources.GetObject("Label79.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1ArivaDeIndexes, "Check_Wochentag1ArivaDeIndexes")
        Me.Check_Wochentag1ArivaDeIndexes.Name = "Check_Wochentag1ArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1ArivaDeIndexes, CType(resources.GetObject("Check_Wochentag1ArivaDeIndexes.ShowHelp"), Boolean))
        Me.Check_Wochentag1ArivaDeIndexes.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag7ArivaDeIndexes, "Check_Wochentag7ArivaDeIndexes")
        Me.Check_Wochentag7ArivaDeIndexes.Name = "Check_Wochentag7ArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7ArivaDeIndexes, CType(resources.GetObject("Check_Wochentag7ArivaDeIndexes.ShowHelp"), Boolean))
        Me.Check_Wochentag7ArivaDeIndexes.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag6ArivaDeIndexes, "Check_Wochentag6ArivaDeIndexes")
        Me.Check_Wochentag6ArivaDeIndexes.Checked = True
        Me.Check_Wochentag6ArivaDeIndexes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag6ArivaDeIndexes.Name = "Check_Wochentag6ArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6ArivaDeIndexes, CType(resources.GetObject("Check_Wochentag6ArivaDeIndexes.ShowHelp"), Boolean))
        Me.Check_Wochentag6ArivaDeIndexes.UseVisualStyleBackColor = True
        Me.Check_Wochentag5ArivaDeIndexes.Checked = True
        Me.Check_Wochentag5ArivaDeIndexes.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag5ArivaDeIndexes, "Check_Wochentag5ArivaDeIndexes")
        Me.Check_Wochentag5ArivaDeIndexes.Name = "Check_Wochentag5ArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5ArivaDeIndexes, CType(resources.GetObject("Check_Wochentag5ArivaDeIndexes.ShowHelp"), Boolean))
        Me.Check_Wochentag5ArivaDeIndexes.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag4ArivaDeIndexes, "Check_Wochentag4ArivaDeIndexes")
        Me.Check_Wochentag4ArivaDeIndexes.Checked = True
        Me.Check_Wochentag4ArivaDeIndexes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag4ArivaDeIndexes.Name = "Check_Wochentag4ArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4ArivaDeIndexes, CType(resources.GetObject("Check_Wochentag4ArivaDeIndexes.ShowHelp"), Boolean))
        Me.Check_Wochentag4ArivaDeIndexes.UseVisualStyleBackColor = True
        Me.Check_Wochentag3ArivaDeIndexes.Checked = True
        Me.Check_Wochentag3ArivaDeIndexes.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.Check_Wochentag3ArivaDeIndexes, "Check_Wochentag3ArivaDeIndexes")
        Me.Check_Wochentag3ArivaDeIndexes.Name = "Check_Wochentag3ArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3ArivaDeIndexes, CType(resources.GetObject("Check_Wochentag3ArivaDeIndexes.ShowHelp"), Boolean))
        Me.Check_Wochentag3ArivaDeIndexes.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Check_Wochentag2ArivaDeIndexes, "Check_Wochentag2ArivaDeIndexes")
        Me.Check_Wochentag2ArivaDeIndexes.Checked = True
        Me.Check_Wochentag2ArivaDeIndexes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Wochentag2ArivaDeIndexes.Name = "Check_Wochentag2ArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2ArivaDeIndexes, CType(resources.GetObject("Check_Wochentag2ArivaDeIndexes.ShowHelp"), Boolean))
        Me.Check_Wochentag2ArivaDeIndexes.UseVisualStyleBackColor = True
        Me.btnPfadauswaehlenArivaDeIndexes.BackColor = System.Drawing.Color.Transparent
        Me.btnPfadauswaehlenArivaDeIndexes.Image = My.Resources.Resources._16open
        resources.ApplyResources(Me.btnPfadauswaehlenArivaDeIndexes, "btnPfadauswaehlenArivaDeIndexes")
        Me.btnPfadauswaehlenArivaDeIndexes.Name = "btnPfadauswaehlenArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadauswaehlenArivaDeIndexes, CType(resources.GetObject("btnPfadauswaehlenArivaDeIndexes.ShowHelp"), Boolean))
        Me.btnPfadauswaehlenArivaDeIndexes.UseVisualStyleBackColor = False
        Me.txtPfadArivaDeIndexes.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfadArivaDeIndexes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfadArivaDeIndexes.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtPfadArivaDeIndexes, "txtPfadArivaDeIndexes")
        Me.txtPfadArivaDeIndexes.Name = "txtPfadArivaDeIndexes"
        Me.HelpProvider1.SetShowHelp(Me.txtPfadArivaDeIndexes, CType(resources.GetObject("txtPfadArivaDeIndexes.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        Me.HelpProvider1.SetShowHelp(Me.Label80, CType(resources.GetObject("Label80.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.Name = "Label81"
        Me.HelpProvider1.SetShowHelp(Me.Label81, CType(resources.GetObject("Label81.ShowHelp"), Boolean))
        resources.ApplyResources(Me.PanFinanzenNet, "PanFinanzenNet")
        Me.PanFinanzenNet.BackColor = System.Drawing.Color.Transparent
        Me.PanFinanzenNet.Controls.Add(Me.CbBoersenoeffnungszeitFinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.ChkImportFinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.Label3)
        Me.PanFinanzenNet.Controls.Add(Me.Label18)
        Me.PanFinanzenNet.Controls.Add(Me.Check_Wochentag1FinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.Check_Wochentag7FinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.Check_Wochentag6FinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.Check_Wochentag5FinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.Check_Wochentag3FinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.Check_Wochentag4FinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.Check_Wochentag2FinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.btnPfadauswaehlenFinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.TxtPfadFinanzenNet)
        Me.PanFinanzenNet.Controls.Add(Me.Label19)
        Me.PanFinanzenNet.Controls.Add(Me.BtnFinanzenNetZurueck)
        Me.PanFinanzenNet.Controls.Add(Me.Label20)
        Me.PanFinanzenNet.Name = "PanFinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.PanFinanzenNet, CType(resources.GetObject("PanFinanzenNet.ShowHelp"), Boolean))
        Me.CbBoersenoeffnungszeitFinanzenNet.FormattingEnabled = True
        resources.ApplyResources(Me.CbBoersenoeffnungszeitFinanzenNet, "CbBoersenoeffnungszeitFinanzenNet")
        Me.CbBoersenoeffnungszeitFinanzenNet.Name = "CbBoersenoeffnungszeitFinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeitFinanzenNet, CType(resources.GetObject("CbBoersenoeffnungszeitFinanzenNet.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ChkImportFinanzenNet, "ChkImportFinanzenNet")
        Me.ChkImportFinanzenNet.Name = "ChkImportFinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.ChkImportFinanzenNet, CType(resources.GetObject("ChkImportFinanzenNet.ShowHelp"), Boolean))
        Me.ChkImportFinanzenNet.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Check_Wochentag1FinanzenNet, "Check_Wochentag1FinanzenNet")
        Me.Check_Wochentag1FinanzenNet.Name = "Check_Wochentag1FinanzenNet"
        Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1FinanzenNet, CType(resources.GetObject("Check_Wochentag1FinanzenNet.ShowHelp"), Boolean))

    End Sub

End Class
