<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ZugangsBerechtigung_fehlt
    Inherits Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <DebuggerNonUserCode()>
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
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(ZugangsBerechtigung_fehlt))
        Label1 = New Label()
        Label2 = New Label()
        BtnOK = New Button()
        ToolTip1 = New ToolTip(components)
        Panel1 = New Panel()
        Panel1.SuspendLayout()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        resources.ApplyResources(Label1, "Label1")
        Label1.ForeColor = Color.Red
        Label1.Name = "Label1"
        ' 
        ' Label2
        ' 
        Label2.ForeColor = Color.White
        resources.ApplyResources(Label2, "Label2")
        Label2.Name = "Label2"
        ' 
        ' BtnOK
        ' 
        BtnOK.BackColor = Color.Transparent
        resources.ApplyResources(BtnOK, "BtnOK")
        BtnOK.Image = My.Resources.Resources.I_OK
        BtnOK.Name = "BtnOK"
        ToolTip1.SetToolTip(BtnOK, resources.GetString("BtnOK.ToolTip"))
        BtnOK.UseVisualStyleBackColor = False
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.Transparent
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(Label2)
        Panel1.Controls.Add(BtnOK)
        resources.ApplyResources(Panel1, "Panel1")
        Panel1.Name = "Panel1"
        ' 
        ' ZugangsBerechtigung_fehlt
        ' 
        resources.ApplyResources(Me, "$this")
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(31), CByte(36), CByte(42))
        Controls.Add(Panel1)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        MaximizeBox = False
        MinimizeBox = False
        Name = "ZugangsBerechtigung_fehlt"
        TopMost = True
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents BtnOK As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Panel1 As Panel
End Class
