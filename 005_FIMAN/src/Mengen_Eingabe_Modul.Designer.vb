<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mengen_Eingabe_Modul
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mengen_Eingabe_Modul))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Bezeichnung1 = New System.Windows.Forms.Label()
        Me.SSOption10 = New System.Windows.Forms.RadioButton()
        Me.SSOption11 = New System.Windows.Forms.RadioButton()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Text1 = New System.Windows.Forms.NumericUpDown()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Bezeichnung1
        '
        resources.ApplyResources(Me.Bezeichnung1, "Bezeichnung1")
        Me.Bezeichnung1.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung1.Name = "Bezeichnung1"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung1, CType(resources.GetObject("Bezeichnung1.ShowHelp"), Boolean))
        '
        'SSOption10
        '
        resources.ApplyResources(Me.SSOption10, "SSOption10")
        Me.SSOption10.BackColor = System.Drawing.Color.Transparent
        Me.SSOption10.ForeColor = System.Drawing.Color.White
        Me.SSOption10.Name = "SSOption10"
        Me.HelpProvider1.SetShowHelp(Me.SSOption10, CType(resources.GetObject("SSOption10.ShowHelp"), Boolean))
        Me.SSOption10.TabStop = True
        Me.SSOption10.UseVisualStyleBackColor = False
        '
        'SSOption11
        '
        resources.ApplyResources(Me.SSOption11, "SSOption11")
        Me.SSOption11.BackColor = System.Drawing.Color.Transparent
        Me.SSOption11.ForeColor = System.Drawing.Color.White
        Me.SSOption11.Name = "SSOption11"
        Me.HelpProvider1.SetShowHelp(Me.SSOption11, CType(resources.GetObject("SSOption11.ShowHelp"), Boolean))
        Me.SSOption11.TabStop = True
        Me.SSOption11.UseVisualStyleBackColor = False
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text2, "Text2")
        Me.Text2.ForeColor = System.Drawing.Color.Yellow
        Me.Text2.Name = "Text2"
        Me.HelpProvider1.SetShowHelp(Me.Text2, CType(resources.GetObject("Text2.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.ForeColor = System.Drawing.Color.Yellow
        Me.Text1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text1.Name = "Text1"
        Me.HelpProvider1.SetShowHelp(Me.Text1, CType(resources.GetObject("Text1.ShowHelp"), Boolean))
        Me.Text1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'btnUebernehmen
        '
        Me.btnUebernehmen.BackColor = System.Drawing.Color.Transparent
        Me.btnUebernehmen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUebernehmen.Image = My.Resources.Resources.Vista_Oeffnen2
        resources.ApplyResources(Me.btnUebernehmen, "btnUebernehmen")
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.btnUebernehmen.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Text1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnUebernehmen)
        Me.Panel1.Controls.Add(Me.Bezeichnung1)
        Me.Panel1.Controls.Add(Me.Text2)
        Me.Panel1.Controls.Add(Me.SSOption10)
        Me.Panel1.Controls.Add(Me.SSOption11)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Mengen_Eingabe_Modul
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Mengen_Eingabe_Modul"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung1 As System.Windows.Forms.Label
    Friend WithEvents SSOption10 As System.Windows.Forms.RadioButton
    Friend WithEvents SSOption11 As System.Windows.Forms.RadioButton
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents Text1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
