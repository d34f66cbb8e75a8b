<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScriptEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScriptEditor))
        Me.rtfScriptText = New System.Windows.Forms.RichTextBox()
        Me.LblScript = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.BtnAbbrechen = New System.Windows.Forms.Button()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.panVerlaufsanzeige = New System.Windows.Forms.Panel()
        Me.lbProtokoll = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'rtfScriptText
        '
        resources.ApplyResources(Me.rtfScriptText, "rtfScriptText")
        Me.rtfScriptText.Name = "rtfScriptText"
        '
        'LblScript
        '
        resources.ApplyResources(Me.LblScript, "LblScript")
        Me.LblScript.Name = "LblScript"
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'BtnAbbrechen
        '
        Me.BtnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbbrechen.Image = Global.FIMAN.My.Resources.Resources.btnAbbrechen48
        resources.ApplyResources(Me.BtnAbbrechen, "BtnAbbrechen")
        Me.BtnAbbrechen.Name = "BtnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.BtnAbbrechen, CType(resources.GetObject("BtnAbbrechen.ShowHelp"), Boolean))
        Me.BtnAbbrechen.UseVisualStyleBackColor = False
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.ForeColor = System.Drawing.Color.White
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
        'WebBrowser1
        '
        resources.ApplyResources(Me.WebBrowser1, "WebBrowser1")
        Me.WebBrowser1.Name = "WebBrowser1"
        '
        'panVerlaufsanzeige
        '
        resources.ApplyResources(Me.panVerlaufsanzeige, "panVerlaufsanzeige")
        Me.panVerlaufsanzeige.Name = "panVerlaufsanzeige"
        '
        'lbProtokoll
        '
        Me.lbProtokoll.FormattingEnabled = True
        resources.ApplyResources(Me.lbProtokoll, "lbProtokoll")
        Me.lbProtokoll.Name = "lbProtokoll"
        '
        'ScriptEditor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.LvProtokoll)
        Me.Controls.Add(Me.BtnAbbrechen)
        Me.Controls.Add(Me.lbProtokoll)
        Me.Controls.Add(Me.panVerlaufsanzeige)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.rtfScriptText)
        Me.Controls.Add(Me.LblScript)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScriptEditor"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rtfScriptText As RichTextBox
    Friend WithEvents LblScript As Label
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents panVerlaufsanzeige As Panel
    Friend WithEvents lbProtokoll As ListBox
    Friend WithEvents BtnAbbrechen As Button
    Friend WithEvents LvProtokoll As ListView
    Friend WithEvents ChZeile As ColumnHeader
    Friend WithEvents ChCode As ColumnHeader
    Friend WithEvents ChProtokoll As ColumnHeader
End Class
