<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Drucker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Drucker))
        Me.rdbOrientierungHoch = New System.Windows.Forms.RadioButton()
        Me.rdbOrientierungQuer = New System.Windows.Forms.RadioButton()
        Me.picQuerformat = New System.Windows.Forms.PictureBox()
        Me.picHochformat = New System.Windows.Forms.PictureBox()
        Me.cboFarbe = New System.Windows.Forms.ComboBox()
        Me.txtUeberschrift = New System.Windows.Forms.TextBox()
        Me.BtnWeiter = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkGitterlinienZeichnen = New System.Windows.Forms.CheckBox()
        Me.panKopffarbe = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.panSpaltenbreite = New System.Windows.Forms.Panel()
        Me.rdbAutosize = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rdbNone = New System.Windows.Forms.RadioButton()
        Me.panDrucker = New System.Windows.Forms.Panel()
        Me.cboDrucker = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panOrientierung = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panUeberschrift = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.picQuerformat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHochformat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.panKopffarbe.SuspendLayout()
        Me.panSpaltenbreite.SuspendLayout()
        Me.panDrucker.SuspendLayout()
        Me.panOrientierung.SuspendLayout()
        Me.panUeberschrift.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdbOrientierungHoch
        '
        resources.ApplyResources(Me.rdbOrientierungHoch, "rdbOrientierungHoch")
        Me.rdbOrientierungHoch.Name = "rdbOrientierungHoch"
        Me.HelpProvider1.SetShowHelp(Me.rdbOrientierungHoch, CType(resources.GetObject("rdbOrientierungHoch.ShowHelp"), Boolean))
        Me.rdbOrientierungHoch.TabStop = True
        Me.rdbOrientierungHoch.UseVisualStyleBackColor = True
        '
        'rdbOrientierungQuer
        '
        resources.ApplyResources(Me.rdbOrientierungQuer, "rdbOrientierungQuer")
        Me.rdbOrientierungQuer.Name = "rdbOrientierungQuer"
        Me.HelpProvider1.SetShowHelp(Me.rdbOrientierungQuer, CType(resources.GetObject("rdbOrientierungQuer.ShowHelp"), Boolean))
        Me.rdbOrientierungQuer.TabStop = True
        Me.rdbOrientierungQuer.UseVisualStyleBackColor = True
        '
        'picQuerformat
        '
        Me.picQuerformat.Image = My.Resources.Resources.i_DruckenQuerformat48
        resources.ApplyResources(Me.picQuerformat, "picQuerformat")
        Me.picQuerformat.Name = "picQuerformat"
        Me.HelpProvider1.SetShowHelp(Me.picQuerformat, CType(resources.GetObject("picQuerformat.ShowHelp"), Boolean))
        Me.picQuerformat.TabStop = False
        '
        'picHochformat
        '
        Me.picHochformat.Image = My.Resources.Resources.i_DruckenHochformat48
        resources.ApplyResources(Me.picHochformat, "picHochformat")
        Me.picHochformat.Name = "picHochformat"
        Me.HelpProvider1.SetShowHelp(Me.picHochformat, CType(resources.GetObject("picHochformat.ShowHelp"), Boolean))
        Me.picHochformat.TabStop = False
        '
        'cboFarbe
        '
        Me.cboFarbe.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboFarbe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboFarbe, "cboFarbe")
        Me.cboFarbe.ForeColor = System.Drawing.Color.Yellow
        Me.cboFarbe.FormattingEnabled = True
        Me.cboFarbe.Name = "cboFarbe"
        Me.HelpProvider1.SetShowHelp(Me.cboFarbe, CType(resources.GetObject("cboFarbe.ShowHelp"), Boolean))
        '
        'txtUeberschrift
        '
        resources.ApplyResources(Me.txtUeberschrift, "txtUeberschrift")
        Me.txtUeberschrift.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtUeberschrift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUeberschrift.ForeColor = System.Drawing.Color.Yellow
        Me.txtUeberschrift.Name = "txtUeberschrift"
        Me.HelpProvider1.SetShowHelp(Me.txtUeberschrift, CType(resources.GetObject("txtUeberschrift.ShowHelp"), Boolean))
        '
        'BtnWeiter
        '
        resources.ApplyResources(Me.BtnWeiter, "BtnWeiter")
        Me.BtnWeiter.BackColor = System.Drawing.Color.Transparent
        Me.BtnWeiter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.BtnWeiter.Name = "BtnWeiter"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiter, CType(resources.GetObject("BtnWeiter.ShowHelp"), Boolean))
        Me.BtnWeiter.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.chkGitterlinienZeichnen)
        Me.Panel1.Controls.Add(Me.panKopffarbe)
        Me.Panel1.Controls.Add(Me.panSpaltenbreite)
        Me.Panel1.Controls.Add(Me.panDrucker)
        Me.Panel1.Controls.Add(Me.panOrientierung)
        Me.Panel1.Controls.Add(Me.panUeberschrift)
        Me.Panel1.Controls.Add(Me.BtnWeiter)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'chkGitterlinienZeichnen
        '
        resources.ApplyResources(Me.chkGitterlinienZeichnen, "chkGitterlinienZeichnen")
        Me.chkGitterlinienZeichnen.Name = "chkGitterlinienZeichnen"
        Me.chkGitterlinienZeichnen.UseVisualStyleBackColor = True
        '
        'panKopffarbe
        '
        Me.panKopffarbe.Controls.Add(Me.cboFarbe)
        Me.panKopffarbe.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.panKopffarbe, "panKopffarbe")
        Me.panKopffarbe.Name = "panKopffarbe"
        Me.HelpProvider1.SetShowHelp(Me.panKopffarbe, CType(resources.GetObject("panKopffarbe.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'panSpaltenbreite
        '
        Me.panSpaltenbreite.Controls.Add(Me.rdbAutosize)
        Me.panSpaltenbreite.Controls.Add(Me.Label3)
        Me.panSpaltenbreite.Controls.Add(Me.rdbNone)
        resources.ApplyResources(Me.panSpaltenbreite, "panSpaltenbreite")
        Me.panSpaltenbreite.Name = "panSpaltenbreite"
        Me.HelpProvider1.SetShowHelp(Me.panSpaltenbreite, CType(resources.GetObject("panSpaltenbreite.ShowHelp"), Boolean))
        '
        'rdbAutosize
        '
        resources.ApplyResources(Me.rdbAutosize, "rdbAutosize")
        Me.rdbAutosize.Name = "rdbAutosize"
        Me.rdbAutosize.TabStop = True
        Me.rdbAutosize.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'rdbNone
        '
        resources.ApplyResources(Me.rdbNone, "rdbNone")
        Me.rdbNone.Name = "rdbNone"
        Me.HelpProvider1.SetShowHelp(Me.rdbNone, CType(resources.GetObject("rdbNone.ShowHelp"), Boolean))
        Me.rdbNone.TabStop = True
        Me.rdbNone.UseVisualStyleBackColor = True
        '
        'panDrucker
        '
        Me.panDrucker.Controls.Add(Me.cboDrucker)
        Me.panDrucker.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.panDrucker, "panDrucker")
        Me.panDrucker.Name = "panDrucker"
        Me.HelpProvider1.SetShowHelp(Me.panDrucker, CType(resources.GetObject("panDrucker.ShowHelp"), Boolean))
        '
        'cboDrucker
        '
        Me.cboDrucker.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboDrucker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDrucker.DropDownWidth = 128
        resources.ApplyResources(Me.cboDrucker, "cboDrucker")
        Me.cboDrucker.ForeColor = System.Drawing.Color.Yellow
        Me.cboDrucker.FormattingEnabled = True
        Me.cboDrucker.Name = "cboDrucker"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'panOrientierung
        '
        Me.panOrientierung.Controls.Add(Me.rdbOrientierungHoch)
        Me.panOrientierung.Controls.Add(Me.rdbOrientierungQuer)
        Me.panOrientierung.Controls.Add(Me.picQuerformat)
        Me.panOrientierung.Controls.Add(Me.Label1)
        Me.panOrientierung.Controls.Add(Me.picHochformat)
        resources.ApplyResources(Me.panOrientierung, "panOrientierung")
        Me.panOrientierung.Name = "panOrientierung"
        Me.HelpProvider1.SetShowHelp(Me.panOrientierung, CType(resources.GetObject("panOrientierung.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'panUeberschrift
        '
        Me.panUeberschrift.Controls.Add(Me.txtUeberschrift)
        Me.panUeberschrift.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.panUeberschrift, "panUeberschrift")
        Me.panUeberschrift.Name = "panUeberschrift"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Einstellungen_Drucker
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen_Drucker"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        CType(Me.picQuerformat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHochformat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panKopffarbe.ResumeLayout(False)
        Me.panKopffarbe.PerformLayout()
        Me.panSpaltenbreite.ResumeLayout(False)
        Me.panSpaltenbreite.PerformLayout()
        Me.panDrucker.ResumeLayout(False)
        Me.panDrucker.PerformLayout()
        Me.panOrientierung.ResumeLayout(False)
        Me.panOrientierung.PerformLayout()
        Me.panUeberschrift.ResumeLayout(False)
        Me.panUeberschrift.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdbOrientierungHoch As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOrientierungQuer As System.Windows.Forms.RadioButton
    Friend WithEvents cboFarbe As System.Windows.Forms.ComboBox
    Friend WithEvents txtUeberschrift As System.Windows.Forms.TextBox
    Friend WithEvents BtnWeiter As System.Windows.Forms.Button
    Friend WithEvents picQuerformat As System.Windows.Forms.PictureBox
    Friend WithEvents picHochformat As System.Windows.Forms.PictureBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents rdbAutosize As RadioButton
    Friend WithEvents rdbNone As RadioButton
    Friend WithEvents cboDrucker As ComboBox
    Friend WithEvents panKopffarbe As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents panSpaltenbreite As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents panDrucker As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents panOrientierung As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents panUeberschrift As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents chkGitterlinienZeichnen As CheckBox
End Class
