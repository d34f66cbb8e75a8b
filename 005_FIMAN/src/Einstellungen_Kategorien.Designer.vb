<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Kategorien
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Kategorien))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TxtKategorie = New System.Windows.Forms.TextBox()
        Me.LblKategorie = New System.Windows.Forms.Label()
        Me.LvKategorien = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RbModul = New System.Windows.Forms.RibbonButton()
        Me.RbNeu = New System.Windows.Forms.RibbonButton()
        Me.RbHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.RbAendern = New System.Windows.Forms.RibbonButton()
        Me.RbLoeschen = New System.Windows.Forms.RibbonButton()
        Me.SuspendLayout()
        '
        'TxtKategorie
        '
        Me.TxtKategorie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtKategorie.Location = New System.Drawing.Point(90, 510)
        Me.TxtKategorie.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtKategorie.MaxLength = 250
        Me.TxtKategorie.Name = "TxtKategorie"
        Me.TxtKategorie.Size = New System.Drawing.Size(398, 30)
        Me.TxtKategorie.TabIndex = 94
        '
        'LblKategorie
        '
        Me.LblKategorie.Location = New System.Drawing.Point(0, 514)
        Me.LblKategorie.Name = "LblKategorie"
        Me.LblKategorie.Size = New System.Drawing.Size(86, 22)
        Me.LblKategorie.Text = "Kategorie:"
        '
        'LvKategorien
        '
        Me.LvKategorien.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvKategorien.BackColor = System.Drawing.Color.Black
        Me.LvKategorien.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LvKategorien.ForeColor = System.Drawing.Color.White
        Me.LvKategorien.HideSelection = False
        Me.LvKategorien.Location = New System.Drawing.Point(0, 166)
        Me.LvKategorien.Name = "LvKategorien"
        Me.LvKategorien.Size = New System.Drawing.Size(488, 336)
        Me.LvKategorien.TabIndex = 96
        Me.LvKategorien.UseCompatibleStateImageBehavior = False
        Me.LvKategorien.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Kategorie"
        Me.ColumnHeader1.Width = 400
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
        Me.Ribbon1.OrbDropDown.Size = New System.Drawing.Size(527, 447)
        Me.Ribbon1.OrbDropDown.TabIndex = 0
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, True)
        Me.Ribbon1.Size = New System.Drawing.Size(506, 160)
        Me.Ribbon1.TabIndex = 109
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.Text = "Ribbon1"
        Me.Ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Text = "Kategorien"
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RbModul)
        Me.RibbonPanel1.Text = "Modul"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RbNeu)
        Me.RibbonPanel2.Items.Add(Me.RbHinzufuegen)
        Me.RibbonPanel2.Items.Add(Me.RbAendern)
        Me.RibbonPanel2.Items.Add(Me.RbLoeschen)
        Me.RibbonPanel2.Text = "Editieren"
        '
        'RbModul
        '
        Me.RbModul.Image = My.Resources.Resources.btnZurueck48
        Me.RbModul.SmallImage = CType(resources.GetObject("RbModul.SmallImage"), System.Drawing.Image)
        Me.RbModul.Text = "schließen"
        '
        'RbNeu
        '
        Me.RbNeu.Image = My.Resources.Resources.btnNeu48
        Me.RbNeu.SmallImage = CType(resources.GetObject("RbNeu.SmallImage"), System.Drawing.Image)
        Me.RbNeu.Text = "neu"
        '
        'RbHinzufuegen
        '
        Me.RbHinzufuegen.Image = My.Resources.Resources.btnHinzufuegen48
        Me.RbHinzufuegen.SmallImage = CType(resources.GetObject("RbHinzufuegen.SmallImage"), System.Drawing.Image)
        Me.RbHinzufuegen.Text = "hinzufügen"
        '
        'RbAendern
        '
        Me.RbAendern.Image = My.Resources.Resources.btnAendern48
        Me.RbAendern.SmallImage = CType(resources.GetObject("RbAendern.SmallImage"), System.Drawing.Image)
        Me.RbAendern.Text = "ändern"
        '
        'RbLoeschen
        '
        Me.RbLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.RbLoeschen.SmallImage = CType(resources.GetObject("RbLoeschen.SmallImage"), System.Drawing.Image)
        Me.RbLoeschen.Text = "löschen"
        '
        'Einstellungen_Kategorien
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(506, 554)
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.LvKategorien)
        Me.Controls.Add(Me.TxtKategorie)
        Me.Controls.Add(Me.LblKategorie)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen_Kategorien"
        Me.Text = "Kategorien einstellen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TxtKategorie As System.Windows.Forms.TextBox
    Friend WithEvents LblKategorie As System.Windows.Forms.Label
    Friend WithEvents LvKategorien As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonTab1 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbModul As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel2 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbNeu As System.Windows.Forms.RibbonButton
    Friend WithEvents RbHinzufuegen As System.Windows.Forms.RibbonButton
    Friend WithEvents RbAendern As System.Windows.Forms.RibbonButton
    Friend WithEvents RbLoeschen As System.Windows.Forms.RibbonButton
End Class
