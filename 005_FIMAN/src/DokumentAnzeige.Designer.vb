<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DokumentAnzeige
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DokumentAnzeige))
        Me.PanDokument = New System.Windows.Forms.Panel()
        Me.PicDokument = New System.Windows.Forms.PictureBox()
        Me.WBDokumentPDF = New System.Windows.Forms.WebBrowser()
        Me.LbDokumente = New System.Windows.Forms.ListBox()
        Me.LblDokumente = New System.Windows.Forms.Label()
        Me.LblTitel = New System.Windows.Forms.Label()
        Me.LblBeschreibung = New System.Windows.Forms.Label()
        Me.CboSkalierung = New System.Windows.Forms.ComboBox()
        Me.LblDokumentArt = New System.Windows.Forms.Label()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonButton1 = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.PanModul = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.PanEditieren = New System.Windows.Forms.RibbonPanel()
        Me.BtnLoeschen = New System.Windows.Forms.RibbonButton()
        Me.PanRefresh = New System.Windows.Forms.RibbonPanel()
        Me.BtnRefresh = New System.Windows.Forms.RibbonButton()
        Me.ScDokument = New System.Windows.Forms.SplitContainer()
        Me.TbZoom = New System.Windows.Forms.TrackBar()
        Me.PanInfos = New System.Windows.Forms.Panel()
        Me.PanDokument.SuspendLayout()
        CType(Me.PicDokument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScDokument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ScDokument.Panel1.SuspendLayout()
        Me.ScDokument.Panel2.SuspendLayout()
        Me.ScDokument.SuspendLayout()
        CType(Me.TbZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanInfos.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanDokument
        '
        Me.PanDokument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanDokument.AutoScroll = True
        Me.PanDokument.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.PanDokument.Controls.Add(Me.PicDokument)
        Me.PanDokument.Controls.Add(Me.WBDokumentPDF)
        Me.PanDokument.Location = New System.Drawing.Point(3, 51)
        Me.PanDokument.Name = "PanDokument"
        Me.PanDokument.Size = New System.Drawing.Size(651, 497)
        Me.PanDokument.TabIndex = 0
        '
        'PicDokument
        '
        Me.PicDokument.Location = New System.Drawing.Point(0, 0)
        Me.PicDokument.Name = "PicDokument"
        Me.PicDokument.Size = New System.Drawing.Size(624, 514)
        Me.PicDokument.TabIndex = 0
        Me.PicDokument.TabStop = False
        Me.PicDokument.Visible = False
        '
        'WBDokumentPDF
        '
        Me.WBDokumentPDF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WBDokumentPDF.Location = New System.Drawing.Point(0, 0)
        Me.WBDokumentPDF.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WBDokumentPDF.Name = "WBDokumentPDF"
        Me.WBDokumentPDF.Size = New System.Drawing.Size(625, 515)
        Me.WBDokumentPDF.TabIndex = 2
        Me.WBDokumentPDF.Visible = False
        '
        'LbDokumente
        '
        Me.LbDokumente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LbDokumente.BackColor = System.Drawing.Color.Black
        Me.LbDokumente.FormattingEnabled = True
        Me.LbDokumente.ItemHeight = 20
        Me.LbDokumente.Location = New System.Drawing.Point(3, 66)
        Me.LbDokumente.Name = "LbDokumente"
        Me.LbDokumente.Size = New System.Drawing.Size(248, 604)
        Me.LbDokumente.TabIndex = 8
        '
        'LblTitel
        '
        Me.LblTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTitel.BackColor = System.Drawing.Color.Gray
        Me.LblTitel.Location = New System.Drawing.Point(3, 9)
        Me.LblTitel.Name = "LblTitel"
        Me.LblTitel.Size = New System.Drawing.Size(510, 39)
        Me.LblTitel.TabIndex = 9
        Me.LblTitel.Text = "Label1"
        '
        'LblBeschreibung
        '
        Me.LblBeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LblBeschreibung.BackColor = System.Drawing.Color.Gray
        Me.LblBeschreibung.Location = New System.Drawing.Point(3, 57)
        Me.LblBeschreibung.Name = "LblBeschreibung"
        Me.LblBeschreibung.Size = New System.Drawing.Size(634, 78)
        Me.LblBeschreibung.TabIndex = 10
        Me.LblBeschreibung.Text = "Label2"
        '
        'LblDokumente
        '
        Me.LblDokumente.Location = New System.Drawing.Point(3, 44)
        Me.LblDokumente.Name = "LblDokumente"
        Me.LblDokumente.Size = New System.Drawing.Size(248, 20)
        Me.LblDokumente.Text = "Dokumente:"
        '
        'CboSkalierung
        '
        Me.CboSkalierung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboSkalierung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSkalierung.FormattingEnabled = True
        Me.CboSkalierung.Location = New System.Drawing.Point(3, 3)
        Me.CboSkalierung.Name = "CboSkalierung"
        Me.CboSkalierung.Size = New System.Drawing.Size(248, 37)
        Me.CboSkalierung.TabIndex = 11
        Me.CboSkalierung.Visible = False
        '
        'LblDokumentArt
        '
        Me.LblDokumentArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDokumentArt.BackColor = System.Drawing.Color.Gray
        Me.LblDokumentArt.Location = New System.Drawing.Point(519, 9)
        Me.LblDokumentArt.Name = "LblDokumentArt"
        Me.LblDokumentArt.Size = New System.Drawing.Size(118, 39)
        Me.LblDokumentArt.TabIndex = 12
        Me.LblDokumentArt.Text = "Label1"
        Me.LblDokumentArt.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.Ribbon1.QuickAcessToolbar.Items.Add(Me.RibbonButton1)
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Size = New System.Drawing.Size(931, 200)
        Me.Ribbon1.TabIndex = 1
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.Text = "Ribbon1"
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Blue_2010
        '
        'RibbonButton1
        '
        Me.RibbonButton1.Image = CType(resources.GetObject("RibbonButton1.Image"), System.Drawing.Image)
        Me.RibbonButton1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Overflow
        Me.RibbonButton1.SmallImage = CType(resources.GetObject("RibbonButton1.SmallImage"), System.Drawing.Image)
        Me.RibbonButton1.Text = "RibbonButton1"
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.PanModul)
        Me.RibbonTab1.Panels.Add(Me.PanEditieren)
        Me.RibbonTab1.Panels.Add(Me.PanRefresh)
        Me.RibbonTab1.Text = "Dokument"
        '
        'PanModul
        '
        Me.PanModul.Items.Add(Me.BtnModul)
        Me.PanModul.Text = "Modul"
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = My.Resources.Resources.btnZurueck32
        Me.BtnModul.Text = "schließen"
        '
        'PanEditieren
        '
        Me.PanEditieren.Items.Add(Me.BtnLoeschen)
        Me.PanEditieren.Text = "Editieren"
        '
        'BtnLoeschen
        '
        Me.BtnLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.BtnLoeschen.SmallImage = My.Resources.Resources.btnLoeschen321
        Me.BtnLoeschen.Text = "Löschen"
        Me.BtnLoeschen.TextAlignment = System.Windows.Forms.RibbonItem.RibbonItemTextAlignment.MiddleOrBottom
        '
        'PanRefresh
        '
        Me.PanRefresh.Items.Add(Me.BtnRefresh)
        Me.PanRefresh.Text = "Aktualisieren"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Image = My.Resources.Resources.btnRefresh481
        Me.BtnRefresh.SmallImage = CType(resources.GetObject("BtnRefresh.SmallImage"), System.Drawing.Image)
        Me.BtnRefresh.Text = "Aktualisieren"
        Me.BtnRefresh.TextAlignment = System.Windows.Forms.RibbonItem.RibbonItemTextAlignment.MiddleOrBottom
        '
        'ScDokument
        '
        Me.ScDokument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ScDokument.Location = New System.Drawing.Point(12, 206)
        Me.ScDokument.Name = "ScDokument"
        '
        'ScDokument.Panel1
        '
        Me.ScDokument.Panel1.Controls.Add(Me.CboSkalierung)
        Me.ScDokument.Panel1.Controls.Add(Me.LbDokumente)
        Me.ScDokument.Panel1.Controls.Add(Me.LblDokumente)
        '
        'ScDokument.Panel2
        '
        Me.ScDokument.Panel2.Controls.Add(Me.TbZoom)
        Me.ScDokument.Panel2.Controls.Add(Me.PanInfos)
        Me.ScDokument.Panel2.Controls.Add(Me.PanDokument)
        Me.ScDokument.Size = New System.Drawing.Size(915, 713)
        Me.ScDokument.SplitterDistance = 254
        Me.ScDokument.TabIndex = 87
        '
        'TbZoom
        '
        Me.TbZoom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbZoom.AutoSize = False
        Me.TbZoom.Location = New System.Drawing.Point(3, 5)
        Me.TbZoom.Maximum = 100
        Me.TbZoom.Minimum = 1
        Me.TbZoom.Name = "TbZoom"
        Me.TbZoom.Size = New System.Drawing.Size(651, 40)
        Me.TbZoom.TabIndex = 2
        Me.TbZoom.Value = 50
        Me.TbZoom.Visible = False
        '
        'PanInfos
        '
        Me.PanInfos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanInfos.Controls.Add(Me.LblBeschreibung)
        Me.PanInfos.Controls.Add(Me.LblDokumentArt)
        Me.PanInfos.Controls.Add(Me.LblTitel)
        Me.PanInfos.Location = New System.Drawing.Point(3, 554)
        Me.PanInfos.Name = "PanInfos"
        Me.PanInfos.Size = New System.Drawing.Size(651, 150)
        Me.PanInfos.TabIndex = 1
        '
        'DokumentAnzeige
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(931, 921)
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.ScDokument)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DokumentAnzeige"
        Me.Text = "Dokumentanzeige"
        Me.PanDokument.ResumeLayout(False)
        CType(Me.PicDokument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScDokument.Panel1.ResumeLayout(False)
        Me.ScDokument.Panel2.ResumeLayout(False)
        CType(Me.ScDokument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScDokument.ResumeLayout(False)
        CType(Me.TbZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanInfos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanDokument As Panel
    Friend WithEvents PicDokument As PictureBox
    Friend WithEvents LbDokumente As ListBox
    Friend WithEvents LblDokumente As System.Windows.Forms.Label
    Friend WithEvents LblTitel As Label
    Friend WithEvents LblBeschreibung As Label
    Friend WithEvents CboSkalierung As ComboBox
    Friend WithEvents WBDokumentPDF As WebBrowser
    Friend WithEvents LblDokumentArt As Label
    Friend WithEvents ScDokument As SplitContainer
    Friend WithEvents PanInfos As Panel
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents PanModul As RibbonPanel
    Friend WithEvents BtnModul As RibbonButton
    Friend WithEvents PanEditieren As RibbonPanel
    Friend WithEvents BtnLoeschen As RibbonButton
    Friend WithEvents PanRefresh As RibbonPanel
    Friend WithEvents BtnRefresh As RibbonButton
    Friend WithEvents RibbonButton1 As RibbonButton
    Friend WithEvents TbZoom As TrackBar
End Class
