<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InternetBrowser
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InternetBrowser))
        Me.webBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GradientNavigationButton2 = New System.Windows.Forms.Label()
        Me.LbFavoriten = New System.Windows.Forms.ListBox()
        Me.TimerUpdate_Darstellung = New System.Windows.Forms.Timer(Me.components)
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BtnGo = New System.Windows.Forms.Button()
        Me.BtnStop = New System.Windows.Forms.Button()
        Me.LblPfeilZurueck = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'webBrowser1
        '
        resources.ApplyResources(Me.webBrowser1, "webBrowser1")
        Me.webBrowser1.Name = "webBrowser1"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GradientNavigationButton2)
        Me.Panel1.Controls.Add(Me.LbFavoriten)
        Me.Panel1.Name = "Panel1"
        '
        'GradientNavigationButton2
        '
        Me.GradientNavigationButton2.BackColor = System.Drawing.Color.Cyan
        Me.GradientNavigationButton2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.GradientNavigationButton2, "GradientNavigationButton2")
        Me.GradientNavigationButton2.ForeColor = System.Drawing.Color.Black
        Me.GradientNavigationButton2.Name = "GradientNavigationButton2"
        '
        'LbFavoriten
        '
        resources.ApplyResources(Me.LbFavoriten, "LbFavoriten")
        Me.LbFavoriten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbFavoriten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbFavoriten.ForeColor = System.Drawing.Color.Yellow
        Me.LbFavoriten.FormattingEnabled = True
        Me.LbFavoriten.Name = "LbFavoriten"
        '
        'TimerUpdate_Darstellung
        '
        Me.TimerUpdate_Darstellung.Interval = 60000
        '
        'TxtLink
        '
        resources.ApplyResources(Me.TxtLink, "TxtLink")
        Me.TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtLink.Name = "TxtLink"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'BtnGo
        '
        resources.ApplyResources(Me.BtnGo, "BtnGo")
        Me.BtnGo.BackColor = System.Drawing.Color.Transparent
        Me.BtnGo.Image = My.Resources.Resources._16refresh
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.UseVisualStyleBackColor = False
        '
        'BtnStop
        '
        resources.ApplyResources(Me.BtnStop, "BtnStop")
        Me.BtnStop.BackColor = System.Drawing.Color.Transparent
        Me.BtnStop.Image = My.Resources.Resources._16abbrechen
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.UseVisualStyleBackColor = False
        '
        'LblPfeilZurueck
        '
        resources.ApplyResources(Me.LblPfeilZurueck, "LblPfeilZurueck")
        Me.LblPfeilZurueck.Image = My.Resources.Resources.Vista_links
        Me.LblPfeilZurueck.Name = "LblPfeilZurueck"
        Me.ToolTip1.SetToolTip(Me.LblPfeilZurueck, resources.GetString("LblPfeilZurueck.ToolTip"))
        '
        'InternetBrowser
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.LblPfeilZurueck)
        Me.Controls.Add(Me.TxtLink)
        Me.Controls.Add(Me.BtnGo)
        Me.Controls.Add(Me.BtnStop)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.webBrowser1)
        Me.Name = "InternetBrowser"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents webBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LbFavoriten As System.Windows.Forms.ListBox
    Friend WithEvents TimerUpdate_Darstellung As System.Windows.Forms.Timer
    Friend WithEvents GradientNavigationButton2 As System.Windows.Forms.Label
    Friend WithEvents TxtLink As System.Windows.Forms.TextBox
    Friend WithEvents BtnGo As System.Windows.Forms.Button
    Friend WithEvents BtnStop As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LblPfeilZurueck As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
