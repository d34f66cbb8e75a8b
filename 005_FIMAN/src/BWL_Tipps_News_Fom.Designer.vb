<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BWL_Tipps_News_Fom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BWL_Tipps_News_Fom))
        Me.brwWebBrowser = New System.Windows.Forms.WebBrowser()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SuchenRefresh = New System.Windows.Forms.Button()
        Me.SuchenStop = New System.Windows.Forms.Button()
        Me.SuchenTextBox = New System.Windows.Forms.TextBox()
        Me.LblPfeilZurueck = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'brwWebBrowser
        '
        resources.ApplyResources(Me.brwWebBrowser, "brwWebBrowser")
        Me.brwWebBrowser.Name = "brwWebBrowser"
        Me.HelpProvider1.SetShowHelp(Me.brwWebBrowser, CType(resources.GetObject("brwWebBrowser.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ContextMenuStrip1, CType(resources.GetObject("ContextMenuStrip1.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'SuchenRefresh
        '
        resources.ApplyResources(Me.SuchenRefresh, "SuchenRefresh")
        Me.SuchenRefresh.BackColor = System.Drawing.Color.Transparent
        Me.SuchenRefresh.Image = Global.FIMAN.My.Resources.Resources._16refresh
        Me.SuchenRefresh.Name = "SuchenRefresh"
        Me.HelpProvider1.SetShowHelp(Me.SuchenRefresh, CType(resources.GetObject("SuchenRefresh.ShowHelp"), Boolean))
        Me.SuchenRefresh.UseVisualStyleBackColor = False
        '
        'SuchenStop
        '
        resources.ApplyResources(Me.SuchenStop, "SuchenStop")
        Me.SuchenStop.BackColor = System.Drawing.Color.Transparent
        Me.SuchenStop.Image = Global.FIMAN.My.Resources.Resources._16abbrechen
        Me.SuchenStop.Name = "SuchenStop"
        Me.HelpProvider1.SetShowHelp(Me.SuchenStop, CType(resources.GetObject("SuchenStop.ShowHelp"), Boolean))
        Me.SuchenStop.UseVisualStyleBackColor = False
        '
        'SuchenTextBox
        '
        resources.ApplyResources(Me.SuchenTextBox, "SuchenTextBox")
        Me.SuchenTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextBox.Name = "SuchenTextBox"
        Me.HelpProvider1.SetShowHelp(Me.SuchenTextBox, CType(resources.GetObject("SuchenTextBox.ShowHelp"), Boolean))
        '
        'LblPfeilZurueck
        '
        resources.ApplyResources(Me.LblPfeilZurueck, "LblPfeilZurueck")
        Me.LblPfeilZurueck.Image = Global.FIMAN.My.Resources.Resources.Vista_links
        Me.LblPfeilZurueck.Name = "LblPfeilZurueck"
        Me.HelpProvider1.SetShowHelp(Me.LblPfeilZurueck, CType(resources.GetObject("LblPfeilZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.LblPfeilZurueck, resources.GetString("LblPfeilZurueck.ToolTip"))
        '
        'BWL_Tipps_News_Fom
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.LblPfeilZurueck)
        Me.Controls.Add(Me.SuchenTextBox)
        Me.Controls.Add(Me.SuchenRefresh)
        Me.Controls.Add(Me.SuchenStop)
        Me.Controls.Add(Me.brwWebBrowser)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BWL_Tipps_News_Fom"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents brwWebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SuchenRefresh As Button
    Friend WithEvents SuchenStop As Button
    Friend WithEvents SuchenTextBox As TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents LblPfeilZurueck As Label
    Friend WithEvents ToolTip1 As ToolTip
End Class
