<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kontenplan_Kurz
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kontenplan_Kurz))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
        Me.SuchenTextBox = New System.Windows.Forms.TextBox()
        Me.LblSuchen = New System.Windows.Forms.Label()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnUebernehmenRibbon = New System.Windows.Forms.RibbonButton()
        Me.BtnAbbrechnenRibbon = New System.Windows.Forms.RibbonButton()
        Me.PanKontenplan = New System.Windows.Forms.Panel()
        Me.LvKontenplan = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnKlasse9Metro = New System.Windows.Forms.Button()
        Me.btnKlasse5Metro = New System.Windows.Forms.Button()
        Me.btnKlasse8Metro = New System.Windows.Forms.Button()
        Me.btnKlasse6Metro = New System.Windows.Forms.Button()
        Me.btnKlasse7Metro = New System.Windows.Forms.Button()
        Me.btnKlasse1Metro = New System.Windows.Forms.Button()
        Me.btnKlasse2Metro = New System.Windows.Forms.Button()
        Me.btnKlasse3Metro = New System.Windows.Forms.Button()
        Me.btnKlasse4Metro = New System.Windows.Forms.Button()
        Me.btnKlasse0Metro = New System.Windows.Forms.Button()
        Me.PanKontenplan.SuspendLayout()
        Me.SuspendLayout()
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'btnSuchenLoeschen
        '
        resources.ApplyResources(Me.btnSuchenLoeschen, "btnSuchenLoeschen")
        Me.btnSuchenLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnSuchenLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSuchenLoeschen.Image = My.Resources.Resources._16Undo
        Me.btnSuchenLoeschen.Name = "btnSuchenLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnSuchenLoeschen, CType(resources.GetObject("btnSuchenLoeschen.ShowHelp"), Boolean))
        '
        'LblSuchen
        '
        resources.ApplyResources(Me.LblSuchen, "LblSuchen")
        Me.LblSuchen.Name = "LblSuchen"
        '
        'SuchenTextBox
        '
        resources.ApplyResources(Me.SuchenTextBox, "SuchenTextBox")
        Me.SuchenTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuchenTextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SuchenTextBox.Name = "SuchenTextBox"
        Me.HelpProvider1.SetShowHelp(Me.SuchenTextBox, CType(resources.GetObject("SuchenTextBox.ShowHelp"), Boolean))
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
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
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
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnUebernehmenRibbon)
        Me.RibbonPanel1.Items.Add(Me.BtnAbbrechnenRibbon)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnUebernehmenRibbon
        '
        Me.BtnUebernehmenRibbon.Image = My.Resources.Resources.btnAendern48
        Me.BtnUebernehmenRibbon.SmallImage = CType(resources.GetObject("BtnUebernehmenRibbon.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnUebernehmenRibbon, "BtnUebernehmenRibbon")
        '
        'BtnAbbrechnenRibbon
        '
        Me.BtnAbbrechnenRibbon.Image = My.Resources.Resources.btnAbbrechen48
        Me.BtnAbbrechnenRibbon.SmallImage = My.Resources.Resources.btnAbbrechen32
        resources.ApplyResources(Me.BtnAbbrechnenRibbon, "BtnAbbrechnenRibbon")
        '
        'PanKontenplan
        '
        resources.ApplyResources(Me.PanKontenplan, "PanKontenplan")
        Me.PanKontenplan.Controls.Add(Me.btnKlasse9Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse5Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse8Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse6Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse7Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse1Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse2Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse3Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse4Metro)
        Me.PanKontenplan.Controls.Add(Me.btnKlasse0Metro)
        Me.PanKontenplan.Controls.Add(Me.LvKontenplan)
        Me.PanKontenplan.Controls.Add(Me.btnSuchenLoeschen)
        Me.PanKontenplan.Controls.Add(Me.SuchenTextBox)
        Me.PanKontenplan.Controls.Add(Me.LblSuchen)
        Me.PanKontenplan.Name = "PanKontenplan"
        '
        'LvKontenplan
        '
        resources.ApplyResources(Me.LvKontenplan, "LvKontenplan")
        Me.LvKontenplan.BackColor = System.Drawing.Color.Black
        Me.LvKontenplan.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LvKontenplan.HideSelection = False
        Me.LvKontenplan.Name = "LvKontenplan"
        Me.LvKontenplan.OwnerDraw = True
        Me.LvKontenplan.UseCompatibleStateImageBehavior = False
        Me.LvKontenplan.View = System.Windows.Forms.View.Details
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
        'btnKlasse9Metro
        '
        resources.ApplyResources(Me.btnKlasse9Metro, "btnKlasse9Metro")
        Me.btnKlasse9Metro.Name = "btnKlasse9Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse9Metro, CType(resources.GetObject("btnKlasse9Metro.ShowHelp"), Boolean))
        Me.btnKlasse9Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse5Metro
        '
        resources.ApplyResources(Me.btnKlasse5Metro, "btnKlasse5Metro")
        Me.btnKlasse5Metro.Name = "btnKlasse5Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse5Metro, CType(resources.GetObject("btnKlasse5Metro.ShowHelp"), Boolean))
        Me.btnKlasse5Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse8Metro
        '
        resources.ApplyResources(Me.btnKlasse8Metro, "btnKlasse8Metro")
        Me.btnKlasse8Metro.Name = "btnKlasse8Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse8Metro, CType(resources.GetObject("btnKlasse8Metro.ShowHelp"), Boolean))
        Me.btnKlasse8Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse6Metro
        '
        resources.ApplyResources(Me.btnKlasse6Metro, "btnKlasse6Metro")
        Me.btnKlasse6Metro.Name = "btnKlasse6Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse6Metro, CType(resources.GetObject("btnKlasse6Metro.ShowHelp"), Boolean))
        Me.btnKlasse6Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse7Metro
        '
        resources.ApplyResources(Me.btnKlasse7Metro, "btnKlasse7Metro")
        Me.btnKlasse7Metro.Name = "btnKlasse7Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse7Metro, CType(resources.GetObject("btnKlasse7Metro.ShowHelp"), Boolean))
        Me.btnKlasse7Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse1Metro
        '
        resources.ApplyResources(Me.btnKlasse1Metro, "btnKlasse1Metro")
        Me.btnKlasse1Metro.Name = "btnKlasse1Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse1Metro, CType(resources.GetObject("btnKlasse1Metro.ShowHelp"), Boolean))
        Me.btnKlasse1Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse2Metro
        '
        resources.ApplyResources(Me.btnKlasse2Metro, "btnKlasse2Metro")
        Me.btnKlasse2Metro.Name = "btnKlasse2Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse2Metro, CType(resources.GetObject("btnKlasse2Metro.ShowHelp"), Boolean))
        Me.btnKlasse2Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse3Metro
        '
        resources.ApplyResources(Me.btnKlasse3Metro, "btnKlasse3Metro")
        Me.btnKlasse3Metro.Name = "btnKlasse3Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse3Metro, CType(resources.GetObject("btnKlasse3Metro.ShowHelp"), Boolean))
        Me.btnKlasse3Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse4Metro
        '
        resources.ApplyResources(Me.btnKlasse4Metro, "btnKlasse4Metro")
        Me.btnKlasse4Metro.Name = "btnKlasse4Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse4Metro, CType(resources.GetObject("btnKlasse4Metro.ShowHelp"), Boolean))
        Me.btnKlasse4Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse0Metro
        '
        resources.ApplyResources(Me.btnKlasse0Metro, "btnKlasse0Metro")
        Me.btnKlasse0Metro.Name = "btnKlasse0Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse0Metro, CType(resources.GetObject("btnKlasse0Metro.ShowHelp"), Boolean))
        Me.btnKlasse0Metro.UseVisualStyleBackColor = True
        '
        'Kontenplan_Kurz
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanKontenplan)
        Me.Name = "Kontenplan_Kurz"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.PanKontenplan.ResumeLayout(False)
        Me.PanKontenplan.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PanKontenplan As System.Windows.Forms.Panel
    Friend WithEvents btnSuchenLoeschen As System.Windows.Forms.Button
    Friend WithEvents SuchenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LblSuchen As System.Windows.Forms.Label
    Friend WithEvents LvKontenplan As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonTab1 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnUebernehmenRibbon As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnAbbrechnenRibbon As System.Windows.Forms.RibbonButton
    Friend WithEvents btnKlasse9Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse5Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse8Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse6Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse7Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse1Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse2Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse3Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse4Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse0Metro As System.Windows.Forms.Button

End Class
