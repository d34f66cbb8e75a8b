<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_Boersenzeiten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Boersenzeiten))
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RtModul = New System.Windows.Forms.RibbonTab()
        Me.RpModul = New System.Windows.Forms.RibbonPanel()
        Me.RbBeenden = New System.Windows.Forms.RibbonButton()
        Me.RpEditieren = New System.Windows.Forms.RibbonPanel()
        Me.RbNeu = New System.Windows.Forms.RibbonButton()
        Me.RbHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.RbAendern = New System.Windows.Forms.RibbonButton()
        Me.RbLoeschen = New System.Windows.Forms.RibbonButton()
        Me.PanKurslisten = New System.Windows.Forms.Panel()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtVerzoegerung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtSchlusszeit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtOeffnungszeit = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbBoerse = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TxtDownloadzeit = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanKurslisten.SuspendLayout()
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
        Me.Ribbon1.OrbDropDown.Size = New System.Drawing.Size(527, 447)
        Me.Ribbon1.OrbDropDown.TabIndex = 0
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Size = New System.Drawing.Size(975, 200)
        Me.Ribbon1.TabIndex = 95
        Me.Ribbon1.Tabs.Add(Me.RtModul)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.Text = "Ribbon1"
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RtModul
        '
        Me.RtModul.Panels.Add(Me.RpModul)
        Me.RtModul.Panels.Add(Me.RpEditieren)
        Me.RtModul.Text = "Modul"
        '
        'RpModul
        '
        Me.RpModul.Items.Add(Me.RbBeenden)
        Me.RpModul.Text = "Modul"
        '
        'RbBeenden
        '
        Me.RbBeenden.Image = Global.FIMAN.My.Resources.Resources.btnZurueck48
        Me.RbBeenden.SmallImage = CType(resources.GetObject("RbBeenden.SmallImage"), System.Drawing.Image)
        Me.RbBeenden.Text = "beenden"
        '
        'RpEditieren
        '
        Me.RpEditieren.Items.Add(Me.RbNeu)
        Me.RpEditieren.Items.Add(Me.RbHinzufuegen)
        Me.RpEditieren.Items.Add(Me.RbAendern)
        Me.RpEditieren.Items.Add(Me.RbLoeschen)
        Me.RpEditieren.Text = "Editieren"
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
        'PanKurslisten
        '
        Me.PanKurslisten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanKurslisten.BackColor = System.Drawing.Color.Transparent
        Me.PanKurslisten.Controls.Add(Me.TxtDownloadzeit)
        Me.PanKurslisten.Controls.Add(Me.Label5)
        Me.PanKurslisten.Controls.Add(Me.TxtLink)
        Me.PanKurslisten.Controls.Add(Me.Label4)
        Me.PanKurslisten.Controls.Add(Me.TxtVerzoegerung)
        Me.PanKurslisten.Controls.Add(Me.Label2)
        Me.PanKurslisten.Controls.Add(Me.TxtSchlusszeit)
        Me.PanKurslisten.Controls.Add(Me.Label3)
        Me.PanKurslisten.Controls.Add(Me.TxtOeffnungszeit)
        Me.PanKurslisten.Controls.Add(Me.TxtName)
        Me.PanKurslisten.Controls.Add(Me.Label8)
        Me.PanKurslisten.Controls.Add(Me.lbBoerse)
        Me.PanKurslisten.Controls.Add(Me.Label1)
        Me.PanKurslisten.Location = New System.Drawing.Point(13, 208)
        Me.PanKurslisten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanKurslisten.Name = "PanKurslisten"
        Me.PanKurslisten.Size = New System.Drawing.Size(936, 537)
        Me.PanKurslisten.TabIndex = 96
        '
        'TxtLink
        '
        Me.TxtLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.TxtLink.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLink.Location = New System.Drawing.Point(4, 489)
        Me.TxtLink.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtLink.Name = "TxtLink"
        Me.TxtLink.Size = New System.Drawing.Size(928, 39)
        Me.TxtLink.TabIndex = 74
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(4, 464)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 22)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Link"
        '
        'TxtVerzoegerung
        '
        Me.TxtVerzoegerung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtVerzoegerung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtVerzoegerung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVerzoegerung.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.TxtVerzoegerung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerzoegerung.Location = New System.Drawing.Point(341, 398)
        Me.TxtVerzoegerung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtVerzoegerung.Name = "TxtVerzoegerung"
        Me.TxtVerzoegerung.Size = New System.Drawing.Size(148, 39)
        Me.TxtVerzoegerung.TabIndex = 72
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(341, 364)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 20)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Verzögerung in Minuten"
        '
        'TxtSchlusszeit
        '
        Me.TxtSchlusszeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtSchlusszeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtSchlusszeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSchlusszeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.TxtSchlusszeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSchlusszeit.Location = New System.Drawing.Point(175, 398)
        Me.TxtSchlusszeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtSchlusszeit.Name = "TxtSchlusszeit"
        Me.TxtSchlusszeit.Size = New System.Drawing.Size(148, 39)
        Me.TxtSchlusszeit.TabIndex = 70
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(175, 364)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 20)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "Schlußzeit"
        '
        'TxtOeffnungszeit
        '
        Me.TxtOeffnungszeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtOeffnungszeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOeffnungszeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOeffnungszeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.TxtOeffnungszeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOeffnungszeit.Location = New System.Drawing.Point(4, 398)
        Me.TxtOeffnungszeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtOeffnungszeit.Name = "TxtOeffnungszeit"
        Me.TxtOeffnungszeit.Size = New System.Drawing.Size(148, 39)
        Me.TxtOeffnungszeit.TabIndex = 68
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.TxtName.ForeColor = System.Drawing.Color.Yellow
        Me.TxtName.Location = New System.Drawing.Point(4, 298)
        Me.TxtName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(928, 39)
        Me.TxtName.TabIndex = 67
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(4, 364)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "Öffnungszeit"
        '
        'lbBoerse
        '
        Me.lbBoerse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbBoerse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbBoerse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbBoerse.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lbBoerse.ForeColor = System.Drawing.Color.White
        Me.lbBoerse.FormattingEnabled = True
        Me.lbBoerse.ItemHeight = 29
        Me.lbBoerse.Location = New System.Drawing.Point(0, 5)
        Me.lbBoerse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lbBoerse.Name = "lbBoerse"
        Me.lbBoerse.Size = New System.Drawing.Size(932, 234)
        Me.lbBoerse.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(4, 273)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'TxtDownloadzeit
        '
        Me.TxtDownloadzeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtDownloadzeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDownloadzeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDownloadzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.TxtDownloadzeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtDownloadzeit.Location = New System.Drawing.Point(536, 398)
        Me.TxtDownloadzeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtDownloadzeit.Name = "TxtDownloadzeit"
        Me.TxtDownloadzeit.Size = New System.Drawing.Size(148, 39)
        Me.TxtDownloadzeit.TabIndex = 76
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(536, 364)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 20)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "Download ab"
        '
        'AktienBoersenzeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(975, 750)
        Me.Controls.Add(Me.PanKurslisten)
        Me.Controls.Add(Me.Ribbon1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "AktienBoersenzeiten"
        Me.Text = "AktienBoersenzeiten"
        Me.PanKurslisten.ResumeLayout(False)
        Me.PanKurslisten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RtModul As RibbonTab
    Friend WithEvents RpModul As RibbonPanel
    Friend WithEvents RpEditieren As RibbonPanel
    Friend WithEvents RbBeenden As RibbonButton
    Friend WithEvents RbNeu As RibbonButton
    Friend WithEvents RbHinzufuegen As RibbonButton
    Friend WithEvents RbAendern As RibbonButton
    Friend WithEvents RbLoeschen As RibbonButton
    Friend WithEvents PanKurslisten As Panel
    Friend WithEvents TxtName As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents lbBoerse As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtLink As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtVerzoegerung As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtSchlusszeit As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtOeffnungszeit As TextBox
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents TxtDownloadzeit As TextBox
    Friend WithEvents Label5 As Label
End Class
