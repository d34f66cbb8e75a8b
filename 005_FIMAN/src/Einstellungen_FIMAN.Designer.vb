<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_FIMAN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_FIMAN))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdbKontenplan_Format2 = New System.Windows.Forms.RadioButton()
        Me.rdbKontenplan_Format1 = New System.Windows.Forms.RadioButton()
        Me.rdbKontenplan_Format0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Option10 = New System.Windows.Forms.RadioButton()
        Me.Option11 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text29 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtTextNachMahnliste4 = New System.Windows.Forms.TextBox()
        Me.TxtTextNachMahnliste3 = New System.Windows.Forms.TextBox()
        Me.TxtTextNachMahnliste2 = New System.Windows.Forms.TextBox()
        Me.TxtTextNachMahnliste1 = New System.Windows.Forms.TextBox()
        Me.TxtTextVorMahnliste4 = New System.Windows.Forms.TextBox()
        Me.TxtTextVorMahnliste3 = New System.Windows.Forms.TextBox()
        Me.TxtTextVorMahnliste2 = New System.Windows.Forms.TextBox()
        Me.TxtTextVorMahnliste1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtHauptGirokonto = New System.Windows.Forms.TextBox()
        Me.TxtHauptKassenkonto = New System.Windows.Forms.TextBox()
        Me.TxtTextDoppelbuchung = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.lbVorgaben = New System.Windows.Forms.Label()
        Me.lbOffenePosten = New System.Windows.Forms.Label()
        Me.lbSchnittstellen = New System.Windows.Forms.Label()
        Me.lbAllgemein = New System.Windows.Forms.Label()
        Me.lbBuchen = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.panSchnittstellen = New System.Windows.Forms.Panel()
        Me.CbAutomatischeBuchungenINFODatenbank = New System.Windows.Forms.CheckBox()
        Me.CbBuchungsdateiAutomatischLoeschen = New System.Windows.Forms.CheckBox()
        Me.CbBuchungenEinzelnAbfragen = New System.Windows.Forms.CheckBox()
        Me.CbKALKMANAbfrage = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.panAllgemein = New System.Windows.Forms.Panel()
        Me.CbAssistentEBK = New System.Windows.Forms.CheckBox()
        Me.CbErweiterterModusZwischenbilanz = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.panBuchen = New System.Windows.Forms.Panel()
        Me.CbKurzzeichenStattKontonummer = New System.Windows.Forms.CheckBox()
        Me.CbSteuerAutomatik = New System.Windows.Forms.CheckBox()
        Me.CbDatumTextNichtLoeschen = New System.Windows.Forms.CheckBox()
        Me.CbSollkontoNichtLoeschen = New System.Windows.Forms.CheckBox()
        Me.CbHabenkontoNichtLoeschen = New System.Windows.Forms.CheckBox()
        Me.CbBuchungstextNichtLoeschen = New System.Windows.Forms.CheckBox()
        Me.CbSaldenlisteKorrigieren = New System.Windows.Forms.CheckBox()
        Me.CbBelegTextNichtLoeschen = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.panVorgaben = New System.Windows.Forms.Panel()
        Me.panOffenePosten = New System.Windows.Forms.Panel()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panSchnittstellen.SuspendLayout()
        Me.panAllgemein.SuspendLayout()
        Me.panBuchen.SuspendLayout()
        Me.panVorgaben.SuspendLayout()
        Me.panOffenePosten.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbKontenplan_Format2)
        Me.GroupBox2.Controls.Add(Me.rdbKontenplan_Format1)
        Me.GroupBox2.Controls.Add(Me.rdbKontenplan_Format0)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'rdbKontenplan_Format2
        '
        resources.ApplyResources(Me.rdbKontenplan_Format2, "rdbKontenplan_Format2")
        Me.rdbKontenplan_Format2.Name = "rdbKontenplan_Format2"
        Me.HelpProvider1.SetShowHelp(Me.rdbKontenplan_Format2, CType(resources.GetObject("rdbKontenplan_Format2.ShowHelp"), Boolean))
        Me.rdbKontenplan_Format2.TabStop = True
        Me.rdbKontenplan_Format2.UseVisualStyleBackColor = True
        '
        'rdbKontenplan_Format1
        '
        resources.ApplyResources(Me.rdbKontenplan_Format1, "rdbKontenplan_Format1")
        Me.rdbKontenplan_Format1.Name = "rdbKontenplan_Format1"
        Me.HelpProvider1.SetShowHelp(Me.rdbKontenplan_Format1, CType(resources.GetObject("rdbKontenplan_Format1.ShowHelp"), Boolean))
        Me.rdbKontenplan_Format1.TabStop = True
        Me.rdbKontenplan_Format1.UseVisualStyleBackColor = True
        '
        'rdbKontenplan_Format0
        '
        resources.ApplyResources(Me.rdbKontenplan_Format0, "rdbKontenplan_Format0")
        Me.rdbKontenplan_Format0.Name = "rdbKontenplan_Format0"
        Me.HelpProvider1.SetShowHelp(Me.rdbKontenplan_Format0, CType(resources.GetObject("rdbKontenplan_Format0.ShowHelp"), Boolean))
        Me.rdbKontenplan_Format0.TabStop = True
        Me.rdbKontenplan_Format0.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Option10)
        Me.GroupBox1.Controls.Add(Me.Option11)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Text29
        '
        resources.ApplyResources(Me.Text29, "Text29")
        Me.Text29.BackColor = System.Drawing.Color.White
        Me.Text29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text29.ForeColor = System.Drawing.Color.Black
        Me.Text29.Name = "Text29"
        Me.HelpProvider1.SetShowHelp(Me.Text29, CType(resources.GetObject("Text29.ShowHelp"), Boolean))
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'TxtTextNachMahnliste4
        '
        resources.ApplyResources(Me.TxtTextNachMahnliste4, "TxtTextNachMahnliste4")
        Me.TxtTextNachMahnliste4.BackColor = System.Drawing.Color.White
        Me.TxtTextNachMahnliste4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTextNachMahnliste4.ForeColor = System.Drawing.Color.Black
        Me.TxtTextNachMahnliste4.Name = "TxtTextNachMahnliste4"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextNachMahnliste4, CType(resources.GetObject("TxtTextNachMahnliste4.ShowHelp"), Boolean))
        '
        'TxtTextNachMahnliste3
        '
        resources.ApplyResources(Me.TxtTextNachMahnliste3, "TxtTextNachMahnliste3")
        Me.TxtTextNachMahnliste3.BackColor = System.Drawing.Color.White
        Me.TxtTextNachMahnliste3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTextNachMahnliste3.ForeColor = System.Drawing.Color.Black
        Me.TxtTextNachMahnliste3.Name = "TxtTextNachMahnliste3"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextNachMahnliste3, CType(resources.GetObject("TxtTextNachMahnliste3.ShowHelp"), Boolean))
        '
        'TxtTextNachMahnliste2
        '
        resources.ApplyResources(Me.TxtTextNachMahnliste2, "TxtTextNachMahnliste2")
        Me.TxtTextNachMahnliste2.BackColor = System.Drawing.Color.White
        Me.TxtTextNachMahnliste2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTextNachMahnliste2.ForeColor = System.Drawing.Color.Black
        Me.TxtTextNachMahnliste2.Name = "TxtTextNachMahnliste2"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextNachMahnliste2, CType(resources.GetObject("TxtTextNachMahnliste2.ShowHelp"), Boolean))
        '
        'TxtTextNachMahnliste1
        '
        resources.ApplyResources(Me.TxtTextNachMahnliste1, "TxtTextNachMahnliste1")
        Me.TxtTextNachMahnliste1.BackColor = System.Drawing.Color.White
        Me.TxtTextNachMahnliste1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTextNachMahnliste1.ForeColor = System.Drawing.Color.Black
        Me.TxtTextNachMahnliste1.Name = "TxtTextNachMahnliste1"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextNachMahnliste1, CType(resources.GetObject("TxtTextNachMahnliste1.ShowHelp"), Boolean))
        '
        'TxtTextVorMahnliste4
        '
        resources.ApplyResources(Me.TxtTextVorMahnliste4, "TxtTextVorMahnliste4")
        Me.TxtTextVorMahnliste4.BackColor = System.Drawing.Color.White
        Me.TxtTextVorMahnliste4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTextVorMahnliste4.ForeColor = System.Drawing.Color.Black
        Me.TxtTextVorMahnliste4.Name = "TxtTextVorMahnliste4"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextVorMahnliste4, CType(resources.GetObject("TxtTextVorMahnliste4.ShowHelp"), Boolean))
        '
        'TxtTextVorMahnliste3
        '
        resources.ApplyResources(Me.TxtTextVorMahnliste3, "TxtTextVorMahnliste3")
        Me.TxtTextVorMahnliste3.BackColor = System.Drawing.Color.White
        Me.TxtTextVorMahnliste3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTextVorMahnliste3.ForeColor = System.Drawing.Color.Black
        Me.TxtTextVorMahnliste3.Name = "TxtTextVorMahnliste3"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextVorMahnliste3, CType(resources.GetObject("TxtTextVorMahnliste3.ShowHelp"), Boolean))
        '
        'TxtTextVorMahnliste2
        '
        resources.ApplyResources(Me.TxtTextVorMahnliste2, "TxtTextVorMahnliste2")
        Me.TxtTextVorMahnliste2.BackColor = System.Drawing.Color.White
        Me.TxtTextVorMahnliste2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTextVorMahnliste2.ForeColor = System.Drawing.Color.Black
        Me.TxtTextVorMahnliste2.Name = "TxtTextVorMahnliste2"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextVorMahnliste2, CType(resources.GetObject("TxtTextVorMahnliste2.ShowHelp"), Boolean))
        '
        'TxtTextVorMahnliste1
        '
        resources.ApplyResources(Me.TxtTextVorMahnliste1, "TxtTextVorMahnliste1")
        Me.TxtTextVorMahnliste1.BackColor = System.Drawing.Color.White
        Me.TxtTextVorMahnliste1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTextVorMahnliste1.ForeColor = System.Drawing.Color.Black
        Me.TxtTextVorMahnliste1.Name = "TxtTextVorMahnliste1"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextVorMahnliste1, CType(resources.GetObject("TxtTextVorMahnliste1.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'TxtHauptGirokonto
        '
        Me.TxtHauptGirokonto.BackColor = System.Drawing.Color.White
        Me.TxtHauptGirokonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtHauptGirokonto, "TxtHauptGirokonto")
        Me.TxtHauptGirokonto.ForeColor = System.Drawing.Color.Black
        Me.TxtHauptGirokonto.Name = "TxtHauptGirokonto"
        Me.HelpProvider1.SetShowHelp(Me.TxtHauptGirokonto, CType(resources.GetObject("TxtHauptGirokonto.ShowHelp"), Boolean))
        '
        'TxtHauptKassenkonto
        '
        Me.TxtHauptKassenkonto.BackColor = System.Drawing.Color.White
        Me.TxtHauptKassenkonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtHauptKassenkonto, "TxtHauptKassenkonto")
        Me.TxtHauptKassenkonto.ForeColor = System.Drawing.Color.Black
        Me.TxtHauptKassenkonto.Name = "TxtHauptKassenkonto"
        Me.HelpProvider1.SetShowHelp(Me.TxtHauptKassenkonto, CType(resources.GetObject("TxtHauptKassenkonto.ShowHelp"), Boolean))
        '
        'TxtTextDoppelbuchung
        '
        Me.TxtTextDoppelbuchung.BackColor = System.Drawing.Color.White
        Me.TxtTextDoppelbuchung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTextDoppelbuchung, "TxtTextDoppelbuchung")
        Me.TxtTextDoppelbuchung.ForeColor = System.Drawing.Color.Black
        Me.TxtTextDoppelbuchung.Name = "TxtTextDoppelbuchung"
        Me.HelpProvider1.SetShowHelp(Me.TxtTextDoppelbuchung, CType(resources.GetObject("TxtTextDoppelbuchung.ShowHelp"), Boolean))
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
        Me.Panel1.Controls.Add(Me.lbVorgaben)
        Me.Panel1.Controls.Add(Me.lbOffenePosten)
        Me.Panel1.Controls.Add(Me.lbSchnittstellen)
        Me.Panel1.Controls.Add(Me.lbAllgemein)
        Me.Panel1.Controls.Add(Me.lbBuchen)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.panSchnittstellen)
        Me.Panel1.Controls.Add(Me.panAllgemein)
        Me.Panel1.Controls.Add(Me.panBuchen)
        Me.Panel1.Controls.Add(Me.panVorgaben)
        Me.Panel1.Controls.Add(Me.panOffenePosten)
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
        'lbVorgaben
        '
        resources.ApplyResources(Me.lbVorgaben, "lbVorgaben")
        Me.lbVorgaben.Name = "lbVorgaben"
        Me.HelpProvider1.SetShowHelp(Me.lbVorgaben, CType(resources.GetObject("lbVorgaben.ShowHelp"), Boolean))
        '
        'lbOffenePosten
        '
        resources.ApplyResources(Me.lbOffenePosten, "lbOffenePosten")
        Me.lbOffenePosten.Name = "lbOffenePosten"
        Me.HelpProvider1.SetShowHelp(Me.lbOffenePosten, CType(resources.GetObject("lbOffenePosten.ShowHelp"), Boolean))
        '
        'lbSchnittstellen
        '
        resources.ApplyResources(Me.lbSchnittstellen, "lbSchnittstellen")
        Me.lbSchnittstellen.Name = "lbSchnittstellen"
        Me.HelpProvider1.SetShowHelp(Me.lbSchnittstellen, CType(resources.GetObject("lbSchnittstellen.ShowHelp"), Boolean))
        '
        'lbAllgemein
        '
        resources.ApplyResources(Me.lbAllgemein, "lbAllgemein")
        Me.lbAllgemein.Name = "lbAllgemein"
        Me.HelpProvider1.SetShowHelp(Me.lbAllgemein, CType(resources.GetObject("lbAllgemein.ShowHelp"), Boolean))
        '
        'lbBuchen
        '
        resources.ApplyResources(Me.lbBuchen, "lbBuchen")
        Me.lbBuchen.Name = "lbBuchen"
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblTitel.Name = "lblTitel"
        '
        'panSchnittstellen
        '
        resources.ApplyResources(Me.panSchnittstellen, "panSchnittstellen")
        Me.panSchnittstellen.Controls.Add(Me.CbAutomatischeBuchungenINFODatenbank)
        Me.panSchnittstellen.Controls.Add(Me.CbBuchungsdateiAutomatischLoeschen)
        Me.panSchnittstellen.Controls.Add(Me.CbBuchungenEinzelnAbfragen)
        Me.panSchnittstellen.Controls.Add(Me.CbKALKMANAbfrage)
        Me.panSchnittstellen.Controls.Add(Me.Text29)
        Me.panSchnittstellen.Controls.Add(Me.Label36)
        Me.panSchnittstellen.Controls.Add(Me.Label17)
        Me.panSchnittstellen.Controls.Add(Me.Label18)
        Me.panSchnittstellen.Controls.Add(Me.Label15)
        Me.panSchnittstellen.Controls.Add(Me.Label16)
        Me.panSchnittstellen.Name = "panSchnittstellen"
        '
        'CbAutomatischeBuchungenINFODatenbank
        '
        resources.ApplyResources(Me.CbAutomatischeBuchungenINFODatenbank, "CbAutomatischeBuchungenINFODatenbank")
        Me.CbAutomatischeBuchungenINFODatenbank.Name = "CbAutomatischeBuchungenINFODatenbank"
        Me.HelpProvider1.SetShowHelp(Me.CbAutomatischeBuchungenINFODatenbank, CType(resources.GetObject("CbAutomatischeBuchungenINFODatenbank.ShowHelp"), Boolean))
        Me.CbAutomatischeBuchungenINFODatenbank.UseVisualStyleBackColor = True
        '
        'CbBuchungsdateiAutomatischLoeschen
        '
        resources.ApplyResources(Me.CbBuchungsdateiAutomatischLoeschen, "CbBuchungsdateiAutomatischLoeschen")
        Me.CbBuchungsdateiAutomatischLoeschen.Name = "CbBuchungsdateiAutomatischLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.CbBuchungsdateiAutomatischLoeschen, CType(resources.GetObject("CbBuchungsdateiAutomatischLoeschen.ShowHelp"), Boolean))
        Me.CbBuchungsdateiAutomatischLoeschen.UseVisualStyleBackColor = True
        '
        'CbBuchungenEinzelnAbfragen
        '
        resources.ApplyResources(Me.CbBuchungenEinzelnAbfragen, "CbBuchungenEinzelnAbfragen")
        Me.CbBuchungenEinzelnAbfragen.Name = "CbBuchungenEinzelnAbfragen"
        Me.HelpProvider1.SetShowHelp(Me.CbBuchungenEinzelnAbfragen, CType(resources.GetObject("CbBuchungenEinzelnAbfragen.ShowHelp"), Boolean))
        Me.CbBuchungenEinzelnAbfragen.UseVisualStyleBackColor = True
        '
        'CbKALKMANAbfrage
        '
        resources.ApplyResources(Me.CbKALKMANAbfrage, "CbKALKMANAbfrage")
        Me.CbKALKMANAbfrage.Name = "CbKALKMANAbfrage"
        Me.HelpProvider1.SetShowHelp(Me.CbKALKMANAbfrage, CType(resources.GetObject("CbKALKMANAbfrage.ShowHelp"), Boolean))
        Me.CbKALKMANAbfrage.UseVisualStyleBackColor = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'panAllgemein
        '
        resources.ApplyResources(Me.panAllgemein, "panAllgemein")
        Me.panAllgemein.Controls.Add(Me.CbAssistentEBK)
        Me.panAllgemein.Controls.Add(Me.CbErweiterterModusZwischenbilanz)
        Me.panAllgemein.Controls.Add(Me.Label13)
        Me.panAllgemein.Controls.Add(Me.Label14)
        Me.panAllgemein.Controls.Add(Me.GroupBox1)
        Me.panAllgemein.Controls.Add(Me.GroupBox2)
        Me.panAllgemein.Name = "panAllgemein"
        '
        'CbAssistentEBK
        '
        resources.ApplyResources(Me.CbAssistentEBK, "CbAssistentEBK")
        Me.CbAssistentEBK.Name = "CbAssistentEBK"
        Me.HelpProvider1.SetShowHelp(Me.CbAssistentEBK, CType(resources.GetObject("CbAssistentEBK.ShowHelp"), Boolean))
        Me.CbAssistentEBK.UseVisualStyleBackColor = True
        '
        'CbErweiterterModusZwischenbilanz
        '
        resources.ApplyResources(Me.CbErweiterterModusZwischenbilanz, "CbErweiterterModusZwischenbilanz")
        Me.CbErweiterterModusZwischenbilanz.Name = "CbErweiterterModusZwischenbilanz"
        Me.CbErweiterterModusZwischenbilanz.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'panBuchen
        '
        resources.ApplyResources(Me.panBuchen, "panBuchen")
        Me.panBuchen.Controls.Add(Me.CbKurzzeichenStattKontonummer)
        Me.panBuchen.Controls.Add(Me.CbSteuerAutomatik)
        Me.panBuchen.Controls.Add(Me.CbDatumTextNichtLoeschen)
        Me.panBuchen.Controls.Add(Me.CbSollkontoNichtLoeschen)
        Me.panBuchen.Controls.Add(Me.CbHabenkontoNichtLoeschen)
        Me.panBuchen.Controls.Add(Me.CbBuchungstextNichtLoeschen)
        Me.panBuchen.Controls.Add(Me.CbSaldenlisteKorrigieren)
        Me.panBuchen.Controls.Add(Me.CbBelegTextNichtLoeschen)
        Me.panBuchen.Controls.Add(Me.Label5)
        Me.panBuchen.Controls.Add(Me.Label12)
        Me.panBuchen.Controls.Add(Me.Label11)
        Me.panBuchen.Controls.Add(Me.Label10)
        Me.panBuchen.Controls.Add(Me.Label9)
        Me.panBuchen.Controls.Add(Me.Label8)
        Me.panBuchen.Controls.Add(Me.Label6)
        Me.panBuchen.Controls.Add(Me.Label1)
        Me.panBuchen.Controls.Add(Me.Label7)
        Me.panBuchen.Name = "panBuchen"
        '
        'CbKurzzeichenStattKontonummer
        '
        resources.ApplyResources(Me.CbKurzzeichenStattKontonummer, "CbKurzzeichenStattKontonummer")
        Me.CbKurzzeichenStattKontonummer.Name = "CbKurzzeichenStattKontonummer"
        Me.HelpProvider1.SetShowHelp(Me.CbKurzzeichenStattKontonummer, CType(resources.GetObject("CbKurzzeichenStattKontonummer.ShowHelp"), Boolean))
        Me.CbKurzzeichenStattKontonummer.UseVisualStyleBackColor = True
        '
        'CbSteuerAutomatik
        '
        resources.ApplyResources(Me.CbSteuerAutomatik, "CbSteuerAutomatik")
        Me.CbSteuerAutomatik.Name = "CbSteuerAutomatik"
        Me.HelpProvider1.SetShowHelp(Me.CbSteuerAutomatik, CType(resources.GetObject("CbSteuerAutomatik.ShowHelp"), Boolean))
        Me.CbSteuerAutomatik.UseVisualStyleBackColor = True
        '
        'CbDatumTextNichtLoeschen
        '
        resources.ApplyResources(Me.CbDatumTextNichtLoeschen, "CbDatumTextNichtLoeschen")
        Me.CbDatumTextNichtLoeschen.Name = "CbDatumTextNichtLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.CbDatumTextNichtLoeschen, CType(resources.GetObject("CbDatumTextNichtLoeschen.ShowHelp"), Boolean))
        Me.CbDatumTextNichtLoeschen.UseVisualStyleBackColor = True
        '
        'CbSollkontoNichtLoeschen
        '
        resources.ApplyResources(Me.CbSollkontoNichtLoeschen, "CbSollkontoNichtLoeschen")
        Me.CbSollkontoNichtLoeschen.Name = "CbSollkontoNichtLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.CbSollkontoNichtLoeschen, CType(resources.GetObject("CbSollkontoNichtLoeschen.ShowHelp"), Boolean))
        Me.CbSollkontoNichtLoeschen.UseVisualStyleBackColor = True
        '
        'CbHabenkontoNichtLoeschen
        '
        resources.ApplyResources(Me.CbHabenkontoNichtLoeschen, "CbHabenkontoNichtLoeschen")
        Me.CbHabenkontoNichtLoeschen.Name = "CbHabenkontoNichtLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.CbHabenkontoNichtLoeschen, CType(resources.GetObject("CbHabenkontoNichtLoeschen.ShowHelp"), Boolean))
        Me.CbHabenkontoNichtLoeschen.UseVisualStyleBackColor = True
        '
        'CbBuchungstextNichtLoeschen
        '
        resources.ApplyResources(Me.CbBuchungstextNichtLoeschen, "CbBuchungstextNichtLoeschen")
        Me.CbBuchungstextNichtLoeschen.Name = "CbBuchungstextNichtLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.CbBuchungstextNichtLoeschen, CType(resources.GetObject("CbBuchungstextNichtLoeschen.ShowHelp"), Boolean))
        Me.CbBuchungstextNichtLoeschen.UseVisualStyleBackColor = True
        '
        'CbSaldenlisteKorrigieren
        '
        resources.ApplyResources(Me.CbSaldenlisteKorrigieren, "CbSaldenlisteKorrigieren")
        Me.CbSaldenlisteKorrigieren.Name = "CbSaldenlisteKorrigieren"
        Me.HelpProvider1.SetShowHelp(Me.CbSaldenlisteKorrigieren, CType(resources.GetObject("CbSaldenlisteKorrigieren.ShowHelp"), Boolean))
        Me.CbSaldenlisteKorrigieren.UseVisualStyleBackColor = True
        '
        'CbBelegTextNichtLoeschen
        '
        resources.ApplyResources(Me.CbBelegTextNichtLoeschen, "CbBelegTextNichtLoeschen")
        Me.CbBelegTextNichtLoeschen.Name = "CbBelegTextNichtLoeschen"
        Me.CbBelegTextNichtLoeschen.UseVisualStyleBackColor = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        Me.Label12.Tag = "DEAKTIVIERT, DA NUR NOCH ÜBER HAUSHALTSBUCH/FIBU GEREGELT WIRD"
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
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'panVorgaben
        '
        resources.ApplyResources(Me.panVorgaben, "panVorgaben")
        Me.panVorgaben.Controls.Add(Me.Label22)
        Me.panVorgaben.Controls.Add(Me.Label2)
        Me.panVorgaben.Controls.Add(Me.Label21)
        Me.panVorgaben.Controls.Add(Me.TxtTextDoppelbuchung)
        Me.panVorgaben.Controls.Add(Me.TxtHauptKassenkonto)
        Me.panVorgaben.Controls.Add(Me.TxtHauptGirokonto)
        Me.panVorgaben.Name = "panVorgaben"
        '
        'panOffenePosten
        '
        resources.ApplyResources(Me.panOffenePosten, "panOffenePosten")
        Me.panOffenePosten.Controls.Add(Me.TxtTextNachMahnliste4)
        Me.panOffenePosten.Controls.Add(Me.Label3)
        Me.panOffenePosten.Controls.Add(Me.TxtTextNachMahnliste3)
        Me.panOffenePosten.Controls.Add(Me.Label4)
        Me.panOffenePosten.Controls.Add(Me.TxtTextNachMahnliste2)
        Me.panOffenePosten.Controls.Add(Me.TxtTextVorMahnliste1)
        Me.panOffenePosten.Controls.Add(Me.TxtTextNachMahnliste1)
        Me.panOffenePosten.Controls.Add(Me.TxtTextVorMahnliste2)
        Me.panOffenePosten.Controls.Add(Me.TxtTextVorMahnliste4)
        Me.panOffenePosten.Controls.Add(Me.TxtTextVorMahnliste3)
        Me.panOffenePosten.Name = "panOffenePosten"
        '
        'Einstellungen_FIMAN
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Gray
        Me.Name = "Einstellungen_FIMAN"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panSchnittstellen.ResumeLayout(False)
        Me.panSchnittstellen.PerformLayout()
        Me.panAllgemein.ResumeLayout(False)
        Me.panAllgemein.PerformLayout()
        Me.panBuchen.ResumeLayout(False)
        Me.panBuchen.PerformLayout()
        Me.panVorgaben.ResumeLayout(False)
        Me.panVorgaben.PerformLayout()
        Me.panOffenePosten.ResumeLayout(False)
        Me.panOffenePosten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Option11 As RadioButton
    Friend WithEvents Option10 As RadioButton
    Friend WithEvents Text29 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents TxtTextNachMahnliste4 As TextBox
    Friend WithEvents TxtTextNachMahnliste3 As TextBox
    Friend WithEvents TxtTextNachMahnliste2 As TextBox
    Friend WithEvents TxtTextNachMahnliste1 As TextBox
    Friend WithEvents TxtTextVorMahnliste4 As TextBox
    Friend WithEvents TxtTextVorMahnliste3 As TextBox
    Friend WithEvents TxtTextVorMahnliste2 As TextBox
    Friend WithEvents TxtTextVorMahnliste1 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtHauptGirokonto As TextBox
    Friend WithEvents TxtHauptKassenkonto As TextBox
    Friend WithEvents TxtTextDoppelbuchung As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rdbKontenplan_Format2 As RadioButton
    Friend WithEvents rdbKontenplan_Format1 As RadioButton
    Friend WithEvents rdbKontenplan_Format0 As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblTitel As Label
    Friend WithEvents lbVorgaben As Label
    Friend WithEvents lbOffenePosten As Label
    Friend WithEvents lbSchnittstellen As Label
    Friend WithEvents lbAllgemein As Label
    Friend WithEvents lbBuchen As Label
    Friend WithEvents panBuchen As Panel
    Private WithEvents Label16 As Label
    Private WithEvents Label15 As Label
    Private WithEvents Label12 As Label
    Private WithEvents Label11 As Label
    Private WithEvents Label10 As Label
    Private WithEvents Label9 As Label
    Private WithEvents Label8 As Label
    Private WithEvents Label6 As Label
    Private WithEvents Label1 As Label
    Private WithEvents Label7 As Label
    Friend WithEvents panAllgemein As Panel
    Private WithEvents Label13 As Label
    Private WithEvents Label14 As Label
    Friend WithEvents panOffenePosten As Panel
    Friend WithEvents panSchnittstellen As Panel
    Private WithEvents Label17 As Label
    Private WithEvents Label18 As Label
    Friend WithEvents panVorgaben As Panel
    Friend WithEvents CbKurzzeichenStattKontonummer As CheckBox
    Friend WithEvents CbSteuerAutomatik As CheckBox
    Friend WithEvents CbDatumTextNichtLoeschen As CheckBox
    Friend WithEvents CbSollkontoNichtLoeschen As CheckBox
    Friend WithEvents CbHabenkontoNichtLoeschen As CheckBox
    Friend WithEvents CbBuchungstextNichtLoeschen As CheckBox
    Friend WithEvents CbSaldenlisteKorrigieren As CheckBox
    Friend WithEvents CbBelegTextNichtLoeschen As CheckBox
    Friend WithEvents CbAutomatischeBuchungenINFODatenbank As CheckBox
    Friend WithEvents CbBuchungsdateiAutomatischLoeschen As CheckBox
    Friend WithEvents CbBuchungenEinzelnAbfragen As CheckBox
    Friend WithEvents CbKALKMANAbfrage As CheckBox
    Friend WithEvents CbAssistentEBK As CheckBox
    Friend WithEvents CbErweiterterModusZwischenbilanz As CheckBox
    Friend WithEvents btnUebernehmen As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents btnOK As Button
End Class
