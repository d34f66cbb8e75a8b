<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Votum_melden_Form
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Votum_melden_Form))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnU = New System.Windows.Forms.Button()
        Me.BtnL = New System.Windows.Forms.Button()
        Me.BtnK = New System.Windows.Forms.Button()
        Me.BtnH2 = New System.Windows.Forms.Button()
        Me.BtnB = New System.Windows.Forms.Button()
        Me.BtnH1 = New System.Windows.Forms.Button()
        Me.txtAktie = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DTPickerGueltig = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtISIN = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtVotum = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtInstitut = New System.Windows.Forms.TextBox()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.btnLoeschen = New System.Windows.Forms.Button()
        Me.btnTop = New System.Windows.Forms.Button()
        Me.btnSendenOnline = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.txtWKN = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DTPickerStand = New System.Windows.Forms.DateTimePicker()
        Me.txtInfos = New System.Windows.Forms.TextBox()
        Me.RtbInhalt = New System.Windows.Forms.RichTextBox()
        Me.webBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.BtnU)
        Me.Panel1.Controls.Add(Me.BtnL)
        Me.Panel1.Controls.Add(Me.BtnK)
        Me.Panel1.Controls.Add(Me.BtnH2)
        Me.Panel1.Controls.Add(Me.BtnB)
        Me.Panel1.Controls.Add(Me.BtnH1)
        Me.Panel1.Controls.Add(Me.txtAktie)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.DTPickerGueltig)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtISIN)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtVotum)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtInstitut)
        Me.Panel1.Controls.Add(Me.btnSpeichern)
        Me.Panel1.Controls.Add(Me.btnLoeschen)
        Me.Panel1.Controls.Add(Me.btnTop)
        Me.Panel1.Controls.Add(Me.btnSendenOnline)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.txtWKN)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.DTPickerStand)
        Me.Panel1.Controls.Add(Me.txtInfos)
        Me.Panel1.Controls.Add(Me.RtbInhalt)
        Me.Panel1.Controls.Add(Me.webBrowser1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'BtnU
        '
        resources.ApplyResources(Me.BtnU, "BtnU")
        Me.BtnU.BackColor = System.Drawing.Color.Transparent
        Me.BtnU.Name = "BtnU"
        Me.HelpProvider1.SetShowHelp(Me.BtnU, CType(resources.GetObject("BtnU.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnU, resources.GetString("BtnU.ToolTip"))
        Me.BtnU.UseVisualStyleBackColor = False
        '
        'BtnL
        '
        resources.ApplyResources(Me.BtnL, "BtnL")
        Me.BtnL.BackColor = System.Drawing.Color.Transparent
        Me.BtnL.Name = "BtnL"
        Me.HelpProvider1.SetShowHelp(Me.BtnL, CType(resources.GetObject("BtnL.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnL, resources.GetString("BtnL.ToolTip"))
        Me.BtnL.UseVisualStyleBackColor = False
        '
        'BtnK
        '
        resources.ApplyResources(Me.BtnK, "BtnK")
        Me.BtnK.BackColor = System.Drawing.Color.Transparent
        Me.BtnK.Name = "BtnK"
        Me.HelpProvider1.SetShowHelp(Me.BtnK, CType(resources.GetObject("BtnK.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnK, resources.GetString("BtnK.ToolTip"))
        Me.BtnK.UseVisualStyleBackColor = False
        '
        'BtnH2
        '
        resources.ApplyResources(Me.BtnH2, "BtnH2")
        Me.BtnH2.BackColor = System.Drawing.Color.Transparent
        Me.BtnH2.Name = "BtnH2"
        Me.HelpProvider1.SetShowHelp(Me.BtnH2, CType(resources.GetObject("BtnH2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnH2, resources.GetString("BtnH2.ToolTip"))
        Me.BtnH2.UseVisualStyleBackColor = False
        '
        'BtnB
        '
        resources.ApplyResources(Me.BtnB, "BtnB")
        Me.BtnB.BackColor = System.Drawing.Color.Transparent
        Me.BtnB.Name = "BtnB"
        Me.HelpProvider1.SetShowHelp(Me.BtnB, CType(resources.GetObject("BtnB.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnB, resources.GetString("BtnB.ToolTip"))
        Me.BtnB.UseVisualStyleBackColor = False
        '
        'BtnH1
        '
        resources.ApplyResources(Me.BtnH1, "BtnH1")
        Me.BtnH1.BackColor = System.Drawing.Color.Transparent
        Me.BtnH1.Name = "BtnH1"
        Me.HelpProvider1.SetShowHelp(Me.BtnH1, CType(resources.GetObject("BtnH1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnH1, resources.GetString("BtnH1.ToolTip"))
        Me.BtnH1.UseVisualStyleBackColor = False
        '
        'txtAktie
        '
        Me.txtAktie.BackColor = System.Drawing.Color.Transparent
        Me.txtAktie.ForeColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.txtAktie, "txtAktie")
        Me.txtAktie.Name = "txtAktie"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Khaki
        Me.Label9.Name = "Label9"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Khaki
        Me.Label7.Name = "Label7"
        '
        'DTPickerGueltig
        '
        resources.ApplyResources(Me.DTPickerGueltig, "DTPickerGueltig")
        Me.DTPickerGueltig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickerGueltig.Name = "DTPickerGueltig"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Khaki
        Me.Label6.Name = "Label6"
        '
        'txtISIN
        '
        resources.ApplyResources(Me.txtISIN, "txtISIN")
        Me.txtISIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtISIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtISIN.Name = "txtISIN"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Khaki
        Me.Label8.Name = "Label8"
        '
        'txtVotum
        '
        resources.ApplyResources(Me.txtVotum, "txtVotum")
        Me.txtVotum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVotum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVotum.Name = "txtVotum"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Khaki
        Me.Label5.Name = "Label5"
        '
        'txtInstitut
        '
        resources.ApplyResources(Me.txtInstitut, "txtInstitut")
        Me.txtInstitut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtInstitut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInstitut.Name = "txtInstitut"
        '
        'btnSpeichern
        '
        resources.ApplyResources(Me.btnSpeichern, "btnSpeichern")
        Me.btnSpeichern.BackColor = System.Drawing.Color.Transparent
        Me.btnSpeichern.Image = My.Resources.Resources.Vista_Diskette
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.UseVisualStyleBackColor = False
        '
        'btnLoeschen
        '
        resources.ApplyResources(Me.btnLoeschen, "btnLoeschen")
        Me.btnLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnLoeschen.Image = My.Resources.Resources._16Undo
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.btnLoeschen.UseVisualStyleBackColor = False
        '
        'btnTop
        '
        resources.ApplyResources(Me.btnTop, "btnTop")
        Me.btnTop.BackColor = System.Drawing.Color.Transparent
        Me.btnTop.Image = My.Resources.Resources.i_nadel
        Me.btnTop.Name = "btnTop"
        Me.btnTop.UseVisualStyleBackColor = False
        '
        'btnSendenOnline
        '
        resources.ApplyResources(Me.btnSendenOnline, "btnSendenOnline")
        Me.btnSendenOnline.BackColor = System.Drawing.Color.Transparent
        Me.btnSendenOnline.Image = My.Resources.Resources.btnInternet
        Me.btnSendenOnline.Name = "btnSendenOnline"
        Me.btnSendenOnline.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Khaki
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Khaki
        Me.Label3.Name = "Label3"
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Khaki
        Me.Label4.Name = "Label4"
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        '
        'txtWKN
        '
        resources.ApplyResources(Me.txtWKN, "txtWKN")
        Me.txtWKN.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtWKN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWKN.Name = "txtWKN"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Orange
        Me.Label11.Name = "Label11"
        '
        'DTPickerStand
        '
        resources.ApplyResources(Me.DTPickerStand, "DTPickerStand")
        Me.DTPickerStand.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickerStand.Name = "DTPickerStand"
        '
        'txtInfos
        '
        resources.ApplyResources(Me.txtInfos, "txtInfos")
        Me.txtInfos.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtInfos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInfos.ForeColor = System.Drawing.Color.Yellow
        Me.txtInfos.Name = "txtInfos"
        '
        'RtbInhalt
        '
        Me.RtbInhalt.AcceptsTab = True
        resources.ApplyResources(Me.RtbInhalt, "RtbInhalt")
        Me.RtbInhalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RtbInhalt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RtbInhalt.EnableAutoDragDrop = True
        Me.RtbInhalt.ForeColor = System.Drawing.Color.Yellow
        Me.RtbInhalt.Name = "RtbInhalt"
        Me.HelpProvider1.SetShowHelp(Me.RtbInhalt, CType(resources.GetObject("RtbInhalt.ShowHelp"), Boolean))
        '
        'webBrowser1
        '
        resources.ApplyResources(Me.webBrowser1, "webBrowser1")
        Me.webBrowser1.Name = "webBrowser1"
        Me.HelpProvider1.SetShowHelp(Me.webBrowser1, CType(resources.GetObject("webBrowser1.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Votum_melden_Form
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Votum_melden_Form"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtAktie As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents DTPickerGueltig As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents txtISIN As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtVotum As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtInstitut As TextBox
    Friend WithEvents btnSpeichern As Button
    Friend WithEvents btnLoeschen As Button
    Friend WithEvents btnTop As Button
    Friend WithEvents btnSendenOnline As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents lblTitel As Label
    Friend WithEvents txtWKN As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents DTPickerStand As DateTimePicker
    Friend WithEvents txtInfos As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents webBrowser1 As WebBrowser
    Friend WithEvents BtnU As Button
    Friend WithEvents BtnL As Button
    Friend WithEvents BtnK As Button
    Friend WithEvents BtnH2 As Button
    Friend WithEvents BtnB As Button
    Friend WithEvents BtnH1 As Button
    Friend WithEvents RtbInhalt As RichTextBox
End Class
