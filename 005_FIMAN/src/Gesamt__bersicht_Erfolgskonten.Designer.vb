<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gesamt_Übersicht_Erfolgskonten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gesamt_Übersicht_Erfolgskonten))
        Me.Gitter0 = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'Gitter0
        '
        resources.ApplyResources(Me.Gitter0, "Gitter0")
        Me.Gitter0.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Gitter0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Gitter0.ForeColor = System.Drawing.Color.Yellow
        Me.Gitter0.FullRowSelect = True
        Me.Gitter0.Name = "Gitter0"
        Me.Gitter0.UseCompatibleStateImageBehavior = False
        Me.Gitter0.View = System.Windows.Forms.View.Details
        '
        'Gesamt_Übersicht_Erfolgskonten
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Gitter0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Gesamt_Übersicht_Erfolgskonten"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Gitter0 As System.Windows.Forms.ListView
End Class
