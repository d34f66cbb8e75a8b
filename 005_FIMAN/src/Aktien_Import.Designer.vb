<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_Import
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Import))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChkVorhandeneKurseUeberschreiben = New System.Windows.Forms.CheckBox()
        Me.chkUebernahmeInStammdaten = New System.Windows.Forms.CheckBox()
        Me.panVerlaufsanzeige = New System.Windows.Forms.Panel()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LvImportListe = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Währung = New System.Windows.Forms.ComboBox()
        Me.Text27 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Pfad_Anzeige1 = New System.Windows.Forms.Label()
        Me.Info_Text1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnImportStop = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.BtnImport = New System.Windows.Forms.RibbonButton()
        Me.BtnImportUebersicht = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.RBHilfe = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.BtnOnlineKurse = New System.Windows.Forms.RibbonButton()
        Me.BtnKursAbos = New System.Windows.Forms.RibbonButton()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.Panel1.SuspendLayout()
        Me.panVerlaufsanzeige.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.ChkVorhandeneKurseUeberschreiben)
        Me.Panel1.Controls.Add(Me.chkUebernahmeInStammdaten)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'ChkVorhandeneKurseUeberschreiben
        '
        resources.ApplyResources(Me.ChkVorhandeneKurseUeberschreiben, "ChkVorhandeneKurseUeberschreiben")
        Me.ChkVorhandeneKurseUeberschreiben.BackColor = System.Drawing.Color.Transparent
        Me.ChkVorhandeneKurseUeberschreiben.ForeColor = System.Drawing.Color.White
        Me.ChkVorhandeneKurseUeberschreiben.Name = "ChkVorhandeneKurseUeberschreiben"
        Me.HelpProvider1.SetShowHelp(Me.ChkVorhandeneKurseUeberschreiben, CType(resources.GetObject("ChkVorhandeneKurseUeberschreiben.ShowHelp"), Boolean))
        Me.ChkVorhandeneKurseUeberschreiben.UseVisualStyleBackColor = False
        '
        'chkUebernahmeInStammdaten
        '
        resources.ApplyResources(Me.chkUebernahmeInStammdaten, "chkUebernahmeInStammdaten")
        Me.chkUebernahmeInStammdaten.BackColor = System.Drawing.Color.Transparent
        Me.chkUebernahmeInStammdaten.ForeColor = System.Drawing.Color.White
        Me.chkUebernahmeInStammdaten.Name = "chkUebernahmeInStammdaten"
        Me.HelpProvider1.SetShowHelp(Me.chkUebernahmeInStammdaten, CType(resources.GetObject("chkUebernahmeInStammdaten.ShowHelp"), Boolean))
        Me.chkUebernahmeInStammdaten.UseVisualStyleBackColor = False
        '
        'panVerlaufsanzeige
        '
        resources.ApplyResources(Me.panVerlaufsanzeige, "panVerlaufsanzeige")
        Me.panVerlaufsanzeige.BackColor = System.Drawing.Color.Transparent
        Me.panVerlaufsanzeige.Controls.Add(Me.LvProtokoll)
        Me.panVerlaufsanzeige.Controls.Add(Me.LvImportListe)
        Me.panVerlaufsanzeige.Controls.Add(Me.Währung)
        Me.panVerlaufsanzeige.Controls.Add(Me.Text27)
        Me.panVerlaufsanzeige.Controls.Add(Me.Label92)
        Me.panVerlaufsanzeige.Controls.Add(Me.Label93)
        Me.panVerlaufsanzeige.Controls.Add(Me.Label95)
        Me.panVerlaufsanzeige.Name = "panVerlaufsanzeige"
        Me.HelpProvider1.SetShowHelp(Me.panVerlaufsanzeige, CType(resources.GetObject("panVerlaufsanzeige.ShowHelp"), Boolean))
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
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
        'LvImportListe
        '
        resources.ApplyResources(Me.LvImportListe, "LvImportListe")
        Me.LvImportListe.BackColor = System.Drawing.Color.Black
        Me.LvImportListe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvImportListe.HideSelection = False
        Me.LvImportListe.Name = "LvImportListe"
        Me.LvImportListe.UseCompatibleStateImageBehavior = False
        Me.LvImportListe.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'Währung
        '
        resources.ApplyResources(Me.Währung, "Währung")
        Me.Währung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Währung.ForeColor = System.Drawing.Color.White
        Me.Währung.FormattingEnabled = True
        Me.Währung.Name = "Währung"
        Me.HelpProvider1.SetShowHelp(Me.Währung, CType(resources.GetObject("Währung.ShowHelp"), Boolean))
        '
        'Text27
        '
        resources.ApplyResources(Me.Text27, "Text27")
        Me.Text27.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text27.ForeColor = System.Drawing.Color.Yellow
        Me.Text27.Name = "Text27"
        Me.HelpProvider1.SetShowHelp(Me.Text27, CType(resources.GetObject("Text27.ShowHelp"), Boolean))
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.ForeColor = System.Drawing.Color.White
        Me.Label92.Name = "Label92"
        Me.HelpProvider1.SetShowHelp(Me.Label92, CType(resources.GetObject("Label92.ShowHelp"), Boolean))
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Name = "Label93"
        Me.HelpProvider1.SetShowHelp(Me.Label93, CType(resources.GetObject("Label93.ShowHelp"), Boolean))
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label95.Name = "Label95"
        Me.HelpProvider1.SetShowHelp(Me.Label95, CType(resources.GetObject("Label95.ShowHelp"), Boolean))
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.HelpProvider1.SetShowHelp(Me.ProgressBar1, CType(resources.GetObject("ProgressBar1.ShowHelp"), Boolean))
        '
        'Pfad_Anzeige1
        '
        Me.Pfad_Anzeige1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Pfad_Anzeige1, "Pfad_Anzeige1")
        Me.Pfad_Anzeige1.Name = "Pfad_Anzeige1"
        Me.HelpProvider1.SetShowHelp(Me.Pfad_Anzeige1, CType(resources.GetObject("Pfad_Anzeige1.ShowHelp"), Boolean))
        '
        'Info_Text1
        '
        Me.Info_Text1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Info_Text1, "Info_Text1")
        Me.Info_Text1.Name = "Info_Text1"
        Me.HelpProvider1.SetShowHelp(Me.Info_Text1, CType(resources.GetObject("Info_Text1.ShowHelp"), Boolean))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.BtnImportStop)
        Me.Panel2.Controls.Add(Me.Info_Text1)
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Controls.Add(Me.Pfad_Anzeige1)
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'BtnImportStop
        '
        resources.ApplyResources(Me.BtnImportStop, "BtnImportStop")
        Me.BtnImportStop.BackColor = System.Drawing.Color.Transparent
        Me.BtnImportStop.Image = My.Resources.Resources.btnAbbrechen48
        Me.BtnImportStop.Name = "BtnImportStop"
        Me.HelpProvider1.SetShowHelp(Me.BtnImportStop, CType(resources.GetObject("BtnImportStop.ShowHelp"), Boolean))
        Me.BtnImportStop.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        CType(Me.Ribbon1.OrbDropDown, System.Windows.Forms.RibbonPopup).BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel3)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnModul)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = My.Resources.Resources.btnZurueck32
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.BtnImport)
        Me.RibbonPanel2.Items.Add(Me.BtnImportUebersicht)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'BtnImport
        '
        Me.BtnImport.Image = My.Resources.Resources.iaAnalysis
        Me.BtnImport.SmallImage = CType(resources.GetObject("BtnImport.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnImport, "BtnImport")
        '
        'BtnImportUebersicht
        '
        Me.BtnImportUebersicht.Image = My.Resources.Resources.iaCatalog
        Me.BtnImportUebersicht.SmallImage = CType(resources.GetObject("BtnImportUebersicht.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnImportUebersicht, "BtnImportUebersicht")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.RBHilfe)
        Me.RibbonPanel3.Items.Add(Me.RbAssistent)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        '
        'RBHilfe
        '
        Me.RBHilfe.Image = My.Resources.Resources.btnHilfe48
        Me.RBHilfe.SmallImage = CType(resources.GetObject("RBHilfe.SmallImage"), System.Drawing.Image)
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel4)
        resources.ApplyResources(Me.RibbonTab2, "RibbonTab2")
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Items.Add(Me.BtnOnlineKurse)
        Me.RibbonPanel4.Items.Add(Me.BtnKursAbos)
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        '
        'BtnOnlineKurse
        '
        Me.BtnOnlineKurse.Image = My.Resources.Resources.grHilfe
        Me.BtnOnlineKurse.SmallImage = CType(resources.GetObject("BtnOnlineKurse.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnOnlineKurse, "BtnOnlineKurse")
        '
        'BtnKursAbos
        '
        Me.BtnKursAbos.Image = My.Resources.Resources.iaBank
        Me.BtnKursAbos.SmallImage = CType(resources.GetObject("BtnKursAbos.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnKursAbos, "BtnKursAbos")
        '
        'RbAssistent
        '
        Me.RbAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.RbAssistent.SmallImage = CType(resources.GetObject("RbAssistent.SmallImage"), System.Drawing.Image)
        '
        'Aktien_Import
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panVerlaufsanzeige)
        Me.Name = "Aktien_Import"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panVerlaufsanzeige.ResumeLayout(False)
        Me.panVerlaufsanzeige.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents ChkVorhandeneKurseUeberschreiben As CheckBox
    Friend WithEvents chkUebernahmeInStammdaten As CheckBox
    Friend WithEvents panVerlaufsanzeige As Panel
    Friend WithEvents Label93 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Währung As ComboBox
    Friend WithEvents Text27 As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents Info_Text1 As Label
    Friend WithEvents Pfad_Anzeige1 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents BtnImportStop As Button
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents BtnModul As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents BtnImport As RibbonButton
    Friend WithEvents BtnImportUebersicht As RibbonButton
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents RibbonTab2 As RibbonTab
    Friend WithEvents RibbonPanel4 As RibbonPanel
    Friend WithEvents BtnOnlineKurse As RibbonButton
    Friend WithEvents BtnKursAbos As RibbonButton
    Friend WithEvents LvImportListe As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents LvProtokoll As ListView
    Friend WithEvents ChZeile As ColumnHeader
    Friend WithEvents ChCode As ColumnHeader
    Friend WithEvents ChProtokoll As ColumnHeader
    Friend WithEvents RBHilfe As RibbonButton
    Friend WithEvents RbAssistent As RibbonButton
End Class
