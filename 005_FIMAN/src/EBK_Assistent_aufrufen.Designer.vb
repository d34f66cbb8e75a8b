<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EBK_Assistent_aufrufen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EBK_Assistent_aufrufen))
        Me.Picture6 = New System.Windows.Forms.Panel()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = New System.Windows.Forms.ColumnHeader()
        Me.ChCode = New System.Windows.Forms.ColumnHeader()
        Me.ChProtokoll = New System.Windows.Forms.ColumnHeader()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.SSCommand3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Picture5 = New System.Windows.Forms.Panel()
        Me.SSCommand4 = New System.Windows.Forms.Button()
        Me.SSCommand5 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.SSCommand10 = New System.Windows.Forms.Button()
        Me.SSCommand11 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.SSCommand12 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SSCommand6 = New System.Windows.Forms.Button()
        Me.SSCommand7 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.SSCommand2 = New System.Windows.Forms.Button()
        Me.SSCommand1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Picture6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Picture5.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Picture3.SuspendLayout()
        Me.Picture4.SuspendLayout()
        Me.Picture1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture6
        '
        Me.Picture6.BackColor = System.Drawing.Color.Transparent
        Me.Picture6.Controls.Add(Me.LvProtokoll)
        Me.Picture6.Controls.Add(Me.lbFehler)
        Me.Picture6.Controls.Add(Me.SSCommand3)
        Me.Picture6.Controls.Add(Me.Label3)
        Me.Picture6.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.Picture6, "Picture6")
        Me.Picture6.Name = "Picture6"
        Me.HelpProvider1.SetShowHelp(Me.Picture6, CType(resources.GetObject("Picture6.ShowHelp"), Boolean))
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
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        Me.lbFehler.Visible = False
        '
        'SSCommand3
        '
        Me.SSCommand3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand3, "SSCommand3")
        Me.SSCommand3.Image = My.Resources.Resources.Vista_rechts
        Me.SSCommand3.Name = "SSCommand3"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand3, CType(resources.GetObject("SSCommand3.ShowHelp"), Boolean))
        Me.SSCommand3.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.Label3.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Picture5
        '
        Me.Picture5.BackColor = System.Drawing.Color.Transparent
        Me.Picture5.Controls.Add(Me.SSCommand4)
        Me.Picture5.Controls.Add(Me.SSCommand5)
        Me.Picture5.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.Picture5, "Picture5")
        Me.Picture5.Name = "Picture5"
        Me.Picture5.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.Picture5, CType(resources.GetObject("Picture5.ShowHelp"), Boolean))
        '
        'SSCommand4
        '
        Me.SSCommand4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand4, "SSCommand4")
        Me.SSCommand4.Image = My.Resources.Resources.Vista_links
        Me.SSCommand4.Name = "SSCommand4"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand4, CType(resources.GetObject("SSCommand4.ShowHelp"), Boolean))
        Me.SSCommand4.UseVisualStyleBackColor = False
        '
        'SSCommand5
        '
        Me.SSCommand5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand5, "SSCommand5")
        Me.SSCommand5.Image = My.Resources.Resources.Vista_rechts
        Me.SSCommand5.Name = "SSCommand5"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand5, CType(resources.GetObject("SSCommand5.ShowHelp"), Boolean))
        Me.SSCommand5.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.Transparent
        Me.Picture2.Controls.Add(Me.SSCommand10)
        Me.Picture2.Controls.Add(Me.SSCommand11)
        Me.Picture2.Controls.Add(Me.Label12)
        Me.Picture2.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.Picture2, "Picture2")
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.Picture2, CType(resources.GetObject("Picture2.ShowHelp"), Boolean))
        '
        'SSCommand10
        '
        Me.SSCommand10.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand10, "SSCommand10")
        Me.SSCommand10.Image = My.Resources.Resources.Vista_links
        Me.SSCommand10.Name = "SSCommand10"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand10, CType(resources.GetObject("SSCommand10.ShowHelp"), Boolean))
        Me.SSCommand10.UseVisualStyleBackColor = False
        '
        'SSCommand11
        '
        Me.SSCommand11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand11, "SSCommand11")
        Me.SSCommand11.Image = My.Resources.Resources.Vista_rechts
        Me.SSCommand11.Name = "SSCommand11"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand11, CType(resources.GetObject("SSCommand11.ShowHelp"), Boolean))
        Me.SSCommand11.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.Color.Transparent
        Me.Picture3.Controls.Add(Me.Button1)
        Me.Picture3.Controls.Add(Me.Button2)
        Me.Picture3.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.Picture3, "Picture3")
        Me.Picture3.Name = "Picture3"
        Me.Picture3.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.Picture3, CType(resources.GetObject("Picture3.ShowHelp"), Boolean))
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Image = My.Resources.Resources.Vista_links
        Me.Button1.Name = "Button1"
        Me.HelpProvider1.SetShowHelp(Me.Button1, CType(resources.GetObject("Button1.ShowHelp"), Boolean))
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Image = My.Resources.Resources.Vista_rechts
        Me.Button2.Name = "Button2"
        Me.HelpProvider1.SetShowHelp(Me.Button2, CType(resources.GetObject("Button2.ShowHelp"), Boolean))
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.Color.Transparent
        Me.Picture4.Controls.Add(Me.SSCommand12)
        Me.Picture4.Controls.Add(Me.Label5)
        Me.Picture4.Controls.Add(Me.SSCommand6)
        Me.Picture4.Controls.Add(Me.SSCommand7)
        Me.Picture4.Controls.Add(Me.Label10)
        resources.ApplyResources(Me.Picture4, "Picture4")
        Me.Picture4.Name = "Picture4"
        Me.Picture4.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.Picture4, CType(resources.GetObject("Picture4.ShowHelp"), Boolean))
        '
        'SSCommand12
        '
        Me.SSCommand12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand12, "SSCommand12")
        Me.SSCommand12.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.SSCommand12.Name = "SSCommand12"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand12, CType(resources.GetObject("SSCommand12.ShowHelp"), Boolean))
        Me.SSCommand12.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'SSCommand6
        '
        Me.SSCommand6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand6, "SSCommand6")
        Me.SSCommand6.Image = My.Resources.Resources.Vista_links
        Me.SSCommand6.Name = "SSCommand6"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand6, CType(resources.GetObject("SSCommand6.ShowHelp"), Boolean))
        Me.SSCommand6.UseVisualStyleBackColor = False
        '
        'SSCommand7
        '
        Me.SSCommand7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand7, "SSCommand7")
        Me.SSCommand7.Image = My.Resources.Resources.Vista_Anlegen2
        Me.SSCommand7.Name = "SSCommand7"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand7, CType(resources.GetObject("SSCommand7.ShowHelp"), Boolean))
        Me.SSCommand7.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Controls.Add(Me.SSCommand2)
        Me.Picture1.Controls.Add(Me.SSCommand1)
        Me.Picture1.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Visible = False
        Me.HelpProvider1.SetShowHelp(Me.Picture1, CType(resources.GetObject("Picture1.ShowHelp"), Boolean))
        '
        'SSCommand2
        '
        Me.SSCommand2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand2, "SSCommand2")
        Me.SSCommand2.Image = My.Resources.Resources.Vista_links
        Me.SSCommand2.Name = "SSCommand2"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand2, CType(resources.GetObject("SSCommand2.ShowHelp"), Boolean))
        Me.SSCommand2.UseVisualStyleBackColor = False
        '
        'SSCommand1
        '
        Me.SSCommand1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.SSCommand1, "SSCommand1")
        Me.SSCommand1.Image = My.Resources.Resources.Vista_rechts
        Me.SSCommand1.Name = "SSCommand1"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand1, CType(resources.GetObject("SSCommand1.ShowHelp"), Boolean))
        Me.SSCommand1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.AssistentBild
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'EBK_Assistent_aufrufen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Picture6)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Picture5)
        Me.Controls.Add(Me.Picture3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EBK_Assistent_aufrufen"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Picture6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Picture5.ResumeLayout(False)
        Me.Picture2.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        Me.Picture4.ResumeLayout(False)
        Me.Picture1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Picture6 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Picture5 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents SSCommand3 As Button
    Friend WithEvents Picture2 As Panel
    Friend WithEvents SSCommand10 As Button
    Friend WithEvents SSCommand11 As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Picture3 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents SSCommand4 As Button
    Friend WithEvents SSCommand5 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Picture4 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents SSCommand6 As Button
    Friend WithEvents SSCommand7 As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents SSCommand12 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents Picture1 As Panel
    Friend WithEvents SSCommand2 As Button
    Friend WithEvents SSCommand1 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents lbFehler As ListBox
    Friend WithEvents LvProtokoll As ListView
    Friend WithEvents ChZeile As ColumnHeader
    Friend WithEvents ChCode As ColumnHeader
    Friend WithEvents ChProtokoll As ColumnHeader
End Class
