<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_Auswahl
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Auswahl))
        Me.PanAktien = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LblKlasse1Metro = New System.Windows.Forms.Label()
        Me.LblKlasse0Metro = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblAktienart = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblKuerzel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblISIN = New System.Windows.Forms.Label()
        Me.LblWKN = New System.Windows.Forms.Label()
        Me.LblGesellschaft = New System.Windows.Forms.Label()
        Me.LbAktien = New System.Windows.Forms.ListBox()
        Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
        Me.SuchenTextBox = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.RbUebernehmen = New System.Windows.Forms.RibbonButton()
        Me.RbAbbrechen = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RbAlleAuflisten = New System.Windows.Forms.RibbonButton()
        Me.RbFavoritenAuflisten = New System.Windows.Forms.RibbonButton()
        Me.LblKlasse3Metro = New System.Windows.Forms.Label()
        Me.LblKlasse2Metro = New System.Windows.Forms.Label()
        Me.LblKlasse5Metro = New System.Windows.Forms.Label()
        Me.LblKlasse4Metro = New System.Windows.Forms.Label()
        Me.LblKlasse7Metro = New System.Windows.Forms.Label()
        Me.LblKlasse6Metro = New System.Windows.Forms.Label()
        Me.LblKlasse9Metro = New System.Windows.Forms.Label()
        Me.LblKlasse8Metro = New System.Windows.Forms.Label()
        Me.PanAktien.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanAktien
        '
        resources.ApplyResources(Me.PanAktien, "PanAktien")
        Me.PanAktien.Controls.Add(Me.Panel2)
        Me.PanAktien.Controls.Add(Me.Panel1)
        Me.PanAktien.Controls.Add(Me.LblGesellschaft)
        Me.PanAktien.Controls.Add(Me.LbAktien)
        Me.PanAktien.Controls.Add(Me.btnSuchenLoeschen)
        Me.PanAktien.Controls.Add(Me.SuchenTextBox)
        Me.PanAktien.Controls.Add(Me.Label3)
        Me.PanAktien.Controls.Add(Me.Label4)
        Me.PanAktien.Name = "PanAktien"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.LblKlasse9Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse7Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse8Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse1Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse6Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse0Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse5Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse2Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse4Metro)
        Me.Panel2.Controls.Add(Me.LblKlasse3Metro)
        Me.Panel2.Name = "Panel2"
        '
        'LblKlasse1Metro
        '
        Me.LblKlasse1Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse1Metro, "LblKlasse1Metro")
        Me.LblKlasse1Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse1Metro.Name = "LblKlasse1Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse1Metro, CType(resources.GetObject("LblKlasse1Metro.ShowHelp"), Boolean))
        '
        'LblKlasse0Metro
        '
        Me.LblKlasse0Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse0Metro, "LblKlasse0Metro")
        Me.LblKlasse0Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse0Metro.Name = "LblKlasse0Metro"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.LblAktienart)
        Me.Panel1.Controls.Add(Me.LblKuerzel)
        Me.Panel1.Controls.Add(Me.LblISIN)
        Me.Panel1.Controls.Add(Me.LblWKN)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'LblAktienart
        '
        resources.ApplyResources(Me.LblAktienart, "LblAktienart")
        Me.LblAktienart.Name = "LblAktienart"
        Me.HelpProvider1.SetShowHelp(Me.LblAktienart, CType(resources.GetObject("LblAktienart.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'LblKuerzel
        '
        resources.ApplyResources(Me.LblKuerzel, "LblKuerzel")
        Me.LblKuerzel.Name = "LblKuerzel"
        Me.HelpProvider1.SetShowHelp(Me.LblKuerzel, CType(resources.GetObject("LblKuerzel.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'LblISIN
        '
        resources.ApplyResources(Me.LblISIN, "LblISIN")
        Me.LblISIN.Name = "LblISIN"
        Me.HelpProvider1.SetShowHelp(Me.LblISIN, CType(resources.GetObject("LblISIN.ShowHelp"), Boolean))
        '
        'LblWKN
        '
        resources.ApplyResources(Me.LblWKN, "LblWKN")
        Me.LblWKN.Name = "LblWKN"
        Me.HelpProvider1.SetShowHelp(Me.LblWKN, CType(resources.GetObject("LblWKN.ShowHelp"), Boolean))
        '
        'LblGesellschaft
        '
        resources.ApplyResources(Me.LblGesellschaft, "LblGesellschaft")
        Me.LblGesellschaft.Name = "LblGesellschaft"
        Me.HelpProvider1.SetShowHelp(Me.LblGesellschaft, CType(resources.GetObject("LblGesellschaft.ShowHelp"), Boolean))
        '
        'LbAktien
        '
        resources.ApplyResources(Me.LbAktien, "LbAktien")
        Me.LbAktien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbAktien.ForeColor = System.Drawing.Color.White
        Me.LbAktien.Name = "LbAktien"
        Me.HelpProvider1.SetShowHelp(Me.LbAktien, CType(resources.GetObject("LbAktien.ShowHelp"), Boolean))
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
        'SuchenTextBox
        '
        resources.ApplyResources(Me.SuchenTextBox, "SuchenTextBox")
        Me.SuchenTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuchenTextBox.ForeColor = System.Drawing.Color.Black
        Me.SuchenTextBox.Name = "SuchenTextBox"
        Me.HelpProvider1.SetShowHelp(Me.SuchenTextBox, CType(resources.GetObject("SuchenTextBox.ShowHelp"), Boolean))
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
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Blue_2010
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RbUebernehmen)
        Me.RibbonPanel1.Items.Add(Me.RbAbbrechen)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'RbUebernehmen
        '
        Me.RbUebernehmen.Image = My.Resources.Resources.btnAendern48
        Me.RbUebernehmen.SmallImage = CType(resources.GetObject("RbUebernehmen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbUebernehmen, "RbUebernehmen")
        '
        'RbAbbrechen
        '
        Me.RbAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.RbAbbrechen.SmallImage = My.Resources.Resources.btnAbbrechen32
        resources.ApplyResources(Me.RbAbbrechen, "RbAbbrechen")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RbAlleAuflisten)
        Me.RibbonPanel2.Items.Add(Me.RbFavoritenAuflisten)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'RbAlleAuflisten
        '
        Me.RbAlleAuflisten.Image = My.Resources.Resources.BtnAlle48
        Me.RbAlleAuflisten.SmallImage = CType(resources.GetObject("RbAlleAuflisten.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAlleAuflisten, "RbAlleAuflisten")
        '
        'RbFavoritenAuflisten
        '
        Me.RbFavoritenAuflisten.Image = My.Resources.Resources.btnKursfavoriten48
        Me.RbFavoritenAuflisten.SmallImage = CType(resources.GetObject("RbFavoritenAuflisten.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbFavoritenAuflisten, "RbFavoritenAuflisten")
        '
        'LblKlasse3Metro
        '
        Me.LblKlasse3Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse3Metro, "LblKlasse3Metro")
        Me.LblKlasse3Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse3Metro.Name = "LblKlasse3Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse3Metro, CType(resources.GetObject("LblKlasse3Metro.ShowHelp"), Boolean))
        '
        'LblKlasse2Metro
        '
        Me.LblKlasse2Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse2Metro, "LblKlasse2Metro")
        Me.LblKlasse2Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse2Metro.Name = "LblKlasse2Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse2Metro, CType(resources.GetObject("LblKlasse2Metro.ShowHelp"), Boolean))
        '
        'LblKlasse5Metro
        '
        Me.LblKlasse5Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse5Metro, "LblKlasse5Metro")
        Me.LblKlasse5Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse5Metro.Name = "LblKlasse5Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse5Metro, CType(resources.GetObject("LblKlasse5Metro.ShowHelp"), Boolean))
        '
        'LblKlasse4Metro
        '
        Me.LblKlasse4Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse4Metro, "LblKlasse4Metro")
        Me.LblKlasse4Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse4Metro.Name = "LblKlasse4Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse4Metro, CType(resources.GetObject("LblKlasse4Metro.ShowHelp"), Boolean))
        '
        'LblKlasse7Metro
        '
        Me.LblKlasse7Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse7Metro, "LblKlasse7Metro")
        Me.LblKlasse7Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse7Metro.Name = "LblKlasse7Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse7Metro, CType(resources.GetObject("LblKlasse7Metro.ShowHelp"), Boolean))
        '
        'LblKlasse6Metro
        '
        Me.LblKlasse6Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse6Metro, "LblKlasse6Metro")
        Me.LblKlasse6Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse6Metro.Name = "LblKlasse6Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse6Metro, CType(resources.GetObject("LblKlasse6Metro.ShowHelp"), Boolean))
        '
        'LblKlasse9Metro
        '
        Me.LblKlasse9Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse9Metro, "LblKlasse9Metro")
        Me.LblKlasse9Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse9Metro.Name = "LblKlasse9Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse9Metro, CType(resources.GetObject("LblKlasse9Metro.ShowHelp"), Boolean))
        '
        'LblKlasse8Metro
        '
        Me.LblKlasse8Metro.BackColor = System.Drawing.Color.Teal
        resources.ApplyResources(Me.LblKlasse8Metro, "LblKlasse8Metro")
        Me.LblKlasse8Metro.ForeColor = System.Drawing.Color.White
        Me.LblKlasse8Metro.Name = "LblKlasse8Metro"
        Me.HelpProvider1.SetShowHelp(Me.LblKlasse8Metro, CType(resources.GetObject("LblKlasse8Metro.ShowHelp"), Boolean))
        '
        'Aktien_Auswahl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanAktien)
        Me.Name = "Aktien_Auswahl"
        Me.PanAktien.ResumeLayout(False)
        Me.PanAktien.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanAktien As System.Windows.Forms.Panel
    Friend WithEvents btnSuchenLoeschen As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SuchenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LbAktien As System.Windows.Forms.ListBox
    Friend WithEvents LblAktienart As System.Windows.Forms.Label
    Friend WithEvents LblKuerzel As System.Windows.Forms.Label
    Friend WithEvents LblISIN As System.Windows.Forms.Label
    Friend WithEvents LblWKN As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblGesellschaft As System.Windows.Forms.Label
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents RbUebernehmen As RibbonButton
    Friend WithEvents RbAbbrechen As RibbonButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents RbAlleAuflisten As RibbonButton
    Friend WithEvents RbFavoritenAuflisten As RibbonButton
    Friend WithEvents LblKlasse0Metro As Label
    Friend WithEvents LblKlasse1Metro As Label
    Friend WithEvents LblKlasse3Metro As Label
    Friend WithEvents LblKlasse2Metro As Label
    Friend WithEvents LblKlasse7Metro As Label
    Friend WithEvents LblKlasse6Metro As Label
    Friend WithEvents LblKlasse5Metro As Label
    Friend WithEvents LblKlasse4Metro As Label
    Friend WithEvents LblKlasse9Metro As Label
    Friend WithEvents LblKlasse8Metro As Label
End Class
