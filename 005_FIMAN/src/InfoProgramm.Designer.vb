<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoProgramm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InfoProgramm))
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxDescription = New System.Windows.Forms.Label()
        Me.LabelVersion2 = New System.Windows.Forms.Label()
        Me.LabelCompanyName2 = New System.Windows.Forms.Label()
        Me.LabelCopyright2 = New System.Windows.Forms.Label()
        Me.btnUpdateInfos = New System.Windows.Forms.Button()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.OSVersion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.lnlNet = New System.Windows.Forms.Label()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelProductName
        '
        resources.ApplyResources(Me.LabelProductName, "LabelProductName")
        Me.LabelProductName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelProductName.Name = "LabelProductName"
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Transparent
        Me.btnOk.Image = My.Resources.Resources.I_OK
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.Name = "btnOk"
        Me.ToolTip1.SetToolTip(Me.btnOk, resources.GetString("btnOk.ToolTip"))
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'TextBoxDescription
        '
        resources.ApplyResources(Me.TextBoxDescription, "TextBoxDescription")
        Me.TextBoxDescription.Name = "TextBoxDescription"
        '
        'LabelVersion2
        '
        resources.ApplyResources(Me.LabelVersion2, "LabelVersion2")
        Me.LabelVersion2.Name = "LabelVersion2"
        '
        'LabelCompanyName2
        '
        resources.ApplyResources(Me.LabelCompanyName2, "LabelCompanyName2")
        Me.LabelCompanyName2.Name = "LabelCompanyName2"
        '
        'LabelCopyright2
        '
        resources.ApplyResources(Me.LabelCopyright2, "LabelCopyright2")
        Me.LabelCopyright2.Name = "LabelCopyright2"
        '
        'btnUpdateInfos
        '
        Me.btnUpdateInfos.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdateInfos.Image = My.Resources.Resources.I_Info2
        resources.ApplyResources(Me.btnUpdateInfos, "btnUpdateInfos")
        Me.btnUpdateInfos.Name = "btnUpdateInfos"
        Me.ToolTip1.SetToolTip(Me.btnUpdateInfos, resources.GetString("btnUpdateInfos.ToolTip"))
        Me.btnUpdateInfos.UseVisualStyleBackColor = False
        '
        'txtInfo
        '
        resources.ApplyResources(Me.txtInfo, "txtInfo")
        Me.txtInfo.Name = "txtInfo"
        '
        'OSVersion
        '
        resources.ApplyResources(Me.OSVersion, "OSVersion")
        Me.OSVersion.Name = "OSVersion"
        '
        'LogoPictureBox
        '
        resources.ApplyResources(Me.LogoPictureBox, "LogoPictureBox")
        Me.LogoPictureBox.Image = My.Resources.Resources.Assistent_CoverHoch
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.TabStop = False
        '
        'lnlNet
        '
        resources.ApplyResources(Me.lnlNet, "lnlNet")
        Me.lnlNet.Name = "lnlNet"
        '
        'InfoProgramm
        '
        Me.AcceptButton = Me.btnOk
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.lnlNet)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.OSVersion)
        Me.Controls.Add(Me.btnUpdateInfos)
        Me.Controls.Add(Me.LabelCopyright2)
        Me.Controls.Add(Me.LabelCompanyName2)
        Me.Controls.Add(Me.LabelVersion2)
        Me.Controls.Add(Me.LabelProductName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxDescription)
        Me.Controls.Add(Me.txtInfo)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InfoProgramm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescription As System.Windows.Forms.Label
    Friend WithEvents LabelVersion2 As System.Windows.Forms.Label
    Friend WithEvents LabelCompanyName2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright2 As System.Windows.Forms.Label
    Friend WithEvents btnUpdateInfos As System.Windows.Forms.Button
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents OSVersion As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents lnlNet As System.Windows.Forms.Label
End Class
