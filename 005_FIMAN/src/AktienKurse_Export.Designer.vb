<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AktienKurse_Export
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AktienKurse_Export))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.chkAktienArtStatistik = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.chkAktienArtSonstige = New System.Windows.Forms.CheckBox()
        Me.chkAktienArtMuenzen = New System.Windows.Forms.CheckBox()
        Me.chkAktienArtMetalle = New System.Windows.Forms.CheckBox()
        Me.chkAktienArtDevisen = New System.Windows.Forms.CheckBox()
        Me.chkAktienArtAnleihen = New System.Windows.Forms.CheckBox()
        Me.chkAktienArtOptionen = New System.Windows.Forms.CheckBox()
        Me.chkAktienArtFonds = New System.Windows.Forms.CheckBox()
        Me.chkAktienArtAktie = New System.Windows.Forms.CheckBox()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.ListBox1)
        Me.Panel1.Controls.Add(Me.chkAktienArtStatistik)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.chkAktienArtSonstige)
        Me.Panel1.Controls.Add(Me.chkAktienArtMuenzen)
        Me.Panel1.Controls.Add(Me.chkAktienArtMetalle)
        Me.Panel1.Controls.Add(Me.chkAktienArtDevisen)
        Me.Panel1.Controls.Add(Me.chkAktienArtAnleihen)
        Me.Panel1.Controls.Add(Me.chkAktienArtOptionen)
        Me.Panel1.Controls.Add(Me.chkAktienArtFonds)
        Me.Panel1.Controls.Add(Me.chkAktienArtAktie)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Command1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Command2)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Name = "Panel1"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.ForeColor = System.Drawing.Color.Yellow
        Me.TextBox1.Name = "TextBox1"
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button7.Image = Global.FIMAN.My.Resources.Resources._16open
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox1.ForeColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'chkAktienArtStatistik
        '
        resources.ApplyResources(Me.chkAktienArtStatistik, "chkAktienArtStatistik")
        Me.chkAktienArtStatistik.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtStatistik.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtStatistik.Name = "chkAktienArtStatistik"
        Me.chkAktienArtStatistik.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        resources.ApplyResources(Me.CheckBox9, "CheckBox9")
        Me.CheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox9.ForeColor = System.Drawing.Color.White
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Visible = False
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'chkAktienArtSonstige
        '
        resources.ApplyResources(Me.chkAktienArtSonstige, "chkAktienArtSonstige")
        Me.chkAktienArtSonstige.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtSonstige.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtSonstige.Name = "chkAktienArtSonstige"
        Me.chkAktienArtSonstige.UseVisualStyleBackColor = False
        '
        'chkAktienArtMuenzen
        '
        resources.ApplyResources(Me.chkAktienArtMuenzen, "chkAktienArtMuenzen")
        Me.chkAktienArtMuenzen.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtMuenzen.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtMuenzen.Name = "chkAktienArtMuenzen"
        Me.chkAktienArtMuenzen.UseVisualStyleBackColor = False
        '
        'chkAktienArtMetalle
        '
        resources.ApplyResources(Me.chkAktienArtMetalle, "chkAktienArtMetalle")
        Me.chkAktienArtMetalle.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtMetalle.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtMetalle.Name = "chkAktienArtMetalle"
        Me.chkAktienArtMetalle.UseVisualStyleBackColor = False
        '
        'chkAktienArtDevisen
        '
        resources.ApplyResources(Me.chkAktienArtDevisen, "chkAktienArtDevisen")
        Me.chkAktienArtDevisen.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtDevisen.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtDevisen.Name = "chkAktienArtDevisen"
        Me.chkAktienArtDevisen.UseVisualStyleBackColor = False
        '
        'chkAktienArtAnleihen
        '
        resources.ApplyResources(Me.chkAktienArtAnleihen, "chkAktienArtAnleihen")
        Me.chkAktienArtAnleihen.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtAnleihen.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtAnleihen.Name = "chkAktienArtAnleihen"
        Me.chkAktienArtAnleihen.UseVisualStyleBackColor = False
        '
        'chkAktienArtOptionen
        '
        resources.ApplyResources(Me.chkAktienArtOptionen, "chkAktienArtOptionen")
        Me.chkAktienArtOptionen.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtOptionen.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtOptionen.Name = "chkAktienArtOptionen"
        Me.chkAktienArtOptionen.UseVisualStyleBackColor = False
        '
        'chkAktienArtFonds
        '
        resources.ApplyResources(Me.chkAktienArtFonds, "chkAktienArtFonds")
        Me.chkAktienArtFonds.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtFonds.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtFonds.Name = "chkAktienArtFonds"
        Me.chkAktienArtFonds.UseVisualStyleBackColor = False
        '
        'chkAktienArtAktie
        '
        resources.ApplyResources(Me.chkAktienArtAktie, "chkAktienArtAktie")
        Me.chkAktienArtAktie.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienArtAktie.ForeColor = System.Drawing.Color.White
        Me.chkAktienArtAktie.Name = "chkAktienArtAktie"
        Me.chkAktienArtAktie.UseVisualStyleBackColor = False
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'Command1
        '
        resources.ApplyResources(Me.Command1, "Command1")
        Me.Command1.BackColor = System.Drawing.Color.Transparent
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = Global.FIMAN.My.Resources.Resources.Vista_Anlegen2
        Me.Command1.Name = "Command1"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'Command2
        '
        resources.ApplyResources(Me.Command2, "Command2")
        Me.Command2.BackColor = System.Drawing.Color.Transparent
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = Global.FIMAN.My.Resources.Resources.Vista_Abbrechen4
        Me.Command2.Name = "Command2"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        '
        'AktienKurse_Export
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AktienKurse_Export"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTitel As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Command1 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Command2 As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents chkAktienArtMuenzen As CheckBox
    Friend WithEvents chkAktienArtMetalle As CheckBox
    Friend WithEvents chkAktienArtDevisen As CheckBox
    Friend WithEvents chkAktienArtAnleihen As CheckBox
    Friend WithEvents chkAktienArtOptionen As CheckBox
    Friend WithEvents chkAktienArtFonds As CheckBox
    Friend WithEvents chkAktienArtAktie As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents chkAktienArtSonstige As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents chkAktienArtStatistik As CheckBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Button7 As Button
End Class
