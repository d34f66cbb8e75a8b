<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Einstellungen_Euro
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboUSD = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.Font = New System.Drawing.Font("Segoe UI Light", 22.0!)
        Me.lblTitel.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblTitel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitel.Location = New System.Drawing.Point(12, 14)
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, True)
        Me.lblTitel.Size = New System.Drawing.Size(857, 60)
        Me.lblTitel.TabIndex = 88
        Me.lblTitel.Text = "Umrechnungsfaktor Euro in andere Währung"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label90.ForeColor = System.Drawing.Color.DimGray
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(426, 123)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.HelpProvider1.SetShowHelp(Me.Label90, True)
        Me.Label90.Size = New System.Drawing.Size(247, 25)
        Me.Label90.TabIndex = 40
        Me.Label90.Text = "Wert in der Kursverwaltung"
        Me.Label90.Visible = False
        '
        'btnUebernehmen
        '
        Me.btnUebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUebernehmen.BackColor = System.Drawing.Color.Transparent
        Me.btnUebernehmen.Image = My.Resources.Resources.Vista_Diskette
        Me.btnUebernehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUebernehmen.Location = New System.Drawing.Point(1068, 499)
        Me.btnUebernehmen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.HelpProvider1.SetShowHelp(Me.btnUebernehmen, True)
        Me.btnUebernehmen.Size = New System.Drawing.Size(196, 74)
        Me.btnUebernehmen.TabIndex = 7
        Me.btnUebernehmen.Text = "übernehmen"
        Me.btnUebernehmen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUebernehmen.UseVisualStyleBackColor = False
        Me.btnUebernehmen.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(660, 499)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, True)
        Me.btnOK.Size = New System.Drawing.Size(196, 74)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = False
        Me.btnOK.Visible = False
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(864, 499)
        Me.btnAbbrechen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, True)
        Me.btnAbbrechen.Size = New System.Drawing.Size(196, 74)
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        Me.btnAbbrechen.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(18, 178)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(251, 25)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Umrechnung von US-Dollar"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.cboUSD)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.Label90)
        Me.Panel1.Controls.Add(Me.btnUebernehmen)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, True)
        Me.Panel1.Size = New System.Drawing.Size(1280, 591)
        Me.Panel1.TabIndex = 85
        '
        'cboUSD
        '
        Me.cboUSD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboUSD.BackColor = System.Drawing.Color.White
        Me.cboUSD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboUSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.cboUSD.ForeColor = System.Drawing.Color.Black
        Me.cboUSD.FormattingEnabled = True
        Me.cboUSD.Location = New System.Drawing.Point(430, 165)
        Me.cboUSD.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboUSD.Name = "cboUSD"
        Me.HelpProvider1.SetShowHelp(Me.cboUSD, True)
        Me.cboUSD.Size = New System.Drawing.Size(821, 40)
        Me.cboUSD.TabIndex = 89
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "FIMAN.chm"
        '
        'Einstellungen_Euro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Einstellungen_Euro"
        Me.Size = New System.Drawing.Size(1280, 591)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitel As Label
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Label90 As Label
    Friend WithEvents btnUebernehmen As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cboUSD As ComboBox
End Class
