<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fibu_Format_Wahl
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton0 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.btnFormatWahl = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.RadioButton0)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.btnFormatWahl)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(653, 514)
        Me.Panel1.TabIndex = 85
        '
        'RadioButton0
        '
        Me.RadioButton0.AutoSize = True
        Me.RadioButton0.Checked = True
        Me.RadioButton0.Enabled = False
        Me.RadioButton0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton0.Location = New System.Drawing.Point(84, 111)
        Me.RadioButton0.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioButton0.Name = "RadioButton0"
        Me.RadioButton0.Size = New System.Drawing.Size(313, 33)
        Me.RadioButton0.TabIndex = 23
        Me.RadioButton0.TabStop = True
        Me.RadioButton0.Text = "noch kein Format gewählt"
        Me.RadioButton0.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(108, 312)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(444, 62)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Dies ist das neue Standard-Format. Wenn Sie keinen Kontenplan übernehmen möchte, " &
    "ist das die richtige Wahl."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(108, 205)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(444, 62)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Sie können einmal dieses Format wählen, um auf alte Daten zuzugreifen."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(36, 37)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(504, 62)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Aus Kompatibilitätsgründen muss das Format für die Datenablage des Kontenplanes g" &
    "ewählt werden."
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(84, 271)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(310, 33)
        Me.RadioButton2.TabIndex = 19
        Me.RadioButton2.Text = "Datenbank (empfohlen)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(84, 160)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(222, 33)
        Me.RadioButton1.TabIndex = 18
        Me.RadioButton1.Text = "altes Format 7.06"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'btnFormatWahl
        '
        Me.btnFormatWahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFormatWahl.BackColor = System.Drawing.Color.Transparent
        Me.btnFormatWahl.Enabled = False
        Me.btnFormatWahl.ForeColor = System.Drawing.Color.Black
        Me.btnFormatWahl.Image = My.Resources.Resources.Vista_rechts
        Me.btnFormatWahl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFormatWahl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFormatWahl.Location = New System.Drawing.Point(509, 439)
        Me.btnFormatWahl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFormatWahl.Name = "btnFormatWahl"
        Me.btnFormatWahl.Size = New System.Drawing.Size(132, 62)
        Me.btnFormatWahl.TabIndex = 17
        Me.btnFormatWahl.Text = "weiter"
        Me.btnFormatWahl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFormatWahl.UseVisualStyleBackColor = False
        '
        'Fibu_Format_Wahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(653, 514)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(622, 494)
        Me.Name = "Fibu_Format_Wahl"
        Me.Text = "Formatauswahl"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnFormatWahl As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton0 As System.Windows.Forms.RadioButton
End Class
