<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_Kurse_Import_Neuanlage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Kurse_Import_Neuanlage))
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAktiengesellschaft = New System.Windows.Forms.TextBox()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.txtSplittingfaktor = New System.Windows.Forms.TextBox()
        Me.txtWKN = New System.Windows.Forms.TextBox()
        Me.txtISIN = New System.Windows.Forms.TextBox()
        Me.txtSuchname = New System.Windows.Forms.TextBox()
        Me.txtTicker = New System.Windows.Forms.TextBox()
        Me.txtTicker2 = New System.Windows.Forms.TextBox()
        Me.cboMarktsegment = New System.Windows.Forms.ComboBox()
        Me.cboWertpapierart = New System.Windows.Forms.ComboBox()
        Me.btnAlleUebernehmen = New System.Windows.Forms.Button()
        Me.btnUeberspringen = New System.Windows.Forms.Button()
        Me.btnNeuAnlegen = New System.Windows.Forms.Button()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtAusgabeaufschlag = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtWaehrung = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label2, "Label2")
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'txtAktiengesellschaft
        '
        Me.txtAktiengesellschaft.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAktiengesellschaft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAktiengesellschaft, "txtAktiengesellschaft")
        Me.txtAktiengesellschaft.Name = "txtAktiengesellschaft"
        Me.HelpProvider1.SetShowHelp(Me.txtAktiengesellschaft, CType(resources.GetObject("txtAktiengesellschaft.ShowHelp"), Boolean))
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtInfo, "txtInfo")
        Me.txtInfo.ForeColor = System.Drawing.Color.Yellow
        Me.txtInfo.Name = "txtInfo"
        Me.HelpProvider1.SetShowHelp(Me.txtInfo, CType(resources.GetObject("txtInfo.ShowHelp"), Boolean))
        '
        'txtSplittingfaktor
        '
        Me.txtSplittingfaktor.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtSplittingfaktor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSplittingfaktor, "txtSplittingfaktor")
        Me.txtSplittingfaktor.ForeColor = System.Drawing.Color.Yellow
        Me.txtSplittingfaktor.Name = "txtSplittingfaktor"
        Me.HelpProvider1.SetShowHelp(Me.txtSplittingfaktor, CType(resources.GetObject("txtSplittingfaktor.ShowHelp"), Boolean))
        '
        'txtWKN
        '
        Me.txtWKN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtWKN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtWKN, "txtWKN")
        Me.txtWKN.ForeColor = System.Drawing.Color.Yellow
        Me.txtWKN.Name = "txtWKN"
        Me.HelpProvider1.SetShowHelp(Me.txtWKN, CType(resources.GetObject("txtWKN.ShowHelp"), Boolean))
        '
        'txtISIN
        '
        Me.txtISIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtISIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtISIN, "txtISIN")
        Me.txtISIN.ForeColor = System.Drawing.Color.Yellow
        Me.txtISIN.Name = "txtISIN"
        Me.HelpProvider1.SetShowHelp(Me.txtISIN, CType(resources.GetObject("txtISIN.ShowHelp"), Boolean))
        '
        'txtSuchname
        '
        Me.txtSuchname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtSuchname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSuchname, "txtSuchname")
        Me.txtSuchname.ForeColor = System.Drawing.Color.Yellow
        Me.txtSuchname.Name = "txtSuchname"
        Me.HelpProvider1.SetShowHelp(Me.txtSuchname, CType(resources.GetObject("txtSuchname.ShowHelp"), Boolean))
        '
        'txtTicker
        '
        Me.txtTicker.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTicker.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTicker, "txtTicker")
        Me.txtTicker.ForeColor = System.Drawing.Color.Yellow
        Me.txtTicker.Name = "txtTicker"
        Me.HelpProvider1.SetShowHelp(Me.txtTicker, CType(resources.GetObject("txtTicker.ShowHelp"), Boolean))
        '
        'txtTicker2
        '
        Me.txtTicker2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTicker2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTicker2, "txtTicker2")
        Me.txtTicker2.ForeColor = System.Drawing.Color.Yellow
        Me.txtTicker2.Name = "txtTicker2"
        Me.HelpProvider1.SetShowHelp(Me.txtTicker2, CType(resources.GetObject("txtTicker2.ShowHelp"), Boolean))
        '
        'cboMarktsegment
        '
        Me.cboMarktsegment.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboMarktsegment, "cboMarktsegment")
        Me.cboMarktsegment.ForeColor = System.Drawing.Color.Yellow
        Me.cboMarktsegment.FormattingEnabled = True
        Me.cboMarktsegment.Name = "cboMarktsegment"
        Me.HelpProvider1.SetShowHelp(Me.cboMarktsegment, CType(resources.GetObject("cboMarktsegment.ShowHelp"), Boolean))
        '
        'cboWertpapierart
        '
        Me.cboWertpapierart.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWertpapierart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboWertpapierart, "cboWertpapierart")
        Me.cboWertpapierart.ForeColor = System.Drawing.Color.Yellow
        Me.cboWertpapierart.FormattingEnabled = True
        Me.cboWertpapierart.Name = "cboWertpapierart"
        Me.HelpProvider1.SetShowHelp(Me.cboWertpapierart, CType(resources.GetObject("cboWertpapierart.ShowHelp"), Boolean))
        '
        'btnAlleUebernehmen
        '
        resources.ApplyResources(Me.btnAlleUebernehmen, "btnAlleUebernehmen")
        Me.btnAlleUebernehmen.BackColor = System.Drawing.Color.Transparent
        Me.btnAlleUebernehmen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAlleUebernehmen.Name = "btnAlleUebernehmen"
        Me.HelpProvider1.SetShowHelp(Me.btnAlleUebernehmen, CType(resources.GetObject("btnAlleUebernehmen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnAlleUebernehmen, resources.GetString("btnAlleUebernehmen.ToolTip"))
        Me.btnAlleUebernehmen.UseVisualStyleBackColor = False
        '
        'btnUeberspringen
        '
        resources.ApplyResources(Me.btnUeberspringen, "btnUeberspringen")
        Me.btnUeberspringen.BackColor = System.Drawing.Color.Transparent
        Me.btnUeberspringen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUeberspringen.Image = My.Resources.Vista_ARedo1
        Me.btnUeberspringen.Name = "btnUeberspringen"
        Me.HelpProvider1.SetShowHelp(Me.btnUeberspringen, CType(resources.GetObject("btnUeberspringen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnUeberspringen, resources.GetString("btnUeberspringen.ToolTip"))
        Me.btnUeberspringen.UseVisualStyleBackColor = False
        '
        'btnNeuAnlegen
        '
        resources.ApplyResources(Me.btnNeuAnlegen, "btnNeuAnlegen")
        Me.btnNeuAnlegen.BackColor = System.Drawing.Color.Transparent
        Me.btnNeuAnlegen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNeuAnlegen.Image = My.Resources.Vista_Anlegen2
        Me.btnNeuAnlegen.Name = "btnNeuAnlegen"
        Me.HelpProvider1.SetShowHelp(Me.btnNeuAnlegen, CType(resources.GetObject("btnNeuAnlegen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnNeuAnlegen, resources.GetString("btnNeuAnlegen.ToolTip"))
        Me.btnNeuAnlegen.UseVisualStyleBackColor = False
        '
        'Check1
        '
        resources.ApplyResources(Me.Check1, "Check1")
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.ForeColor = System.Drawing.Color.White
        Me.Check1.Name = "Check1"
        Me.HelpProvider1.SetShowHelp(Me.Check1, CType(resources.GetObject("Check1.ShowHelp"), Boolean))
        Me.Check1.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Neuanlage von Aktien/Fonds"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.txtAusgabeaufschlag)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtWaehrung)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.Check1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnNeuAnlegen)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnUeberspringen)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnAlleUebernehmen)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cboWertpapierart)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cboMarktsegment)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtTicker2)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtTicker)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtSuchname)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtISIN)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtWKN)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtSplittingfaktor)
        Me.Panel1.Controls.Add(Me.txtAktiengesellschaft)
        Me.Panel1.Controls.Add(Me.txtInfo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'txtAusgabeaufschlag
        '
        Me.txtAusgabeaufschlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAusgabeaufschlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAusgabeaufschlag, "txtAusgabeaufschlag")
        Me.txtAusgabeaufschlag.ForeColor = System.Drawing.Color.Yellow
        Me.txtAusgabeaufschlag.Name = "txtAusgabeaufschlag"
        Me.HelpProvider1.SetShowHelp(Me.txtAusgabeaufschlag, CType(resources.GetObject("txtAusgabeaufschlag.ShowHelp"), Boolean))
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'txtWaehrung
        '
        Me.txtWaehrung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtWaehrung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtWaehrung, "txtWaehrung")
        Me.txtWaehrung.ForeColor = System.Drawing.Color.Yellow
        Me.txtWaehrung.Name = "txtWaehrung"
        Me.HelpProvider1.SetShowHelp(Me.txtWaehrung, CType(resources.GetObject("txtWaehrung.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Aktienkurse_Import_Neuanlage
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Aktienkurse_Import_Neuanlage"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAktiengesellschaft As System.Windows.Forms.TextBox
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents txtSplittingfaktor As System.Windows.Forms.TextBox
    Friend WithEvents txtWKN As System.Windows.Forms.TextBox
    Friend WithEvents txtISIN As System.Windows.Forms.TextBox
    Friend WithEvents txtSuchname As System.Windows.Forms.TextBox
    Friend WithEvents txtTicker As System.Windows.Forms.TextBox
    Friend WithEvents txtTicker2 As System.Windows.Forms.TextBox
    Friend WithEvents cboMarktsegment As System.Windows.Forms.ComboBox
    Friend WithEvents cboWertpapierart As System.Windows.Forms.ComboBox
    Friend WithEvents btnAlleUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnUeberspringen As System.Windows.Forms.Button
    Friend WithEvents btnNeuAnlegen As System.Windows.Forms.Button
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtAusgabeaufschlag As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtWaehrung As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
