<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RSS_verwalten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RSS_verwalten))
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.RbModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RbNeu = New System.Windows.Forms.RibbonButton()
        Me.RbHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.RbAendern = New System.Windows.Forms.RibbonButton()
        Me.RbLoeschen = New System.Windows.Forms.RibbonButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PanZuweisungen = New System.Windows.Forms.Panel()
        Me.LvRSS = New System.Windows.Forms.ListView()
        Me.ChAnbieter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChLink = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.TxtAnbieter = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanZuweisungen.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        Me.Ribbon1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = New System.Drawing.Size(527, 72)
        Me.Ribbon1.OrbDropDown.TabIndex = 0
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, True)
        Me.Ribbon1.Size = New System.Drawing.Size(1062, 150)
        Me.Ribbon1.TabIndex = 88
        Me.Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.Text = "Kontenplan"
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel3)
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab2.Text = "RSS-Kanäle verwalten"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.RbModul)
        Me.RibbonPanel3.Text = "Modul"
        '
        'RbModul
        '
        Me.RbModul.Image = Global.FIMAN.My.Resources.Resources.btnZurueck48
        Me.RbModul.SmallImage = CType(resources.GetObject("RbModul.SmallImage"), System.Drawing.Image)
        Me.RbModul.Text = "beenden"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RbNeu)
        Me.RibbonPanel2.Items.Add(Me.RbHinzufuegen)
        Me.RibbonPanel2.Items.Add(Me.RbAendern)
        Me.RibbonPanel2.Items.Add(Me.RbLoeschen)
        Me.RibbonPanel2.Text = "Editieren"
        '
        'RbNeu
        '
        Me.RbNeu.Image = Global.FIMAN.My.Resources.Resources.btnNeu48
        Me.RbNeu.SmallImage = CType(resources.GetObject("RbNeu.SmallImage"), System.Drawing.Image)
        Me.RbNeu.Text = "neu"
        '
        'RbHinzufuegen
        '
        Me.RbHinzufuegen.Image = Global.FIMAN.My.Resources.Resources.btnHinzufuegen48
        Me.RbHinzufuegen.SmallImage = CType(resources.GetObject("RbHinzufuegen.SmallImage"), System.Drawing.Image)
        Me.RbHinzufuegen.Text = "hinzufügen"
        '
        'RbAendern
        '
        Me.RbAendern.Image = Global.FIMAN.My.Resources.Resources.btnAendern48
        Me.RbAendern.SmallImage = CType(resources.GetObject("RbAendern.SmallImage"), System.Drawing.Image)
        Me.RbAendern.Text = "ändern"
        '
        'RbLoeschen
        '
        Me.RbLoeschen.Image = Global.FIMAN.My.Resources.Resources.btnLoeschen481
        Me.RbLoeschen.SmallImage = CType(resources.GetObject("RbLoeschen.SmallImage"), System.Drawing.Image)
        Me.RbLoeschen.Text = "löschen"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "FIMAN.chm"
        '
        'PanZuweisungen
        '
        Me.PanZuweisungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanZuweisungen.AutoScroll = True
        Me.PanZuweisungen.BackColor = System.Drawing.Color.Transparent
        Me.PanZuweisungen.Controls.Add(Me.LvRSS)
        Me.PanZuweisungen.Controls.Add(Me.TxtLink)
        Me.PanZuweisungen.Controls.Add(Me.TxtAnbieter)
        Me.PanZuweisungen.Controls.Add(Me.Label2)
        Me.PanZuweisungen.Controls.Add(Me.Label1)
        Me.PanZuweisungen.Location = New System.Drawing.Point(0, 158)
        Me.PanZuweisungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanZuweisungen.Name = "PanZuweisungen"
        Me.HelpProvider1.SetShowHelp(Me.PanZuweisungen, True)
        Me.PanZuweisungen.Size = New System.Drawing.Size(1062, 642)
        Me.PanZuweisungen.TabIndex = 87
        '
        'LvRSS
        '
        Me.LvRSS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvRSS.BackColor = System.Drawing.Color.Black
        Me.LvRSS.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChAnbieter, Me.ChLink})
        Me.LvRSS.ForeColor = System.Drawing.Color.White
        Me.LvRSS.HideSelection = False
        Me.LvRSS.Location = New System.Drawing.Point(12, 3)
        Me.LvRSS.Name = "LvRSS"
        Me.LvRSS.Size = New System.Drawing.Size(1038, 515)
        Me.LvRSS.TabIndex = 97
        Me.LvRSS.UseCompatibleStateImageBehavior = False
        Me.LvRSS.View = System.Windows.Forms.View.Details
        '
        'ChAnbieter
        '
        Me.ChAnbieter.Text = "Anbieter"
        Me.ChAnbieter.Width = 400
        '
        'ChLink
        '
        Me.ChLink.Text = "Link"
        Me.ChLink.Width = 600
        '
        'TxtLink
        '
        Me.TxtLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLink.Location = New System.Drawing.Point(118, 590)
        Me.TxtLink.MaxLength = 256
        Me.TxtLink.Name = "TxtLink"
        Me.TxtLink.Size = New System.Drawing.Size(929, 35)
        Me.TxtLink.TabIndex = 12
        '
        'TxtAnbieter
        '
        Me.TxtAnbieter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAnbieter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtAnbieter.Location = New System.Drawing.Point(118, 538)
        Me.TxtAnbieter.MaxLength = 40
        Me.TxtAnbieter.Name = "TxtAnbieter"
        Me.TxtAnbieter.Size = New System.Drawing.Size(500, 35)
        Me.TxtAnbieter.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(46, 600)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Link"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(15, 548)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Anbieter"
        '
        'RSS_verwalten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(1062, 805)
        Me.Controls.Add(Me.PanZuweisungen)
        Me.Controls.Add(Me.Ribbon1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RSS_verwalten"
        Me.Text = "RSS verwalten"
        Me.PanZuweisungen.ResumeLayout(False)
        Me.PanZuweisungen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab2 As RibbonTab
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents RbModul As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents RbNeu As RibbonButton
    Friend WithEvents PanZuweisungen As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtAnbieter As TextBox
    Friend WithEvents TxtLink As TextBox
    Friend WithEvents RbHinzufuegen As RibbonButton
    Friend WithEvents RbAendern As RibbonButton
    Friend WithEvents RbLoeschen As RibbonButton
    Friend WithEvents LvRSS As ListView
    Friend WithEvents ChAnbieter As ColumnHeader
    Friend WithEvents ChLink As ColumnHeader
End Class
