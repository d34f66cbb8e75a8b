<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Export_Dateien_Assistent
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Export_Dateien_Assistent))
        Me.panEnde = New System.Windows.Forms.Panel()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.btnSchliessen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panAuswahl = New System.Windows.Forms.Panel()
        Me.btnPfadauswahl = New System.Windows.Forms.Button()
        Me.txtPfad = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.btnWeiter = New System.Windows.Forms.Button()
        Me.btnZurueck = New System.Windows.Forms.Button()
        Me.SSCheck11 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkWirtschaftsdatenbank = New System.Windows.Forms.CheckBox()
        Me.chkKreditoren = New System.Windows.Forms.CheckBox()
        Me.chkDepitoren = New System.Windows.Forms.CheckBox()
        Me.chkFondsdepot = New System.Windows.Forms.CheckBox()
        Me.chkAktiendepot = New System.Windows.Forms.CheckBox()
        Me.chkAktienkurse = New System.Windows.Forms.CheckBox()
        Me.chkMonatsabschluss = New System.Windows.Forms.CheckBox()
        Me.chkAktienStammdaten = New System.Windows.Forms.CheckBox()
        Me.chkJournal = New System.Windows.Forms.CheckBox()
        Me.chkKontenplan = New System.Windows.Forms.CheckBox()
        Me.chkSaldenliste = New System.Windows.Forms.CheckBox()
        Me.panStatus = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panEnde.SuspendLayout()
        Me.panAuswahl.SuspendLayout()
        Me.panStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'panEnde
        '
        resources.ApplyResources(Me.panEnde, "panEnde")
        Me.panEnde.BackColor = System.Drawing.Color.Transparent
        Me.panEnde.Controls.Add(Me.Command1)
        Me.panEnde.Controls.Add(Me.btnSchliessen)
        Me.panEnde.Controls.Add(Me.Label1)
        Me.panEnde.ForeColor = System.Drawing.Color.White
        Me.panEnde.Name = "panEnde"
        '
        'Command1
        '
        resources.ApplyResources(Me.Command1, "Command1")
        Me.Command1.BackColor = System.Drawing.Color.Transparent
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = My.Resources.Resources.Vista_rechts
        Me.Command1.Name = "Command1"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'btnSchliessen
        '
        resources.ApplyResources(Me.btnSchliessen, "btnSchliessen")
        Me.btnSchliessen.BackColor = System.Drawing.Color.Transparent
        Me.btnSchliessen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSchliessen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnSchliessen.Name = "btnSchliessen"
        Me.btnSchliessen.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'panAuswahl
        '
        resources.ApplyResources(Me.panAuswahl, "panAuswahl")
        Me.panAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.panAuswahl.Controls.Add(Me.btnPfadauswahl)
        Me.panAuswahl.Controls.Add(Me.txtPfad)
        Me.panAuswahl.Controls.Add(Me.Label3)
        Me.panAuswahl.Controls.Add(Me.Label17)
        Me.panAuswahl.Controls.Add(Me.Label16)
        Me.panAuswahl.Controls.Add(Me.Command8)
        Me.panAuswahl.Controls.Add(Me.Command7)
        Me.panAuswahl.Controls.Add(Me.Text2)
        Me.panAuswahl.Controls.Add(Me.Text3)
        Me.panAuswahl.Controls.Add(Me.btnWeiter)
        Me.panAuswahl.Controls.Add(Me.btnZurueck)
        Me.panAuswahl.Controls.Add(Me.SSCheck11)
        Me.panAuswahl.Controls.Add(Me.Label2)
        Me.panAuswahl.Controls.Add(Me.chkWirtschaftsdatenbank)
        Me.panAuswahl.Controls.Add(Me.chkKreditoren)
        Me.panAuswahl.Controls.Add(Me.chkDepitoren)
        Me.panAuswahl.Controls.Add(Me.chkFondsdepot)
        Me.panAuswahl.Controls.Add(Me.chkAktiendepot)
        Me.panAuswahl.Controls.Add(Me.chkAktienkurse)
        Me.panAuswahl.Controls.Add(Me.chkMonatsabschluss)
        Me.panAuswahl.Controls.Add(Me.chkAktienStammdaten)
        Me.panAuswahl.Controls.Add(Me.chkJournal)
        Me.panAuswahl.Controls.Add(Me.chkKontenplan)
        Me.panAuswahl.Controls.Add(Me.chkSaldenliste)
        Me.panAuswahl.Name = "panAuswahl"
        '
        'btnPfadauswahl
        '
        Me.btnPfadauswahl.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnPfadauswahl, "btnPfadauswahl")
        Me.btnPfadauswahl.Name = "btnPfadauswahl"
        Me.btnPfadauswahl.UseVisualStyleBackColor = False
        '
        'txtPfad
        '
        Me.txtPfad.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPfad, "txtPfad")
        Me.txtPfad.ForeColor = System.Drawing.Color.Yellow
        Me.txtPfad.Name = "txtPfad"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Command8, "Command8")
        Me.Command8.Name = "Command8"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Command7, "Command7")
        Me.Command7.Name = "Command7"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text2, "Text2")
        Me.Text2.ForeColor = System.Drawing.Color.Yellow
        Me.Text2.Name = "Text2"
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text3, "Text3")
        Me.Text3.ForeColor = System.Drawing.Color.Yellow
        Me.Text3.Name = "Text3"
        '
        'btnWeiter
        '
        resources.ApplyResources(Me.btnWeiter, "btnWeiter")
        Me.btnWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiter.Name = "btnWeiter"
        Me.btnWeiter.UseVisualStyleBackColor = False
        '
        'btnZurueck
        '
        resources.ApplyResources(Me.btnZurueck, "btnZurueck")
        Me.btnZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnZurueck.Name = "btnZurueck"
        Me.btnZurueck.UseVisualStyleBackColor = False
        '
        'SSCheck11
        '
        resources.ApplyResources(Me.SSCheck11, "SSCheck11")
        Me.SSCheck11.BackColor = System.Drawing.Color.Transparent
        Me.SSCheck11.ForeColor = System.Drawing.Color.White
        Me.SSCheck11.Name = "SSCheck11"
        Me.SSCheck11.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'chkWirtschaftsdatenbank
        '
        resources.ApplyResources(Me.chkWirtschaftsdatenbank, "chkWirtschaftsdatenbank")
        Me.chkWirtschaftsdatenbank.BackColor = System.Drawing.Color.Transparent
        Me.chkWirtschaftsdatenbank.ForeColor = System.Drawing.Color.White
        Me.chkWirtschaftsdatenbank.Name = "chkWirtschaftsdatenbank"
        Me.chkWirtschaftsdatenbank.UseVisualStyleBackColor = False
        '
        'chkKreditoren
        '
        resources.ApplyResources(Me.chkKreditoren, "chkKreditoren")
        Me.chkKreditoren.BackColor = System.Drawing.Color.Transparent
        Me.chkKreditoren.ForeColor = System.Drawing.Color.White
        Me.chkKreditoren.Name = "chkKreditoren"
        Me.chkKreditoren.UseVisualStyleBackColor = False
        '
        'chkDepitoren
        '
        resources.ApplyResources(Me.chkDepitoren, "chkDepitoren")
        Me.chkDepitoren.BackColor = System.Drawing.Color.Transparent
        Me.chkDepitoren.ForeColor = System.Drawing.Color.White
        Me.chkDepitoren.Name = "chkDepitoren"
        Me.chkDepitoren.UseVisualStyleBackColor = False
        '
        'chkFondsdepot
        '
        resources.ApplyResources(Me.chkFondsdepot, "chkFondsdepot")
        Me.chkFondsdepot.BackColor = System.Drawing.Color.Transparent
        Me.chkFondsdepot.ForeColor = System.Drawing.Color.White
        Me.chkFondsdepot.Name = "chkFondsdepot"
        Me.chkFondsdepot.UseVisualStyleBackColor = False
        '
        'chkAktiendepot
        '
        resources.ApplyResources(Me.chkAktiendepot, "chkAktiendepot")
        Me.chkAktiendepot.BackColor = System.Drawing.Color.Transparent
        Me.chkAktiendepot.ForeColor = System.Drawing.Color.White
        Me.chkAktiendepot.Name = "chkAktiendepot"
        Me.chkAktiendepot.UseVisualStyleBackColor = False
        '
        'chkAktienkurse
        '
        resources.ApplyResources(Me.chkAktienkurse, "chkAktienkurse")
        Me.chkAktienkurse.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienkurse.ForeColor = System.Drawing.Color.White
        Me.chkAktienkurse.Name = "chkAktienkurse"
        Me.chkAktienkurse.UseVisualStyleBackColor = False
        '
        'chkMonatsabschluss
        '
        resources.ApplyResources(Me.chkMonatsabschluss, "chkMonatsabschluss")
        Me.chkMonatsabschluss.BackColor = System.Drawing.Color.Transparent
        Me.chkMonatsabschluss.ForeColor = System.Drawing.Color.White
        Me.chkMonatsabschluss.Name = "chkMonatsabschluss"
        Me.chkMonatsabschluss.UseVisualStyleBackColor = False
        '
        'chkAktienStammdaten
        '
        resources.ApplyResources(Me.chkAktienStammdaten, "chkAktienStammdaten")
        Me.chkAktienStammdaten.BackColor = System.Drawing.Color.Transparent
        Me.chkAktienStammdaten.ForeColor = System.Drawing.Color.White
        Me.chkAktienStammdaten.Name = "chkAktienStammdaten"
        Me.chkAktienStammdaten.UseVisualStyleBackColor = False
        '
        'chkJournal
        '
        resources.ApplyResources(Me.chkJournal, "chkJournal")
        Me.chkJournal.BackColor = System.Drawing.Color.Transparent
        Me.chkJournal.ForeColor = System.Drawing.Color.White
        Me.chkJournal.Name = "chkJournal"
        Me.chkJournal.UseVisualStyleBackColor = False
        '
        'chkKontenplan
        '
        resources.ApplyResources(Me.chkKontenplan, "chkKontenplan")
        Me.chkKontenplan.BackColor = System.Drawing.Color.Transparent
        Me.chkKontenplan.ForeColor = System.Drawing.Color.White
        Me.chkKontenplan.Name = "chkKontenplan"
        Me.chkKontenplan.UseVisualStyleBackColor = False
        '
        'chkSaldenliste
        '
        resources.ApplyResources(Me.chkSaldenliste, "chkSaldenliste")
        Me.chkSaldenliste.BackColor = System.Drawing.Color.Transparent
        Me.chkSaldenliste.ForeColor = System.Drawing.Color.White
        Me.chkSaldenliste.Name = "chkSaldenliste"
        Me.chkSaldenliste.UseVisualStyleBackColor = False
        '
        'panStatus
        '
        resources.ApplyResources(Me.panStatus, "panStatus")
        Me.panStatus.BackColor = System.Drawing.Color.Transparent
        Me.panStatus.Controls.Add(Me.Label15)
        Me.panStatus.Controls.Add(Me.Label11)
        Me.panStatus.Controls.Add(Me.ProgressBar1)
        Me.panStatus.Controls.Add(Me.Label14)
        Me.panStatus.Controls.Add(Me.Label13)
        Me.panStatus.Controls.Add(Me.Label12)
        Me.panStatus.Controls.Add(Me.Label10)
        Me.panStatus.Controls.Add(Me.Label9)
        Me.panStatus.Controls.Add(Me.Label8)
        Me.panStatus.Controls.Add(Me.Label7)
        Me.panStatus.Controls.Add(Me.Label6)
        Me.panStatus.Controls.Add(Me.Label5)
        Me.panStatus.Controls.Add(Me.Command5)
        Me.panStatus.Controls.Add(Me.Command6)
        Me.panStatus.Controls.Add(Me.Label4)
        Me.panStatus.Name = "panStatus"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'Command5
        '
        resources.ApplyResources(Me.Command5, "Command5")
        Me.Command5.BackColor = System.Drawing.Color.Transparent
        Me.Command5.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.Command5.Name = "Command5"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command6
        '
        resources.ApplyResources(Me.Command6, "Command6")
        Me.Command6.BackColor = System.Drawing.Color.Transparent
        Me.Command6.Image = My.Resources.Resources.Vista_links
        Me.Command6.Name = "Command6"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Export_Dateien_Assistent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.panEnde)
        Me.Controls.Add(Me.panAuswahl)
        Me.Controls.Add(Me.panStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Export_Dateien_Assistent"
        Me.panEnde.ResumeLayout(False)
        Me.panAuswahl.ResumeLayout(False)
        Me.panAuswahl.PerformLayout()
        Me.panStatus.ResumeLayout(False)
        Me.panStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panEnde As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Command1 As Button
    Friend WithEvents btnSchliessen As Button
    Friend WithEvents panAuswahl As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents chkWirtschaftsdatenbank As CheckBox
    Friend WithEvents chkKreditoren As CheckBox
    Friend WithEvents chkDepitoren As CheckBox
    Friend WithEvents chkFondsdepot As CheckBox
    Friend WithEvents chkAktiendepot As CheckBox
    Friend WithEvents chkAktienkurse As CheckBox
    Friend WithEvents chkMonatsabschluss As CheckBox
    Friend WithEvents chkAktienStammdaten As CheckBox
    Friend WithEvents chkJournal As CheckBox
    Friend WithEvents chkKontenplan As CheckBox
    Friend WithEvents chkSaldenliste As CheckBox
    Friend WithEvents SSCheck11 As CheckBox
    Friend WithEvents btnWeiter As Button
    Friend WithEvents btnZurueck As Button
    Friend WithEvents Command7 As Button
    Friend WithEvents Text2 As TextBox
    Friend WithEvents Text3 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Command8 As Button
    Friend WithEvents txtPfad As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents panStatus As Panel
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Command5 As Button
    Friend WithEvents Command6 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents btnPfadauswahl As Button
End Class
