<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Suche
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
        Me.PanSuchen = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnSuchen = New System.Windows.Forms.Button()
        Me.TxtSuchbegriff = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanSuchen.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanSuchen
        '
        Me.PanSuchen.Controls.Add(Me.btnAbbrechen)
        Me.PanSuchen.Controls.Add(Me.btnSuchen)
        Me.PanSuchen.Controls.Add(Me.TxtSuchbegriff)
        Me.PanSuchen.Controls.Add(Me.Label1)
        Me.PanSuchen.Location = New System.Drawing.Point(1, 1)
        Me.PanSuchen.Name = "PanSuchen"
        Me.PanSuchen.Size = New System.Drawing.Size(613, 171)
        Me.PanSuchen.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbrechen.Image = Global.FIMAN.My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAbbrechen.Location = New System.Drawing.Point(399, 76)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(196, 74)
        Me.btnAbbrechen.TabIndex = 157
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuchen.Image = Global.FIMAN.My.Resources.Resources.Vista_Suchen
        Me.btnSuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSuchen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSuchen.Location = New System.Drawing.Point(192, 76)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(196, 74)
        Me.btnSuchen.TabIndex = 156
        Me.btnSuchen.Text = "Suchen"
        Me.btnSuchen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'TxtSuchbegriff
        '
        Me.TxtSuchbegriff.Location = New System.Drawing.Point(188, 23)
        Me.TxtSuchbegriff.Name = "TxtSuchbegriff"
        Me.TxtSuchbegriff.Size = New System.Drawing.Size(403, 26)
        Me.TxtSuchbegriff.TabIndex = 155
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(72, 29)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 20)
        Me.Label1.TabIndex = 154
        Me.Label1.Text = "Suchbegriff:"
        '
        'Suche
        '
        Me.AcceptButton = Me.btnSuchen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(614, 156)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanSuchen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Suche"
        Me.Text = "Suche"
        Me.PanSuchen.ResumeLayout(False)
        Me.PanSuchen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanSuchen As System.Windows.Forms.Panel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnSuchen As System.Windows.Forms.Button
    Friend WithEvents TxtSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
