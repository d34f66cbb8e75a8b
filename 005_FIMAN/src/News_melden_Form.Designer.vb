<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class News_melden_Form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(News_melden_Form))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker()
        Me.txtKennung = New System.Windows.Forms.TextBox()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnMailen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSendenOnline = New System.Windows.Forms.Button()
        Me.btnTop = New System.Windows.Forms.Button()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.BtnH1 = New System.Windows.Forms.Button()
        Me.BtnB = New System.Windows.Forms.Button()
        Me.BtnH2 = New System.Windows.Forms.Button()
        Me.BtnK = New System.Windows.Forms.Button()
        Me.BtnL = New System.Windows.Forms.Button()
        Me.BtnVorschau = New System.Windows.Forms.Button()
        Me.BtnU = New System.Windows.Forms.Button()
        Me.txtInhalt = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnLoeschen = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTitel = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQuelle = New System.Windows.Forms.TextBox()
        Me.RtbInhalt = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.WBVoransicht = New System.Windows.Forms.WebBrowser()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.LightBlue
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Khaki
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Khaki
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Khaki
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Orange
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'DTPicker1
        '
        resources.ApplyResources(Me.DTPicker1, "DTPicker1")
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker1.Name = "DTPicker1"
        Me.HelpProvider1.SetShowHelp(Me.DTPicker1, CType(resources.GetObject("DTPicker1.ShowHelp"), Boolean))
        '
        'txtKennung
        '
        resources.ApplyResources(Me.txtKennung, "txtKennung")
        Me.txtKennung.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKennung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKennung.Name = "txtKennung"
        Me.HelpProvider1.SetShowHelp(Me.txtKennung, CType(resources.GetObject("txtKennung.ShowHelp"), Boolean))
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnAbbrechen, resources.GetString("btnAbbrechen.ToolTip"))
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'btnMailen
        '
        resources.ApplyResources(Me.btnMailen, "btnMailen")
        Me.btnMailen.BackColor = System.Drawing.Color.Transparent
        Me.btnMailen.Image = My.Resources.Resources.btnMail48
        Me.btnMailen.Name = "btnMailen"
        Me.HelpProvider1.SetShowHelp(Me.btnMailen, CType(resources.GetObject("btnMailen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnMailen, resources.GetString("btnMailen.ToolTip"))
        Me.btnMailen.UseVisualStyleBackColor = False
        '
        'btnSendenOnline
        '
        resources.ApplyResources(Me.btnSendenOnline, "btnSendenOnline")
        Me.btnSendenOnline.BackColor = System.Drawing.Color.Transparent
        Me.btnSendenOnline.Image = My.Resources.Resources.btnInternet
        Me.btnSendenOnline.Name = "btnSendenOnline"
        Me.HelpProvider1.SetShowHelp(Me.btnSendenOnline, CType(resources.GetObject("btnSendenOnline.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnSendenOnline, resources.GetString("btnSendenOnline.ToolTip"))
        Me.btnSendenOnline.UseVisualStyleBackColor = False
        '
        'btnTop
        '
        resources.ApplyResources(Me.btnTop, "btnTop")
        Me.btnTop.BackColor = System.Drawing.Color.Transparent
        Me.btnTop.Image = My.Resources.Resources.i_nadel
        Me.btnTop.Name = "btnTop"
        Me.HelpProvider1.SetShowHelp(Me.btnTop, CType(resources.GetObject("btnTop.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnTop, resources.GetString("btnTop.ToolTip"))
        Me.btnTop.UseVisualStyleBackColor = False
        '
        'btnSpeichern
        '
        resources.ApplyResources(Me.btnSpeichern, "btnSpeichern")
        Me.btnSpeichern.BackColor = System.Drawing.Color.Transparent
        Me.btnSpeichern.Image = My.Resources.Resources.Vista_Diskette
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.HelpProvider1.SetShowHelp(Me.btnSpeichern, CType(resources.GetObject("btnSpeichern.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnSpeichern, resources.GetString("btnSpeichern.ToolTip"))
        Me.btnSpeichern.UseVisualStyleBackColor = False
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
        'BtnB
        '
        resources.ApplyResources(Me.BtnB, "BtnB")
        Me.BtnB.BackColor = System.Drawing.Color.Transparent
        Me.BtnB.Name = "BtnB"
        Me.HelpProvider1.SetShowHelp(Me.BtnB, CType(resources.GetObject("BtnB.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnB, resources.GetString("BtnB.ToolTip"))
        Me.BtnB.UseVisualStyleBackColor = False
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
        'BtnK
        '
        resources.ApplyResources(Me.BtnK, "BtnK")
        Me.BtnK.BackColor = System.Drawing.Color.Transparent
        Me.BtnK.Name = "BtnK"
        Me.HelpProvider1.SetShowHelp(Me.BtnK, CType(resources.GetObject("BtnK.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnK, resources.GetString("BtnK.ToolTip"))
        Me.BtnK.UseVisualStyleBackColor = False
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
        'BtnVorschau
        '
        resources.ApplyResources(Me.BtnVorschau, "BtnVorschau")
        Me.BtnVorschau.BackColor = System.Drawing.Color.Transparent
        Me.BtnVorschau.Image = My.Resources.Resources.iaAnalysis
        Me.BtnVorschau.Name = "BtnVorschau"
        Me.HelpProvider1.SetShowHelp(Me.BtnVorschau, CType(resources.GetObject("BtnVorschau.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnVorschau, resources.GetString("BtnVorschau.ToolTip"))
        Me.BtnVorschau.UseVisualStyleBackColor = False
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
        'txtInhalt
        '
        resources.ApplyResources(Me.txtInhalt, "txtInhalt")
        Me.txtInhalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtInhalt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInhalt.ForeColor = System.Drawing.Color.Yellow
        Me.txtInhalt.Name = "txtInhalt"
        Me.HelpProvider1.SetShowHelp(Me.txtInhalt, CType(resources.GetObject("txtInhalt.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'btnLoeschen
        '
        resources.ApplyResources(Me.btnLoeschen, "btnLoeschen")
        Me.btnLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnLoeschen.Image = My.Resources.Resources._16Undo
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnLoeschen, CType(resources.GetObject("btnLoeschen.ShowHelp"), Boolean))
        Me.btnLoeschen.UseVisualStyleBackColor = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Khaki
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'txtTitel
        '
        resources.ApplyResources(Me.txtTitel, "txtTitel")
        Me.txtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel.Name = "txtTitel"
        Me.HelpProvider1.SetShowHelp(Me.txtTitel, CType(resources.GetObject("txtTitel.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Khaki
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'txtQuelle
        '
        resources.ApplyResources(Me.txtQuelle, "txtQuelle")
        Me.txtQuelle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQuelle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuelle.Name = "txtQuelle"
        Me.HelpProvider1.SetShowHelp(Me.txtQuelle, CType(resources.GetObject("txtQuelle.ShowHelp"), Boolean))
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.BtnU)
        Me.Panel1.Controls.Add(Me.BtnVorschau)
        Me.Panel1.Controls.Add(Me.BtnL)
        Me.Panel1.Controls.Add(Me.BtnK)
        Me.Panel1.Controls.Add(Me.BtnH2)
        Me.Panel1.Controls.Add(Me.BtnB)
        Me.Panel1.Controls.Add(Me.BtnH1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtQuelle)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtTitel)
        Me.Panel1.Controls.Add(Me.btnSpeichern)
        Me.Panel1.Controls.Add(Me.btnLoeschen)
        Me.Panel1.Controls.Add(Me.btnTop)
        Me.Panel1.Controls.Add(Me.btnSendenOnline)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnMailen)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.txtKennung)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.DTPicker1)
        Me.Panel1.Controls.Add(Me.RtbInhalt)
        Me.Panel1.Controls.Add(Me.txtInhalt)
        Me.Panel1.Controls.Add(Me.WBVoransicht)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'WBVoransicht
        '
        resources.ApplyResources(Me.WBVoransicht, "WBVoransicht")
        Me.WBVoransicht.Name = "WBVoransicht"
        '
        'News_melden_Form
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CancelButton = Me.btnAbbrechen
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "News_melden_Form"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblTitel As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents DTPicker1 As DateTimePicker
    Friend WithEvents txtKennung As TextBox
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents btnMailen As Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtInhalt As TextBox
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnSendenOnline As Button
    Friend WithEvents WBVoransicht As WebBrowser
    Friend WithEvents btnTop As Button
    Friend WithEvents btnLoeschen As Button
    Friend WithEvents btnSpeichern As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents txtQuelle As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtTitel As TextBox
    Friend WithEvents BtnH1 As Button
    Friend WithEvents BtnK As Button
    Friend WithEvents BtnH2 As Button
    Friend WithEvents BtnB As Button
    Friend WithEvents RtbInhalt As RichTextBox
    Friend WithEvents BtnL As Button
    Friend WithEvents BtnVorschau As Button
    Friend WithEvents BtnU As Button
End Class
