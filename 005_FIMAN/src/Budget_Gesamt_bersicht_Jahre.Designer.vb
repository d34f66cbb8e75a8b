<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Budget_GesamtÜbersicht_Jahre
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Budget_GesamtÜbersicht_Jahre))
        Me.rdbJahr1 = New System.Windows.Forms.RadioButton()
        Me.rdbJahr2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.roCommand3 = New System.Windows.Forms.Button()
        Me.chkBerechnung = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdbJahr1
        '
        resources.ApplyResources(Me.rdbJahr1, "rdbJahr1")
        Me.rdbJahr1.Name = "rdbJahr1"
        Me.rdbJahr1.TabStop = true
        Me.rdbJahr1.UseVisualStyleBackColor = true
        '
        'rdbJahr2
        '
        resources.ApplyResources(Me.rdbJahr2, "rdbJahr2")
        Me.rdbJahr2.Name = "rdbJahr2"
        Me.rdbJahr2.TabStop = true
        Me.rdbJahr2.UseVisualStyleBackColor = true
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'roCommand3
        '
        resources.ApplyResources(Me.roCommand3, "roCommand3")
        Me.roCommand3.BackColor = System.Drawing.Color.Transparent
        Me.roCommand3.ForeColor = System.Drawing.Color.Black
        Me.roCommand3.Image = Global.FIMAN.My.Resources.Resources.Vista_rechts
        Me.roCommand3.Name = "roCommand3"
        Me.roCommand3.UseVisualStyleBackColor = false
        '
        'chkBerechnung
        '
        resources.ApplyResources(Me.chkBerechnung, "chkBerechnung")
        Me.chkBerechnung.Name = "chkBerechnung"
        Me.chkBerechnung.UseVisualStyleBackColor = true
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.rdbJahr1)
        Me.Panel1.Controls.Add(Me.chkBerechnung)
        Me.Panel1.Controls.Add(Me.rdbJahr2)
        Me.Panel1.Controls.Add(Me.roCommand3)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Budget_GesamtÜbersicht_Jahre
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Budget_GesamtÜbersicht_Jahre"
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents rdbJahr1 As RadioButton
    Friend WithEvents rdbJahr2 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents roCommand3 As Button
    Friend WithEvents chkBerechnung As CheckBox
    Friend WithEvents Panel1 As Panel
End Class
