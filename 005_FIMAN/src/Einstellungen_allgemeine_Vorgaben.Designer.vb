<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_allgemeine_Vorgaben
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_allgemeine_Vorgaben))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Option10 = New System.Windows.Forms.RadioButton()
        Me.Option11 = New System.Windows.Forms.RadioButton()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.TxtMwStSatzNormal = New System.Windows.Forms.TextBox()
        Me.TxtMwStSatzErmaessigt = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text19 = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkBenachrichtigungsMail = New System.Windows.Forms.CheckBox()
        Me.chkClient = New System.Windows.Forms.CheckBox()
        Me.chkHost = New System.Windows.Forms.CheckBox()
        Me.chkFehlermeldung404_anzeigen = New System.Windows.Forms.CheckBox()
        Me.ChkStatusleisteLoggen = New System.Windows.Forms.CheckBox()
        Me.chkFehlermeldungen_anzeigen = New System.Windows.Forms.CheckBox()
        Me.ChkBitteWartenAnzeigen = New System.Windows.Forms.CheckBox()
        Me.ChkLaufendeBerechnungen = New System.Windows.Forms.CheckBox()
        Me.TxtBenachtigungsMailadresse = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtBenachtigungsMailtext = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtSicherheitsSummeBanking = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboDatenbankTimeout = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtHost = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Option10
        '
        resources.ApplyResources(Me.Option10, "Option10")
        Me.Option10.Name = "Option10"
        Me.HelpProvider1.SetShowHelp(Me.Option10, CType(resources.GetObject("Option10.ShowHelp"), Boolean))
        Me.Option10.TabStop = True
        Me.Option10.UseVisualStyleBackColor = True
        '
        'Option11
        '
        resources.ApplyResources(Me.Option11, "Option11")
        Me.Option11.Name = "Option11"
        Me.HelpProvider1.SetShowHelp(Me.Option11, CType(resources.GetObject("Option11.ShowHelp"), Boolean))
        Me.Option11.TabStop = True
        Me.Option11.UseVisualStyleBackColor = True
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.ForeColor = System.Drawing.Color.Yellow
        Me.Text1.Name = "Text1"
        Me.HelpProvider1.SetShowHelp(Me.Text1, CType(resources.GetObject("Text1.ShowHelp"), Boolean))
        '
        'TxtMwStSatzNormal
        '
        Me.TxtMwStSatzNormal.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtMwStSatzNormal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtMwStSatzNormal, "TxtMwStSatzNormal")
        Me.TxtMwStSatzNormal.ForeColor = System.Drawing.Color.Yellow
        Me.TxtMwStSatzNormal.Name = "TxtMwStSatzNormal"
        Me.HelpProvider1.SetShowHelp(Me.TxtMwStSatzNormal, CType(resources.GetObject("TxtMwStSatzNormal.ShowHelp"), Boolean))
        '
        'TxtMwStSatzErmaessigt
        '
        Me.TxtMwStSatzErmaessigt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtMwStSatzErmaessigt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtMwStSatzErmaessigt, "TxtMwStSatzErmaessigt")
        Me.TxtMwStSatzErmaessigt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtMwStSatzErmaessigt.Name = "TxtMwStSatzErmaessigt"
        Me.HelpProvider1.SetShowHelp(Me.TxtMwStSatzErmaessigt, CType(resources.GetObject("TxtMwStSatzErmaessigt.ShowHelp"), Boolean))
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text4, "Text4")
        Me.Text4.ForeColor = System.Drawing.Color.Yellow
        Me.Text4.Name = "Text4"
        Me.HelpProvider1.SetShowHelp(Me.Text4, CType(resources.GetObject("Text4.ShowHelp"), Boolean))
        '
        'Text19
        '
        Me.Text19.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text19, "Text19")
        Me.Text19.ForeColor = System.Drawing.Color.Yellow
        Me.Text19.Name = "Text19"
        Me.HelpProvider1.SetShowHelp(Me.Text19, CType(resources.GetObject("Text19.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnUebernehmen)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.DimGray
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnUebernehmen
        '
        resources.ApplyResources(Me.btnUebernehmen, "btnUebernehmen")
        Me.btnUebernehmen.Image = My.Resources.Resources.Vista_Diskette
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.HelpProvider1.SetShowHelp(Me.btnUebernehmen, CType(resources.GetObject("btnUebernehmen.ShowHelp"), Boolean))
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblTitel.Name = "lblTitel"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.chkBenachrichtigungsMail)
        Me.Panel2.Controls.Add(Me.chkClient)
        Me.Panel2.Controls.Add(Me.chkHost)
        Me.Panel2.Controls.Add(Me.chkFehlermeldung404_anzeigen)
        Me.Panel2.Controls.Add(Me.ChkStatusleisteLoggen)
        Me.Panel2.Controls.Add(Me.chkFehlermeldungen_anzeigen)
        Me.Panel2.Controls.Add(Me.ChkBitteWartenAnzeigen)
        Me.Panel2.Controls.Add(Me.ChkLaufendeBerechnungen)
        Me.Panel2.Controls.Add(Me.TxtBenachtigungsMailadresse)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.TxtBenachtigungsMailtext)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.TxtSicherheitsSummeBanking)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.cboDatenbankTimeout)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.TxtHost)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Option11)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Option10)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Text1)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.TxtMwStSatzNormal)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.TxtMwStSatzErmaessigt)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Text4)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Text19)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Name = "Panel2"
        '
        'chkBenachrichtigungsMail
        '
        resources.ApplyResources(Me.chkBenachrichtigungsMail, "chkBenachrichtigungsMail")
        Me.chkBenachrichtigungsMail.Name = "chkBenachrichtigungsMail"
        Me.HelpProvider1.SetShowHelp(Me.chkBenachrichtigungsMail, CType(resources.GetObject("chkBenachrichtigungsMail.ShowHelp"), Boolean))
        Me.chkBenachrichtigungsMail.UseVisualStyleBackColor = True
        '
        'chkClient
        '
        resources.ApplyResources(Me.chkClient, "chkClient")
        Me.chkClient.Name = "chkClient"
        Me.HelpProvider1.SetShowHelp(Me.chkClient, CType(resources.GetObject("chkClient.ShowHelp"), Boolean))
        Me.chkClient.UseVisualStyleBackColor = True
        '
        'chkHost
        '
        resources.ApplyResources(Me.chkHost, "chkHost")
        Me.chkHost.Name = "chkHost"
        Me.HelpProvider1.SetShowHelp(Me.chkHost, CType(resources.GetObject("chkHost.ShowHelp"), Boolean))
        Me.chkHost.UseVisualStyleBackColor = True
        '
        'chkFehlermeldung404_anzeigen
        '
        resources.ApplyResources(Me.chkFehlermeldung404_anzeigen, "chkFehlermeldung404_anzeigen")
        Me.chkFehlermeldung404_anzeigen.Name = "chkFehlermeldung404_anzeigen"
        Me.HelpProvider1.SetShowHelp(Me.chkFehlermeldung404_anzeigen, CType(resources.GetObject("chkFehlermeldung404_anzeigen.ShowHelp"), Boolean))
        Me.chkFehlermeldung404_anzeigen.UseVisualStyleBackColor = True
        '
        'ChkStatusleisteLoggen
        '
        resources.ApplyResources(Me.ChkStatusleisteLoggen, "ChkStatusleisteLoggen")
        Me.ChkStatusleisteLoggen.Name = "ChkStatusleisteLoggen"
        Me.HelpProvider1.SetShowHelp(Me.ChkStatusleisteLoggen, CType(resources.GetObject("ChkStatusleisteLoggen.ShowHelp"), Boolean))
        Me.ChkStatusleisteLoggen.UseVisualStyleBackColor = True
        '
        'chkFehlermeldungen_anzeigen
        '
        resources.ApplyResources(Me.chkFehlermeldungen_anzeigen, "chkFehlermeldungen_anzeigen")
        Me.chkFehlermeldungen_anzeigen.Name = "chkFehlermeldungen_anzeigen"
        Me.HelpProvider1.SetShowHelp(Me.chkFehlermeldungen_anzeigen, CType(resources.GetObject("chkFehlermeldungen_anzeigen.ShowHelp"), Boolean))
        Me.chkFehlermeldungen_anzeigen.UseVisualStyleBackColor = True
        '
        'ChkBitteWartenAnzeigen
        '
        resources.ApplyResources(Me.ChkBitteWartenAnzeigen, "ChkBitteWartenAnzeigen")
        Me.ChkBitteWartenAnzeigen.Name = "ChkBitteWartenAnzeigen"
        Me.HelpProvider1.SetShowHelp(Me.ChkBitteWartenAnzeigen, CType(resources.GetObject("ChkBitteWartenAnzeigen.ShowHelp"), Boolean))
        Me.ChkBitteWartenAnzeigen.UseVisualStyleBackColor = True
        '
        'ChkLaufendeBerechnungen
        '
        resources.ApplyResources(Me.ChkLaufendeBerechnungen, "ChkLaufendeBerechnungen")
        Me.ChkLaufendeBerechnungen.Name = "ChkLaufendeBerechnungen"
        Me.ChkLaufendeBerechnungen.UseVisualStyleBackColor = True
        '
        'TxtBenachtigungsMailadresse
        '
        Me.TxtBenachtigungsMailadresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBenachtigungsMailadresse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBenachtigungsMailadresse, "TxtBenachtigungsMailadresse")
        Me.TxtBenachtigungsMailadresse.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBenachtigungsMailadresse.Name = "TxtBenachtigungsMailadresse"
        Me.HelpProvider1.SetShowHelp(Me.TxtBenachtigungsMailadresse, CType(resources.GetObject("TxtBenachtigungsMailadresse.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'TxtBenachtigungsMailtext
        '
        Me.TxtBenachtigungsMailtext.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBenachtigungsMailtext.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBenachtigungsMailtext, "TxtBenachtigungsMailtext")
        Me.TxtBenachtigungsMailtext.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBenachtigungsMailtext.Name = "TxtBenachtigungsMailtext"
        Me.HelpProvider1.SetShowHelp(Me.TxtBenachtigungsMailtext, CType(resources.GetObject("TxtBenachtigungsMailtext.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'TxtSicherheitsSummeBanking
        '
        Me.TxtSicherheitsSummeBanking.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtSicherheitsSummeBanking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSicherheitsSummeBanking, "TxtSicherheitsSummeBanking")
        Me.TxtSicherheitsSummeBanking.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSicherheitsSummeBanking.Name = "TxtSicherheitsSummeBanking"
        Me.HelpProvider1.SetShowHelp(Me.TxtSicherheitsSummeBanking, CType(resources.GetObject("TxtSicherheitsSummeBanking.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'cboDatenbankTimeout
        '
        Me.cboDatenbankTimeout.FormattingEnabled = True
        Me.cboDatenbankTimeout.Items.AddRange(New Object() {resources.GetString("cboDatenbankTimeout.Items"), resources.GetString("cboDatenbankTimeout.Items1"), resources.GetString("cboDatenbankTimeout.Items2"), resources.GetString("cboDatenbankTimeout.Items3"), resources.GetString("cboDatenbankTimeout.Items4"), resources.GetString("cboDatenbankTimeout.Items5"), resources.GetString("cboDatenbankTimeout.Items6"), resources.GetString("cboDatenbankTimeout.Items7"), resources.GetString("cboDatenbankTimeout.Items8"), resources.GetString("cboDatenbankTimeout.Items9"), resources.GetString("cboDatenbankTimeout.Items10"), resources.GetString("cboDatenbankTimeout.Items11"), resources.GetString("cboDatenbankTimeout.Items12")})
        resources.ApplyResources(Me.cboDatenbankTimeout, "cboDatenbankTimeout")
        Me.cboDatenbankTimeout.Name = "cboDatenbankTimeout"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'TxtHost
        '
        Me.TxtHost.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtHost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtHost, "TxtHost")
        Me.TxtHost.ForeColor = System.Drawing.Color.Yellow
        Me.TxtHost.Name = "TxtHost"
        Me.HelpProvider1.SetShowHelp(Me.TxtHost, CType(resources.GetObject("TxtHost.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Einstellungen_allgemeine_Vorgaben
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "Einstellungen_allgemeine_Vorgaben"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Option10 As System.Windows.Forms.RadioButton
    Friend WithEvents Option11 As System.Windows.Forms.RadioButton
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtMwStSatzNormal As System.Windows.Forms.TextBox
    Friend WithEvents TxtMwStSatzErmaessigt As System.Windows.Forms.TextBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text19 As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtHost As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboDatenbankTimeout As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtSicherheitsSummeBanking As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtBenachtigungsMailadresse As System.Windows.Forms.TextBox
    Private WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtBenachtigungsMailtext As System.Windows.Forms.TextBox
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ChkLaufendeBerechnungen As System.Windows.Forms.CheckBox
    Friend WithEvents chkBenachrichtigungsMail As System.Windows.Forms.CheckBox
    Friend WithEvents chkClient As System.Windows.Forms.CheckBox
    Friend WithEvents chkHost As System.Windows.Forms.CheckBox
    Friend WithEvents chkFehlermeldung404_anzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents ChkStatusleisteLoggen As System.Windows.Forms.CheckBox
    Friend WithEvents chkFehlermeldungen_anzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBitteWartenAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
