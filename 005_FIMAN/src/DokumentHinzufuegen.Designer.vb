<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DokumentHinzufuegen
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.TabAdresseDokument = New System.Windows.Forms.TabControl
        Me.PagDokument = New System.Windows.Forms.TabPage
        Me.LblPfad = New System.Windows.Forms.Label
        Me.BtnDokumentSave = New System.Windows.Forms.Button
        Me.BtnLink = New System.Windows.Forms.Button
        Me.TxtBeschreibung = New System.Windows.Forms.TextBox
        Me.TxtLink = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtTitel = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabAdresseDokument.SuspendLayout()
        Me.PagDokument.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabAdresseDokument
        '
        Me.TabAdresseDokument.Controls.Add(Me.PagDokument)
        Me.TabAdresseDokument.Location = New System.Drawing.Point(0, 0)
        Me.TabAdresseDokument.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabAdresseDokument.Name = "TabAdresseDokument"
        Me.TabAdresseDokument.SelectedIndex = 0
        Me.TabAdresseDokument.Size = New System.Drawing.Size(439, 332)
        Me.TabAdresseDokument.TabIndex = 105
        Me.TabAdresseDokument.Text = "Adresse"
        '
        'PagDokument
        '
        Me.PagDokument.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagDokument.Controls.Add(Me.LblPfad)
        Me.PagDokument.Controls.Add(Me.BtnDokumentSave)
        Me.PagDokument.Controls.Add(Me.BtnLink)
        Me.PagDokument.Controls.Add(Me.TxtBeschreibung)
        Me.PagDokument.Controls.Add(Me.TxtLink)
        Me.PagDokument.Controls.Add(Me.Label16)
        Me.PagDokument.Controls.Add(Me.TxtTitel)
        Me.PagDokument.Controls.Add(Me.Label12)
        Me.PagDokument.Controls.Add(Me.Label15)
        Me.PagDokument.Location = New System.Drawing.Point(4, 29)
        Me.PagDokument.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PagDokument.Name = "PagDokument"
        Me.PagDokument.Size = New System.Drawing.Size(431, 299)
        Me.PagDokument.TabIndex = 0
        Me.PagDokument.Text = "Dokumente"
        '
        'LblPfad
        '
        Me.LblPfad.AutoSize = True
        Me.LblPfad.BackColor = System.Drawing.Color.Transparent
        Me.LblPfad.ForeColor = System.Drawing.Color.White
        Me.LblPfad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblPfad.Location = New System.Drawing.Point(4, 269)
        Me.LblPfad.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPfad.Name = "LblPfad"
        Me.LblPfad.Size = New System.Drawing.Size(25, 20)
        Me.LblPfad.TabIndex = 101
        Me.LblPfad.Text = "c:\"
        Me.LblPfad.Visible = False
        '
        'BtnDokumentSave
        '
        Me.BtnDokumentSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentSave.Image = My.Resources.Resources.Vista_Diskette
        Me.BtnDokumentSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDokumentSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnDokumentSave.Location = New System.Drawing.Point(280, 215)
        Me.BtnDokumentSave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnDokumentSave.Name = "BtnDokumentSave"
        Me.BtnDokumentSave.Size = New System.Drawing.Size(140, 53)
        Me.BtnDokumentSave.TabIndex = 98
        Me.BtnDokumentSave.Text = "speichern"
        Me.BtnDokumentSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDokumentSave.UseVisualStyleBackColor = False
        '
        'BtnLink
        '
        Me.BtnLink.BackColor = System.Drawing.Color.Transparent
        Me.BtnLink.Location = New System.Drawing.Point(380, 170)
        Me.BtnLink.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnLink.Name = "BtnLink"
        Me.BtnLink.Size = New System.Drawing.Size(39, 37)
        Me.BtnLink.TabIndex = 56
        Me.BtnLink.TabStop = False
        Me.BtnLink.Text = "..."
        Me.BtnLink.UseVisualStyleBackColor = False
        '
        'TxtBeschreibung
        '
        Me.TxtBeschreibung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBeschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TxtBeschreibung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeschreibung.Location = New System.Drawing.Point(130, 60)
        Me.TxtBeschreibung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBeschreibung.MaxLength = 255
        Me.TxtBeschreibung.Multiline = True
        Me.TxtBeschreibung.Name = "TxtBeschreibung"
        Me.TxtBeschreibung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtBeschreibung.Size = New System.Drawing.Size(289, 100)
        Me.TxtBeschreibung.TabIndex = 55
        '
        'TxtLink
        '
        Me.TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TxtLink.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLink.Location = New System.Drawing.Point(131, 170)
        Me.TxtLink.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtLink.MaxLength = 255
        Me.TxtLink.Name = "TxtLink"
        Me.TxtLink.Size = New System.Drawing.Size(244, 35)
        Me.TxtLink.TabIndex = 54
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(4, 180)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 20)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Link"
        '
        'TxtTitel
        '
        Me.TxtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TxtTitel.ForeColor = System.Drawing.Color.Yellow
        Me.TxtTitel.Location = New System.Drawing.Point(131, 12)
        Me.TxtTitel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtTitel.MaxLength = 100
        Me.TxtTitel.Name = "TxtTitel"
        Me.TxtTitel.Size = New System.Drawing.Size(289, 35)
        Me.TxtTitel.TabIndex = 52
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(4, 17)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 20)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Titel"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(4, 60)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 20)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Beschreibung"
        '
        'DokumentHinzufuegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.TabAdresseDokument)
        Me.Name = "DokumentHinzufuegen"
        Me.Size = New System.Drawing.Size(442, 334)
        Me.TabAdresseDokument.ResumeLayout(False)
        Me.PagDokument.ResumeLayout(False)
        Me.PagDokument.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabAdresseDokument As System.Windows.Forms.TabControl
    Friend WithEvents PagDokument As System.Windows.Forms.TabPage
    Friend WithEvents BtnDokumentSave As System.Windows.Forms.Button
    Friend WithEvents BtnLink As System.Windows.Forms.Button
    Friend WithEvents TxtBeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents TxtLink As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtTitel As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LblPfad As System.Windows.Forms.Label

End Class
