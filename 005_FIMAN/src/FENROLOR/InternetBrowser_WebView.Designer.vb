Imports FIMAN
Namespace Global.FENROLOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InternetBrowser_WebView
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
        Me.components = New System.ComponentModel.Container()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.BtnGo = New System.Windows.Forms.Button()
        Me.BtnStop = New System.Windows.Forms.Button()
        Me.GradientNavigationButton2 = New System.Windows.Forms.Label()
        Me.LbFavoriten = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TimerUpdate_Darstellung = New System.Windows.Forms.Timer(Me.components)
        Me.WvBrowser = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.LblPfeilZurueck = New System.Windows.Forms.Label()
        CType(Me.WvBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtLink
        '
        Me.TxtLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.TxtLink.Location = New System.Drawing.Point(121, 5)
        Me.TxtLink.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtLink.Name = "TxtLink"
        Me.TxtLink.Size = New System.Drawing.Size(976, 33)
        Me.TxtLink.TabIndex = 92
        Me.TxtLink.Text = "https://www.finanzportal.example"
        '
        'BtnGo
        '
        Me.BtnGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnGo.BackColor = System.Drawing.Color.Transparent
        Me.BtnGo.Image = My.Resources.Resources._16refresh
        Me.BtnGo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnGo.Location = New System.Drawing.Point(1145, 5)
        Me.BtnGo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.Size = New System.Drawing.Size(36, 37)
        Me.BtnGo.TabIndex = 90
        Me.BtnGo.UseVisualStyleBackColor = False
        '
        'BtnStop
        '
        Me.BtnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStop.BackColor = System.Drawing.Color.Transparent
        Me.BtnStop.Image = My.Resources.Resources._16abbrechen
        Me.BtnStop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnStop.Location = New System.Drawing.Point(1105, 5)
        Me.BtnStop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(40, 37)
        Me.BtnStop.TabIndex = 89
        Me.BtnStop.UseVisualStyleBackColor = False
        '
        'GradientNavigationButton2
        '
        Me.GradientNavigationButton2.BackColor = System.Drawing.Color.Cyan
        Me.GradientNavigationButton2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GradientNavigationButton2.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.GradientNavigationButton2.ForeColor = System.Drawing.Color.Black
        Me.GradientNavigationButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GradientNavigationButton2.Location = New System.Drawing.Point(1, 62)
        Me.GradientNavigationButton2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.GradientNavigationButton2.Name = "GradientNavigationButton2"
        Me.GradientNavigationButton2.Size = New System.Drawing.Size(264, 40)
        Me.GradientNavigationButton2.TabIndex = 88
        Me.GradientNavigationButton2.Text = "Favoriten "
        Me.GradientNavigationButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbFavoriten
        '
        Me.LbFavoriten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbFavoriten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbFavoriten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbFavoriten.ForeColor = System.Drawing.Color.Yellow
        Me.LbFavoriten.FormattingEnabled = True
        Me.LbFavoriten.ItemHeight = 20
        Me.LbFavoriten.Location = New System.Drawing.Point(2, 108)
        Me.LbFavoriten.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LbFavoriten.Name = "LbFavoriten"
        Me.LbFavoriten.Size = New System.Drawing.Size(263, 722)
        Me.LbFavoriten.TabIndex = 87
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'TimerUpdate_Darstellung
        '
        Me.TimerUpdate_Darstellung.Interval = 60000
        '
        'WvBrowser
        '
        Me.WvBrowser.AllowExternalDrop = True
        Me.WvBrowser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WvBrowser.CreationProperties = Nothing
        Me.WvBrowser.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WvBrowser.Location = New System.Drawing.Point(272, 46)
        Me.WvBrowser.Name = "WvBrowser"
        Me.WvBrowser.Size = New System.Drawing.Size(902, 784)
        Me.WvBrowser.TabIndex = 94
        Me.WvBrowser.ZoomFactor = 1.0R
        '
        'LblPfeilZurueck
        '
        Me.LblPfeilZurueck.Enabled = False
        Me.LblPfeilZurueck.Image = My.Resources.Resources.Vista_links
        Me.LblPfeilZurueck.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblPfeilZurueck.Location = New System.Drawing.Point(-2, 5)
        Me.LblPfeilZurueck.Name = "LblPfeilZurueck"
        Me.LblPfeilZurueck.Size = New System.Drawing.Size(62, 57)
        Me.LblPfeilZurueck.TabIndex = 97
        '
        'InternetBrowser_WebView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1186, 853)
        Me.Controls.Add(Me.LblPfeilZurueck)
        Me.Controls.Add(Me.WvBrowser)
        Me.Controls.Add(Me.TxtLink)
        Me.Controls.Add(Me.BtnGo)
        Me.Controls.Add(Me.BtnStop)
        Me.Controls.Add(Me.GradientNavigationButton2)
        Me.Controls.Add(Me.LbFavoriten)
        Me.Name = "InternetBrowser_WebView"
        Me.Text = "InternetBrowser_WebView"
        CType(Me.WvBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtLink As TextBox
    Friend WithEvents BtnGo As Button
    Friend WithEvents BtnStop As Button
    Friend WithEvents GradientNavigationButton2 As Label
    Friend WithEvents LbFavoriten As ListBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents TimerUpdate_Darstellung As Timer
    Friend WithEvents WvBrowser As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents LblPfeilZurueck As Label
End Class
End Namespace
