<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_KI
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_KI))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.panKI = New System.Windows.Forms.Panel()
        Me.PanZeitraumLoeschen = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.DtpZeitraumLoeschen = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnLoeschenZeitraum = New System.Windows.Forms.Button()
        Me.TCKI_Arten = New System.Windows.Forms.TabControl()
        Me.TpAktien = New System.Windows.Forms.TabPage()
        Me.LBGesellschaften = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblAktienPruefungsdatum = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CbAktienBefehl3 = New System.Windows.Forms.ComboBox()
        Me.CbAktienBefehl2 = New System.Windows.Forms.ComboBox()
        Me.CbAktienBefehl1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CbZeitraum3 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CbZeitraum2 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CbZeitraum1 = New System.Windows.Forms.ComboBox()
        Me.TxtKurschwankungPlus = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtKurschwankungMinus = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtGesellschaft = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnAktienAuswahl = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TpVorbuchungen = New System.Windows.Forms.TabPage()
        Me.LblVorbuchenLetztePruefung = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblVorbuchenDatumLetzteBuchung = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CbVorbuchenBefehl = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CbVorbuchungen = New System.Windows.Forms.ComboBox()
        Me.TxtTagMonat = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LbVorbuchungen = New System.Windows.Forms.ListBox()
        Me.BtnLoeschen = New System.Windows.Forms.Button()
        Me.LvAktivitaeten = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.BtnAbhaken = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtAktivitaetInfo = New System.Windows.Forms.TextBox()
        Me.LbLAktivitaetStatus = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtAktivitaetPruefungsdatum = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtAktivitaetGesellschaft = New System.Windows.Forms.TextBox()
        Me.cboKIStundenIntervall = New System.Windows.Forms.ComboBox()
        Me.chkKIAktivieren = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panKI.SuspendLayout()
        Me.PanZeitraumLoeschen.SuspendLayout()
        Me.TCKI_Arten.SuspendLayout()
        Me.TpAktien.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TpVorbuchungen.SuspendLayout()
        Me.SuspendLayout()
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'panKI
        '
        resources.ApplyResources(Me.panKI, "panKI")
        Me.panKI.BackColor = System.Drawing.Color.Transparent
        Me.panKI.Controls.Add(Me.PanZeitraumLoeschen)
        Me.panKI.Controls.Add(Me.BtnLoeschenZeitraum)
        Me.panKI.Controls.Add(Me.TCKI_Arten)
        Me.panKI.Controls.Add(Me.BtnLoeschen)
        Me.panKI.Controls.Add(Me.LvAktivitaeten)
        Me.panKI.Controls.Add(Me.BtnAbhaken)
        Me.panKI.Controls.Add(Me.Label16)
        Me.panKI.Controls.Add(Me.TxtAktivitaetInfo)
        Me.panKI.Controls.Add(Me.LbLAktivitaetStatus)
        Me.panKI.Controls.Add(Me.Label14)
        Me.panKI.Controls.Add(Me.Label13)
        Me.panKI.Controls.Add(Me.TxtAktivitaetPruefungsdatum)
        Me.panKI.Controls.Add(Me.Label12)
        Me.panKI.Controls.Add(Me.TxtAktivitaetGesellschaft)
        Me.panKI.Controls.Add(Me.Label5)
        Me.panKI.Controls.Add(Me.lblTitel)
        Me.panKI.Controls.Add(Me.cboKIStundenIntervall)
        Me.panKI.Controls.Add(Me.Label3)
        Me.panKI.Name = "panKI"
        Me.HelpProvider1.SetShowHelp(Me.panKI, CType(resources.GetObject("panKI.ShowHelp"), Boolean))
        '
        'PanZeitraumLoeschen
        '
        resources.ApplyResources(Me.PanZeitraumLoeschen, "PanZeitraumLoeschen")
        Me.PanZeitraumLoeschen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanZeitraumLoeschen.Controls.Add(Me.btnOK)
        Me.PanZeitraumLoeschen.Controls.Add(Me.btnAbbrechen)
        Me.PanZeitraumLoeschen.Controls.Add(Me.Label24)
        Me.PanZeitraumLoeschen.Controls.Add(Me.DtpZeitraumLoeschen)
        Me.PanZeitraumLoeschen.Controls.Add(Me.Label23)
        Me.PanZeitraumLoeschen.Name = "PanZeitraumLoeschen"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'DtpZeitraumLoeschen
        '
        Me.DtpZeitraumLoeschen.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DtpZeitraumLoeschen, "DtpZeitraumLoeschen")
        Me.DtpZeitraumLoeschen.Name = "DtpZeitraumLoeschen"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'BtnLoeschenZeitraum
        '
        resources.ApplyResources(Me.BtnLoeschenZeitraum, "BtnLoeschenZeitraum")
        Me.BtnLoeschenZeitraum.BackColor = System.Drawing.Color.Transparent
        Me.BtnLoeschenZeitraum.Image = My.Resources.Resources.btnLoeschen32
        Me.BtnLoeschenZeitraum.Name = "BtnLoeschenZeitraum"
        Me.HelpProvider1.SetShowHelp(Me.BtnLoeschenZeitraum, CType(resources.GetObject("BtnLoeschenZeitraum.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnLoeschenZeitraum, resources.GetString("BtnLoeschenZeitraum.ToolTip"))
        Me.BtnLoeschenZeitraum.UseVisualStyleBackColor = False
        '
        'TCKI_Arten
        '
        Me.TCKI_Arten.Controls.Add(Me.TpAktien)
        Me.TCKI_Arten.Controls.Add(Me.TpVorbuchungen)
        resources.ApplyResources(Me.TCKI_Arten, "TCKI_Arten")
        Me.TCKI_Arten.Name = "TCKI_Arten"
        Me.TCKI_Arten.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TCKI_Arten, CType(resources.GetObject("TCKI_Arten.ShowHelp"), Boolean))
        '
        'TpAktien
        '
        Me.TpAktien.BackColor = System.Drawing.Color.Gray
        Me.TpAktien.Controls.Add(Me.LBGesellschaften)
        Me.TpAktien.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.TpAktien, "TpAktien")
        Me.TpAktien.Name = "TpAktien"
        '
        'LBGesellschaften
        '
        Me.LBGesellschaften.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LBGesellschaften.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBGesellschaften.ForeColor = System.Drawing.Color.Yellow
        Me.LBGesellschaften.FormattingEnabled = True
        resources.ApplyResources(Me.LBGesellschaften, "LBGesellschaften")
        Me.LBGesellschaften.Name = "LBGesellschaften"
        Me.HelpProvider1.SetShowHelp(Me.LBGesellschaften, CType(resources.GetObject("LBGesellschaften.ShowHelp"), Boolean))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.LblAktienPruefungsdatum)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.CbAktienBefehl3)
        Me.Panel1.Controls.Add(Me.CbAktienBefehl2)
        Me.Panel1.Controls.Add(Me.CbAktienBefehl1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.CbZeitraum3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.CbZeitraum2)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CbZeitraum1)
        Me.Panel1.Controls.Add(Me.TxtKurschwankungPlus)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtKurschwankungMinus)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TxtGesellschaft)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.BtnAktienAuswahl)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Name = "Panel1"
        '
        'LblAktienPruefungsdatum
        '
        resources.ApplyResources(Me.LblAktienPruefungsdatum, "LblAktienPruefungsdatum")
        Me.LblAktienPruefungsdatum.BackColor = System.Drawing.Color.Transparent
        Me.LblAktienPruefungsdatum.ForeColor = System.Drawing.Color.White
        Me.LblAktienPruefungsdatum.Name = "LblAktienPruefungsdatum"
        Me.HelpProvider1.SetShowHelp(Me.LblAktienPruefungsdatum, CType(resources.GetObject("LblAktienPruefungsdatum.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'CbAktienBefehl3
        '
        resources.ApplyResources(Me.CbAktienBefehl3, "CbAktienBefehl3")
        Me.CbAktienBefehl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbAktienBefehl3.ForeColor = System.Drawing.Color.White
        Me.CbAktienBefehl3.FormattingEnabled = True
        Me.CbAktienBefehl3.Name = "CbAktienBefehl3"
        Me.HelpProvider1.SetShowHelp(Me.CbAktienBefehl3, CType(resources.GetObject("CbAktienBefehl3.ShowHelp"), Boolean))
        '
        'CbAktienBefehl2
        '
        resources.ApplyResources(Me.CbAktienBefehl2, "CbAktienBefehl2")
        Me.CbAktienBefehl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbAktienBefehl2.ForeColor = System.Drawing.Color.White
        Me.CbAktienBefehl2.FormattingEnabled = True
        Me.CbAktienBefehl2.Name = "CbAktienBefehl2"
        Me.HelpProvider1.SetShowHelp(Me.CbAktienBefehl2, CType(resources.GetObject("CbAktienBefehl2.ShowHelp"), Boolean))
        '
        'CbAktienBefehl1
        '
        resources.ApplyResources(Me.CbAktienBefehl1, "CbAktienBefehl1")
        Me.CbAktienBefehl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbAktienBefehl1.ForeColor = System.Drawing.Color.White
        Me.CbAktienBefehl1.FormattingEnabled = True
        Me.CbAktienBefehl1.Name = "CbAktienBefehl1"
        Me.HelpProvider1.SetShowHelp(Me.CbAktienBefehl1, CType(resources.GetObject("CbAktienBefehl1.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'CbZeitraum3
        '
        Me.CbZeitraum3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CbZeitraum3, "CbZeitraum3")
        Me.CbZeitraum3.ForeColor = System.Drawing.Color.White
        Me.CbZeitraum3.FormattingEnabled = True
        Me.CbZeitraum3.Name = "CbZeitraum3"
        Me.HelpProvider1.SetShowHelp(Me.CbZeitraum3, CType(resources.GetObject("CbZeitraum3.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'CbZeitraum2
        '
        Me.CbZeitraum2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CbZeitraum2, "CbZeitraum2")
        Me.CbZeitraum2.ForeColor = System.Drawing.Color.White
        Me.CbZeitraum2.FormattingEnabled = True
        Me.CbZeitraum2.Name = "CbZeitraum2"
        Me.HelpProvider1.SetShowHelp(Me.CbZeitraum2, CType(resources.GetObject("CbZeitraum2.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'CbZeitraum1
        '
        Me.CbZeitraum1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CbZeitraum1, "CbZeitraum1")
        Me.CbZeitraum1.ForeColor = System.Drawing.Color.White
        Me.CbZeitraum1.FormattingEnabled = True
        Me.CbZeitraum1.Name = "CbZeitraum1"
        Me.HelpProvider1.SetShowHelp(Me.CbZeitraum1, CType(resources.GetObject("CbZeitraum1.ShowHelp"), Boolean))
        '
        'TxtKurschwankungPlus
        '
        Me.TxtKurschwankungPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtKurschwankungPlus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKurschwankungPlus, "TxtKurschwankungPlus")
        Me.TxtKurschwankungPlus.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKurschwankungPlus.Name = "TxtKurschwankungPlus"
        Me.HelpProvider1.SetShowHelp(Me.TxtKurschwankungPlus, CType(resources.GetObject("TxtKurschwankungPlus.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'TxtKurschwankungMinus
        '
        Me.TxtKurschwankungMinus.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtKurschwankungMinus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKurschwankungMinus, "TxtKurschwankungMinus")
        Me.TxtKurschwankungMinus.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKurschwankungMinus.Name = "TxtKurschwankungMinus"
        Me.HelpProvider1.SetShowHelp(Me.TxtKurschwankungMinus, CType(resources.GetObject("TxtKurschwankungMinus.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'TxtGesellschaft
        '
        resources.ApplyResources(Me.TxtGesellschaft, "TxtGesellschaft")
        Me.TxtGesellschaft.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtGesellschaft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGesellschaft.ForeColor = System.Drawing.Color.Yellow
        Me.TxtGesellschaft.Name = "TxtGesellschaft"
        Me.HelpProvider1.SetShowHelp(Me.TxtGesellschaft, CType(resources.GetObject("TxtGesellschaft.ShowHelp"), Boolean))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'BtnAktienAuswahl
        '
        resources.ApplyResources(Me.BtnAktienAuswahl, "BtnAktienAuswahl")
        Me.BtnAktienAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.BtnAktienAuswahl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnAktienAuswahl.Name = "BtnAktienAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.BtnAktienAuswahl, CType(resources.GetObject("BtnAktienAuswahl.ShowHelp"), Boolean))
        Me.BtnAktienAuswahl.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'TpVorbuchungen
        '
        resources.ApplyResources(Me.TpVorbuchungen, "TpVorbuchungen")
        Me.TpVorbuchungen.BackColor = System.Drawing.Color.Gray
        Me.TpVorbuchungen.Controls.Add(Me.LblVorbuchenLetztePruefung)
        Me.TpVorbuchungen.Controls.Add(Me.Label22)
        Me.TpVorbuchungen.Controls.Add(Me.LblVorbuchenDatumLetzteBuchung)
        Me.TpVorbuchungen.Controls.Add(Me.Label26)
        Me.TpVorbuchungen.Controls.Add(Me.CbVorbuchenBefehl)
        Me.TpVorbuchungen.Controls.Add(Me.Label20)
        Me.TpVorbuchungen.Controls.Add(Me.CbVorbuchungen)
        Me.TpVorbuchungen.Controls.Add(Me.TxtTagMonat)
        Me.TpVorbuchungen.Controls.Add(Me.Label19)
        Me.TpVorbuchungen.Controls.Add(Me.Label18)
        Me.TpVorbuchungen.Controls.Add(Me.Label15)
        Me.TpVorbuchungen.Controls.Add(Me.Label17)
        Me.TpVorbuchungen.Controls.Add(Me.LbVorbuchungen)
        Me.TpVorbuchungen.ForeColor = System.Drawing.Color.White
        Me.TpVorbuchungen.Name = "TpVorbuchungen"
        '
        'LblVorbuchenLetztePruefung
        '
        resources.ApplyResources(Me.LblVorbuchenLetztePruefung, "LblVorbuchenLetztePruefung")
        Me.LblVorbuchenLetztePruefung.BackColor = System.Drawing.Color.Transparent
        Me.LblVorbuchenLetztePruefung.ForeColor = System.Drawing.Color.White
        Me.LblVorbuchenLetztePruefung.Name = "LblVorbuchenLetztePruefung"
        Me.HelpProvider1.SetShowHelp(Me.LblVorbuchenLetztePruefung, CType(resources.GetObject("LblVorbuchenLetztePruefung.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'LblVorbuchenDatumLetzteBuchung
        '
        resources.ApplyResources(Me.LblVorbuchenDatumLetzteBuchung, "LblVorbuchenDatumLetzteBuchung")
        Me.LblVorbuchenDatumLetzteBuchung.BackColor = System.Drawing.Color.Transparent
        Me.LblVorbuchenDatumLetzteBuchung.ForeColor = System.Drawing.Color.White
        Me.LblVorbuchenDatumLetzteBuchung.Name = "LblVorbuchenDatumLetzteBuchung"
        Me.HelpProvider1.SetShowHelp(Me.LblVorbuchenDatumLetzteBuchung, CType(resources.GetObject("LblVorbuchenDatumLetzteBuchung.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'CbVorbuchenBefehl
        '
        resources.ApplyResources(Me.CbVorbuchenBefehl, "CbVorbuchenBefehl")
        Me.CbVorbuchenBefehl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbVorbuchenBefehl.ForeColor = System.Drawing.Color.White
        Me.CbVorbuchenBefehl.FormattingEnabled = True
        Me.CbVorbuchenBefehl.Name = "CbVorbuchenBefehl"
        Me.HelpProvider1.SetShowHelp(Me.CbVorbuchenBefehl, CType(resources.GetObject("CbVorbuchenBefehl.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'CbVorbuchungen
        '
        Me.CbVorbuchungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CbVorbuchungen, "CbVorbuchungen")
        Me.CbVorbuchungen.ForeColor = System.Drawing.Color.White
        Me.CbVorbuchungen.FormattingEnabled = True
        Me.CbVorbuchungen.Name = "CbVorbuchungen"
        Me.HelpProvider1.SetShowHelp(Me.CbVorbuchungen, CType(resources.GetObject("CbVorbuchungen.ShowHelp"), Boolean))
        '
        'TxtTagMonat
        '
        resources.ApplyResources(Me.TxtTagMonat, "TxtTagMonat")
        Me.TxtTagMonat.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtTagMonat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTagMonat.ForeColor = System.Drawing.Color.Yellow
        Me.TxtTagMonat.Name = "TxtTagMonat"
        Me.HelpProvider1.SetShowHelp(Me.TxtTagMonat, CType(resources.GetObject("TxtTagMonat.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'LbVorbuchungen
        '
        Me.LbVorbuchungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbVorbuchungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbVorbuchungen.ForeColor = System.Drawing.Color.Yellow
        Me.LbVorbuchungen.FormattingEnabled = True
        resources.ApplyResources(Me.LbVorbuchungen, "LbVorbuchungen")
        Me.LbVorbuchungen.Name = "LbVorbuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LbVorbuchungen, CType(resources.GetObject("LbVorbuchungen.ShowHelp"), Boolean))
        '
        'BtnLoeschen
        '
        resources.ApplyResources(Me.BtnLoeschen, "BtnLoeschen")
        Me.BtnLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.BtnLoeschen.Image = My.Resources.Resources.btnLoeschen32
        Me.BtnLoeschen.Name = "BtnLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.BtnLoeschen, CType(resources.GetObject("BtnLoeschen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnLoeschen, resources.GetString("BtnLoeschen.ToolTip"))
        Me.BtnLoeschen.UseVisualStyleBackColor = False
        '
        'LvAktivitaeten
        '
        resources.ApplyResources(Me.LvAktivitaeten, "LvAktivitaeten")
        Me.LvAktivitaeten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAktivitaeten.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.LvAktivitaeten.FullRowSelect = True
        Me.LvAktivitaeten.HideSelection = False
        Me.LvAktivitaeten.Name = "LvAktivitaeten"
        Me.HelpProvider1.SetShowHelp(Me.LvAktivitaeten, CType(resources.GetObject("LvAktivitaeten.ShowHelp"), Boolean))
        Me.LvAktivitaeten.ShowItemToolTips = True
        Me.LvAktivitaeten.UseCompatibleStateImageBehavior = False
        Me.LvAktivitaeten.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'BtnAbhaken
        '
        resources.ApplyResources(Me.BtnAbhaken, "BtnAbhaken")
        Me.BtnAbhaken.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbhaken.Image = My.Resources.Resources.I_OK
        Me.BtnAbhaken.Name = "BtnAbhaken"
        Me.HelpProvider1.SetShowHelp(Me.BtnAbhaken, CType(resources.GetObject("BtnAbhaken.ShowHelp"), Boolean))
        Me.BtnAbhaken.UseVisualStyleBackColor = False
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'TxtAktivitaetInfo
        '
        resources.ApplyResources(Me.TxtAktivitaetInfo, "TxtAktivitaetInfo")
        Me.TxtAktivitaetInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAktivitaetInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAktivitaetInfo.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAktivitaetInfo.Name = "TxtAktivitaetInfo"
        Me.HelpProvider1.SetShowHelp(Me.TxtAktivitaetInfo, CType(resources.GetObject("TxtAktivitaetInfo.ShowHelp"), Boolean))
        '
        'LbLAktivitaetStatus
        '
        resources.ApplyResources(Me.LbLAktivitaetStatus, "LbLAktivitaetStatus")
        Me.LbLAktivitaetStatus.BackColor = System.Drawing.Color.Transparent
        Me.LbLAktivitaetStatus.ForeColor = System.Drawing.Color.White
        Me.LbLAktivitaetStatus.Name = "LbLAktivitaetStatus"
        Me.HelpProvider1.SetShowHelp(Me.LbLAktivitaetStatus, CType(resources.GetObject("LbLAktivitaetStatus.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'TxtAktivitaetPruefungsdatum
        '
        resources.ApplyResources(Me.TxtAktivitaetPruefungsdatum, "TxtAktivitaetPruefungsdatum")
        Me.TxtAktivitaetPruefungsdatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAktivitaetPruefungsdatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAktivitaetPruefungsdatum.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAktivitaetPruefungsdatum.Name = "TxtAktivitaetPruefungsdatum"
        Me.HelpProvider1.SetShowHelp(Me.TxtAktivitaetPruefungsdatum, CType(resources.GetObject("TxtAktivitaetPruefungsdatum.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'TxtAktivitaetGesellschaft
        '
        resources.ApplyResources(Me.TxtAktivitaetGesellschaft, "TxtAktivitaetGesellschaft")
        Me.TxtAktivitaetGesellschaft.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAktivitaetGesellschaft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAktivitaetGesellschaft.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAktivitaetGesellschaft.Name = "TxtAktivitaetGesellschaft"
        Me.HelpProvider1.SetShowHelp(Me.TxtAktivitaetGesellschaft, CType(resources.GetObject("TxtAktivitaetGesellschaft.ShowHelp"), Boolean))
        '
        'cboKIStundenIntervall
        '
        Me.cboKIStundenIntervall.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboKIStundenIntervall, "cboKIStundenIntervall")
        Me.cboKIStundenIntervall.ForeColor = System.Drawing.Color.White
        Me.cboKIStundenIntervall.FormattingEnabled = True
        Me.cboKIStundenIntervall.Name = "cboKIStundenIntervall"
        '
        'chkKIAktivieren
        '
        Me.chkKIAktivieren.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkKIAktivieren, "chkKIAktivieren")
        Me.chkKIAktivieren.Name = "chkKIAktivieren"
        Me.chkKIAktivieren.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'Aktien_KI
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.chkKIAktivieren)
        Me.Controls.Add(Me.panKI)
        Me.ForeColor = System.Drawing.Color.White
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aktien_KI"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panKI.ResumeLayout(False)
        Me.panKI.PerformLayout()
        Me.PanZeitraumLoeschen.ResumeLayout(False)
        Me.PanZeitraumLoeschen.PerformLayout()
        Me.TCKI_Arten.ResumeLayout(False)
        Me.TpAktien.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TpVorbuchungen.ResumeLayout(False)
        Me.TpVorbuchungen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chkKIAktivieren As System.Windows.Forms.CheckBox
    Friend WithEvents panKI As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboKIStundenIntervall As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LBGesellschaften As System.Windows.Forms.ListBox
    Friend WithEvents TxtGesellschaft As System.Windows.Forms.TextBox
    Friend WithEvents BtnAktienAuswahl As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CbZeitraum3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CbZeitraum2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CbZeitraum1 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtKurschwankungPlus As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtKurschwankungMinus As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CbAktienBefehl3 As System.Windows.Forms.ComboBox
    Friend WithEvents CbAktienBefehl2 As System.Windows.Forms.ComboBox
    Friend WithEvents CbAktienBefehl1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtAktivitaetGesellschaft As System.Windows.Forms.TextBox
    Friend WithEvents BtnAbhaken As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtAktivitaetInfo As System.Windows.Forms.TextBox
    Friend WithEvents LbLAktivitaetStatus As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtAktivitaetPruefungsdatum As System.Windows.Forms.TextBox
    Friend WithEvents LvAktivitaeten As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BtnLoeschen As System.Windows.Forms.Button
    Friend WithEvents TCKI_Arten As System.Windows.Forms.TabControl
    Friend WithEvents TpAktien As System.Windows.Forms.TabPage
    Friend WithEvents TpVorbuchungen As System.Windows.Forms.TabPage
    Friend WithEvents CbVorbuchungen As System.Windows.Forms.ComboBox
    Friend WithEvents TxtTagMonat As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LbVorbuchungen As System.Windows.Forms.ListBox
    Friend WithEvents CbVorbuchenBefehl As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblAktienPruefungsdatum As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents LblVorbuchenDatumLetzteBuchung As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LblVorbuchenLetztePruefung As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents BtnLoeschenZeitraum As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PanZeitraumLoeschen As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents DtpZeitraumLoeschen As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
End Class
