<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Programm_Update_Form
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Programm_Update_Form))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lnkChangeLog = New System.Windows.Forms.LinkLabel()
        Me.asyncCheckStatusLabel = New System.Windows.Forms.TextBox()
        Me.lbProtokoll = New System.Windows.Forms.ListBox()
        Me.panVerlaufsanzeige = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnProxy = New System.Windows.Forms.Button()
        Me.BitteWarten_Label = New System.Windows.Forms.Label()
        Me.btnUpdatePruefen = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.versionLabel = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnUpdateDurchfuehren = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lnkChangeLog)
        Me.Panel1.Controls.Add(Me.asyncCheckStatusLabel)
        Me.Panel1.Controls.Add(Me.lbProtokoll)
        Me.Panel1.Controls.Add(Me.panVerlaufsanzeige)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.BtnProxy)
        Me.Panel1.Controls.Add(Me.BitteWarten_Label)
        Me.Panel1.Controls.Add(Me.btnUpdatePruefen)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.versionLabel)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnUpdateDurchfuehren)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Name = "Panel1"
        '
        'lnkChangeLog
        '
        resources.ApplyResources(Me.lnkChangeLog, "lnkChangeLog")
        Me.lnkChangeLog.BackColor = System.Drawing.Color.Transparent
        Me.lnkChangeLog.ForeColor = System.Drawing.Color.SteelBlue
        Me.lnkChangeLog.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lnkChangeLog.Name = "lnkChangeLog"
        Me.lnkChangeLog.TabStop = True
        '
        'asyncCheckStatusLabel
        '
        Me.asyncCheckStatusLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.asyncCheckStatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.asyncCheckStatusLabel, "asyncCheckStatusLabel")
        Me.asyncCheckStatusLabel.Name = "asyncCheckStatusLabel"
        '
        'lbProtokoll
        '
        Me.lbProtokoll.FormattingEnabled = True
        resources.ApplyResources(Me.lbProtokoll, "lbProtokoll")
        Me.lbProtokoll.Name = "lbProtokoll"
        '
        'panVerlaufsanzeige
        '
        Me.panVerlaufsanzeige.BackColor = System.Drawing.Color.Transparent
        Me.panVerlaufsanzeige.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.panVerlaufsanzeige, "panVerlaufsanzeige")
        Me.panVerlaufsanzeige.Name = "panVerlaufsanzeige"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.FIMAN.My.Resources.Resources.Assistent_CoverHoch
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'BtnProxy
        '
        resources.ApplyResources(Me.BtnProxy, "BtnProxy")
        Me.BtnProxy.BackColor = System.Drawing.Color.Transparent
        Me.BtnProxy.Image = Global.FIMAN.My.Resources.Resources.i_Internet48
        Me.BtnProxy.Name = "BtnProxy"
        Me.BtnProxy.UseVisualStyleBackColor = False
        '
        'BitteWarten_Label
        '
        Me.BitteWarten_Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BitteWarten_Label.ForeColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.BitteWarten_Label, "BitteWarten_Label")
        Me.BitteWarten_Label.Name = "BitteWarten_Label"
        '
        'btnUpdatePruefen
        '
        Me.btnUpdatePruefen.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdatePruefen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdatePruefen.Image = Global.FIMAN.My.Resources.Resources.Vista_Suchen
        resources.ApplyResources(Me.btnUpdatePruefen, "btnUpdatePruefen")
        Me.btnUpdatePruefen.Name = "btnUpdatePruefen"
        Me.btnUpdatePruefen.UseVisualStyleBackColor = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Image = Global.FIMAN.My.Resources.Resources.Vista_Schild1
        Me.Label6.Name = "Label6"
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'versionLabel
        '
        resources.ApplyResources(Me.versionLabel, "versionLabel")
        Me.versionLabel.BackColor = System.Drawing.Color.Transparent
        Me.versionLabel.ForeColor = System.Drawing.Color.White
        Me.versionLabel.Name = "versionLabel"
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.ForeColor = System.Drawing.Color.SteelBlue
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Goldenrod
        Me.Label3.Name = "Label3"
        '
        'btnUpdateDurchfuehren
        '
        Me.btnUpdateDurchfuehren.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdateDurchfuehren.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdateDurchfuehren.Image = Global.FIMAN.My.Resources.Resources.i_update2
        resources.ApplyResources(Me.btnUpdateDurchfuehren, "btnUpdateDurchfuehren")
        Me.btnUpdateDurchfuehren.Name = "btnUpdateDurchfuehren"
        Me.btnUpdateDurchfuehren.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'Programm_Update_Form
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Programm_Update_Form"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents versionLabel As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblTitel As Label
    Friend WithEvents btnUpdateDurchfuehren As Button
    Friend WithEvents btnUpdatePruefen As Button
    Friend WithEvents BitteWarten_Label As Label
    Friend WithEvents BtnProxy As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents panVerlaufsanzeige As Panel
    Friend WithEvents lbProtokoll As ListBox
    Friend WithEvents asyncCheckStatusLabel As TextBox
    Friend WithEvents lnkChangeLog As LinkLabel
End Class
