<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mail_Versand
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mail_Versand))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RbInhalt = New System.Windows.Forms.RichTextBox()
        Me.TxtAbsender = New System.Windows.Forms.TextBox()
        Me.TxtSMTPServer = New System.Windows.Forms.TextBox()
        Me.TxtBetreff = New System.Windows.Forms.TextBox()
        Me.RbOutlook = New System.Windows.Forms.RadioButton()
        Me.RbOutlookExpress = New System.Windows.Forms.RadioButton()
        Me.RbSMTP = New System.Windows.Forms.RadioButton()
        Me.BtnMail = New System.Windows.Forms.Button()
        Me.BtnAbbrechen = New System.Windows.Forms.Button()
        Me.ChkMailDienstAbfragen = New System.Windows.Forms.CheckBox()
        Me.TxtEmpfaenger = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblSMTPPort = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChkSSL = New System.Windows.Forms.CheckBox()
        Me.TxtSMTPPort = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(301, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Die folgende eMail soll versendet werden:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 49)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Absender"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 148)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "SMTP-Server"
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Location = New System.Drawing.Point(9, 192)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Betreff"
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Location = New System.Drawing.Point(9, 242)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Inhalt"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 448)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(350, 20)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Welchen eMail-Dienst möchten Sie verwenden ?"
        '
        'RbInhalt
        '
        Me.RbInhalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RbInhalt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RbInhalt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbInhalt.ForeColor = System.Drawing.Color.Yellow
        Me.RbInhalt.Location = New System.Drawing.Point(184, 242)
        Me.RbInhalt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RbInhalt.Name = "RbInhalt"
        Me.RbInhalt.Size = New System.Drawing.Size(680, 199)
        Me.RbInhalt.TabIndex = 6
        Me.RbInhalt.Text = ""
        '
        'TxtAbsender
        '
        Me.TxtAbsender.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAbsender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAbsender.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAbsender.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbsender.Location = New System.Drawing.Point(184, 45)
        Me.TxtAbsender.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtAbsender.Name = "TxtAbsender"
        Me.TxtAbsender.Size = New System.Drawing.Size(682, 35)
        Me.TxtAbsender.TabIndex = 7
        '
        'TxtSMTPServer
        '
        Me.TxtSMTPServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtSMTPServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSMTPServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSMTPServer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSMTPServer.Location = New System.Drawing.Point(184, 143)
        Me.TxtSMTPServer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtSMTPServer.Name = "TxtSMTPServer"
        Me.TxtSMTPServer.Size = New System.Drawing.Size(420, 35)
        Me.TxtSMTPServer.TabIndex = 8
        '
        'TxtBetreff
        '
        Me.TxtBetreff.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBetreff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBetreff.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBetreff.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBetreff.Location = New System.Drawing.Point(184, 192)
        Me.TxtBetreff.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtBetreff.Name = "TxtBetreff"
        Me.TxtBetreff.Size = New System.Drawing.Size(682, 35)
        Me.TxtBetreff.TabIndex = 9
        '
        'RbOutlook
        '
        Me.RbOutlook.AutoSize = True
        Me.RbOutlook.BackColor = System.Drawing.Color.Transparent
        Me.RbOutlook.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbOutlook.Location = New System.Drawing.Point(16, 485)
        Me.RbOutlook.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RbOutlook.Name = "RbOutlook"
        Me.RbOutlook.Size = New System.Drawing.Size(461, 33)
        Me.RbOutlook.TabIndex = 10
        Me.RbOutlook.TabStop = True
        Me.RbOutlook.Text = "Microsoft Outlook 2000/2002/2003/2007"
        Me.RbOutlook.UseVisualStyleBackColor = False
        '
        'RbOutlookExpress
        '
        Me.RbOutlookExpress.AutoSize = True
        Me.RbOutlookExpress.BackColor = System.Drawing.Color.Transparent
        Me.RbOutlookExpress.Enabled = False
        Me.RbOutlookExpress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbOutlookExpress.Location = New System.Drawing.Point(16, 520)
        Me.RbOutlookExpress.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RbOutlookExpress.Name = "RbOutlookExpress"
        Me.RbOutlookExpress.Size = New System.Drawing.Size(431, 33)
        Me.RbOutlookExpress.TabIndex = 11
        Me.RbOutlookExpress.TabStop = True
        Me.RbOutlookExpress.Text = "Microsoft Outlook Express/Vista-Mail"
        Me.RbOutlookExpress.UseVisualStyleBackColor = False
        Me.RbOutlookExpress.Visible = False
        '
        'RbSMTP
        '
        Me.RbSMTP.BackColor = System.Drawing.Color.Transparent
        Me.RbSMTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbSMTP.Location = New System.Drawing.Point(16, 555)
        Me.RbSMTP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RbSMTP.Name = "RbSMTP"
        Me.RbSMTP.Size = New System.Drawing.Size(614, 72)
        Me.RbSMTP.TabIndex = 12
        Me.RbSMTP.TabStop = True
        Me.RbSMTP.Text = "Versand über SMTP-Server (SMTP-Server muß bekannt und angegeben werden)"
        Me.RbSMTP.UseVisualStyleBackColor = False
        '
        'BtnMail
        '
        Me.BtnMail.BackColor = System.Drawing.Color.Transparent
        Me.BtnMail.Enabled = False
        Me.BtnMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnMail.Image = My.Resources.Resources.btnMail48
        Me.BtnMail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnMail.Location = New System.Drawing.Point(520, 668)
        Me.BtnMail.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnMail.Name = "BtnMail"
        Me.BtnMail.Size = New System.Drawing.Size(184, 74)
        Me.BtnMail.TabIndex = 24
        Me.BtnMail.Text = "Auftrag mailen"
        Me.BtnMail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnMail.UseVisualStyleBackColor = False
        '
        'BtnAbbrechen
        '
        Me.BtnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAbbrechen.ForeColor = System.Drawing.Color.White
        Me.BtnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.BtnAbbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAbbrechen.Location = New System.Drawing.Point(712, 668)
        Me.BtnAbbrechen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BtnAbbrechen.Name = "BtnAbbrechen"
        Me.BtnAbbrechen.Size = New System.Drawing.Size(156, 74)
        Me.BtnAbbrechen.Text = "Abbrechen"
        Me.BtnAbbrechen.TabIndex = 23
        Me.BtnAbbrechen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAbbrechen.UseVisualStyleBackColor = False
        '
        'ChkMailDienstAbfragen
        '
        Me.ChkMailDienstAbfragen.AutoSize = True
        Me.ChkMailDienstAbfragen.BackColor = System.Drawing.Color.Transparent
        Me.ChkMailDienstAbfragen.Checked = True
        Me.ChkMailDienstAbfragen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkMailDienstAbfragen.Location = New System.Drawing.Point(183, 703)
        Me.ChkMailDienstAbfragen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ChkMailDienstAbfragen.Name = "ChkMailDienstAbfragen"
        Me.ChkMailDienstAbfragen.Size = New System.Drawing.Size(229, 24)
        Me.ChkMailDienstAbfragen.TabIndex = 25
        Me.ChkMailDienstAbfragen.Text = "Mail-Dienst immer abfragen"
        Me.ChkMailDienstAbfragen.UseVisualStyleBackColor = False
        '
        'TxtEmpfaenger
        '
        Me.TxtEmpfaenger.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEmpfaenger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEmpfaenger.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmpfaenger.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEmpfaenger.Location = New System.Drawing.Point(184, 94)
        Me.TxtEmpfaenger.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtEmpfaenger.Name = "TxtEmpfaenger"
        Me.TxtEmpfaenger.Size = New System.Drawing.Size(682, 35)
        Me.TxtEmpfaenger.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 98)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Empfänger"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(519, 491)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(334, 29)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Outlook muß gestartet sein!"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(40, 632)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(638, 29)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Eine korrekte Absender-eMail-Adresse wird auch benötigt."
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.ChkSSL)
        Me.Panel1.Controls.Add(Me.TxtSMTPPort)
        Me.Panel1.Controls.Add(Me.LblSMTPPort)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtEmpfaenger)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.ChkMailDienstAbfragen)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.BtnMail)
        Me.Panel1.Controls.Add(Me.RbInhalt)
        Me.Panel1.Controls.Add(Me.BtnAbbrechen)
        Me.Panel1.Controls.Add(Me.TxtAbsender)
        Me.Panel1.Controls.Add(Me.RbSMTP)
        Me.Panel1.Controls.Add(Me.TxtSMTPServer)
        Me.Panel1.Controls.Add(Me.RbOutlookExpress)
        Me.Panel1.Controls.Add(Me.TxtBetreff)
        Me.Panel1.Controls.Add(Me.RbOutlook)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(888, 759)
        Me.Panel1.TabIndex = 30
        '
        'LblSMTPPort
        '
        Me.LblSMTPPort.AutoSize = True
        Me.LblSMTPPort.Location = New System.Drawing.Point(628, 148)
        Me.LblSMTPPort.Name = "LblSMTPPort"
        Me.LblSMTPPort.Size = New System.Drawing.Size(38, 20)
        Me.LblSMTPPort.Text = "Port"
        '
        'ChkSSL
        '
        Me.ChkSSL.AutoSize = True
        Me.ChkSSL.Location = New System.Drawing.Point(787, 147)
        Me.ChkSSL.Name = "ChkSSL"
        Me.ChkSSL.Size = New System.Drawing.Size(66, 24)
        Me.ChkSSL.TabIndex = 33
        Me.ChkSSL.Text = "SSL"
        Me.ChkSSL.UseVisualStyleBackColor = True
        '
        'TxtSMTPPort
        '
        Me.TxtSMTPPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtSMTPPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSMTPPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSMTPPort.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSMTPPort.Location = New System.Drawing.Point(678, 143)
        Me.TxtSMTPPort.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtSMTPPort.Name = "TxtSMTPPort"
        Me.TxtSMTPPort.Size = New System.Drawing.Size(92, 35)
        Me.TxtSMTPPort.TabIndex = 32
        '
        'Mail_Versand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(882, 754)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Mail_Versand"
        Me.Text = "eMail versenden"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RbInhalt As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtAbsender As System.Windows.Forms.TextBox
    Friend WithEvents TxtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents TxtBetreff As System.Windows.Forms.TextBox
    Friend WithEvents RbOutlook As System.Windows.Forms.RadioButton
    Friend WithEvents RbOutlookExpress As System.Windows.Forms.RadioButton
    Friend WithEvents RbSMTP As System.Windows.Forms.RadioButton
    Friend WithEvents BtnMail As System.Windows.Forms.Button
    Friend WithEvents BtnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ChkMailDienstAbfragen As System.Windows.Forms.CheckBox
    Friend WithEvents TxtEmpfaenger As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents LblSMTPPort As System.Windows.Forms.Label
    Friend WithEvents ChkSSL As System.Windows.Forms.CheckBox
End Class
