<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Farben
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Farben))
        Me.BtnUebernehmen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbuFarbeJellyBeen = New System.Windows.Forms.RadioButton()
        Me.rbuFarbePurpur = New System.Windows.Forms.RadioButton()
        Me.rbuFarbeGruen = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rbuFarbeStandard = New System.Windows.Forms.RadioButton()
        Me.rbuFarbeBlau = New System.Windows.Forms.RadioButton()
        Me.rbuFarbeSchwarz = New System.Windows.Forms.RadioButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.rtbHintergrund4 = New System.Windows.Forms.RadioButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.rtbHintergrund3 = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.rtbHintergrund2 = New System.Windows.Forms.RadioButton()
        Me.rtbHintergrund1 = New System.Windows.Forms.RadioButton()
        Me.rtbHintergrund0 = New System.Windows.Forms.RadioButton()
        Me.btnSchriftWahlTest = New System.Windows.Forms.Button()
        Me.btnSchriftWahlListen_Standard = New System.Windows.Forms.Button()
        Me.lblSchriftAnzeigeTexte = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_Standard = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbSchriften = New System.Windows.Forms.Label()
        Me.lbHintergrund = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.lbMenueleiste = New System.Windows.Forms.Label()
        Me.panSchriften = New System.Windows.Forms.Panel()
        Me.btnSchriftWahlUeberschriften = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeUeberschriften = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_Ueberweisungen = New System.Windows.Forms.Label()
        Me.btnSchriftWahlListen_Ueberweisungen = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_Nachrichten = New System.Windows.Forms.Label()
        Me.btnSchriftWahlListen_Nachrichten = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_Kursliste = New System.Windows.Forms.Label()
        Me.btnSchriftWahlListen_Kursliste = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_Depotverwaltung = New System.Windows.Forms.Label()
        Me.btnSchriftWahlListen_Depotverwaltung = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_BoerseHeute = New System.Windows.Forms.Label()
        Me.btnSchriftWahlListen_BoerseHeute = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_Kursverwaltung = New System.Windows.Forms.Label()
        Me.btnSchriftWahlListen_Kursverwaltung = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_Saldenliste = New System.Windows.Forms.Label()
        Me.btnSchriftWahlListen_Saldenliste = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeListen_AufEinenBlick = New System.Windows.Forms.Label()
        Me.btnSchriftWahlListen_AufEinenBlick = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSchriftWahlButtons = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSchriftAnzeigeButtons = New System.Windows.Forms.Label()
        Me.panHintergrund = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.panMenueleiste = New System.Windows.Forms.Panel()
        Me.ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.RibbonButton1 = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RibbonButton2 = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.RibbonButton3 = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.RibbonButton4 = New System.Windows.Forms.RibbonButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbuOffice2007 = New System.Windows.Forms.RadioButton()
        Me.rbuOffice2010 = New System.Windows.Forms.RadioButton()
        Me.rbuOffice2013 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbuFarbeHalloween = New System.Windows.Forms.RadioButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.chkDesignerHintergrund = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.panSchriften.SuspendLayout()
        Me.panHintergrund.SuspendLayout()
        Me.panMenueleiste.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnUebernehmen
        '
        resources.ApplyResources(Me.BtnUebernehmen, "BtnUebernehmen")
        Me.BtnUebernehmen.BackColor = System.Drawing.Color.Transparent
        Me.BtnUebernehmen.Image = My.Resources.Resources.I_OK
        Me.BtnUebernehmen.Name = "BtnUebernehmen"
        Me.HelpProvider1.SetShowHelp(Me.BtnUebernehmen, CType(resources.GetObject("BtnUebernehmen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.BtnUebernehmen, resources.GetString("BtnUebernehmen.ToolTip"))
        Me.BtnUebernehmen.UseVisualStyleBackColor = False
        '
        'rbuFarbeJellyBeen
        '
        resources.ApplyResources(Me.rbuFarbeJellyBeen, "rbuFarbeJellyBeen")
        Me.rbuFarbeJellyBeen.ForeColor = System.Drawing.Color.Gray
        Me.rbuFarbeJellyBeen.Name = "rbuFarbeJellyBeen"
        Me.HelpProvider1.SetShowHelp(Me.rbuFarbeJellyBeen, CType(resources.GetObject("rbuFarbeJellyBeen.ShowHelp"), Boolean))
        Me.rbuFarbeJellyBeen.TabStop = True
        Me.rbuFarbeJellyBeen.UseVisualStyleBackColor = True
        '
        'rbuFarbePurpur
        '
        resources.ApplyResources(Me.rbuFarbePurpur, "rbuFarbePurpur")
        Me.rbuFarbePurpur.ForeColor = System.Drawing.Color.Gray
        Me.rbuFarbePurpur.Name = "rbuFarbePurpur"
        Me.HelpProvider1.SetShowHelp(Me.rbuFarbePurpur, CType(resources.GetObject("rbuFarbePurpur.ShowHelp"), Boolean))
        Me.rbuFarbePurpur.TabStop = True
        Me.rbuFarbePurpur.UseVisualStyleBackColor = True
        '
        'rbuFarbeGruen
        '
        resources.ApplyResources(Me.rbuFarbeGruen, "rbuFarbeGruen")
        Me.rbuFarbeGruen.ForeColor = System.Drawing.Color.Gray
        Me.rbuFarbeGruen.Name = "rbuFarbeGruen"
        Me.HelpProvider1.SetShowHelp(Me.rbuFarbeGruen, CType(resources.GetObject("rbuFarbeGruen.ShowHelp"), Boolean))
        Me.rbuFarbeGruen.TabStop = True
        Me.rbuFarbeGruen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'rbuFarbeStandard
        '
        resources.ApplyResources(Me.rbuFarbeStandard, "rbuFarbeStandard")
        Me.rbuFarbeStandard.Checked = True
        Me.rbuFarbeStandard.ForeColor = System.Drawing.Color.Gray
        Me.rbuFarbeStandard.Name = "rbuFarbeStandard"
        Me.HelpProvider1.SetShowHelp(Me.rbuFarbeStandard, CType(resources.GetObject("rbuFarbeStandard.ShowHelp"), Boolean))
        Me.rbuFarbeStandard.TabStop = True
        Me.rbuFarbeStandard.UseVisualStyleBackColor = True
        '
        'rbuFarbeBlau
        '
        resources.ApplyResources(Me.rbuFarbeBlau, "rbuFarbeBlau")
        Me.rbuFarbeBlau.ForeColor = System.Drawing.Color.Gray
        Me.rbuFarbeBlau.Name = "rbuFarbeBlau"
        Me.HelpProvider1.SetShowHelp(Me.rbuFarbeBlau, CType(resources.GetObject("rbuFarbeBlau.ShowHelp"), Boolean))
        Me.rbuFarbeBlau.UseVisualStyleBackColor = True
        '
        'rbuFarbeSchwarz
        '
        resources.ApplyResources(Me.rbuFarbeSchwarz, "rbuFarbeSchwarz")
        Me.rbuFarbeSchwarz.ForeColor = System.Drawing.Color.Gray
        Me.rbuFarbeSchwarz.Name = "rbuFarbeSchwarz"
        Me.HelpProvider1.SetShowHelp(Me.rbuFarbeSchwarz, CType(resources.GetObject("rbuFarbeSchwarz.ShowHelp"), Boolean))
        Me.rbuFarbeSchwarz.TabStop = True
        Me.rbuFarbeSchwarz.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox3, CType(resources.GetObject("PictureBox3.ShowHelp"), Boolean))
        Me.PictureBox3.TabStop = False
        '
        'rtbHintergrund4
        '
        resources.ApplyResources(Me.rtbHintergrund4, "rtbHintergrund4")
        Me.rtbHintergrund4.ForeColor = System.Drawing.Color.Gray
        Me.rtbHintergrund4.Name = "rtbHintergrund4"
        Me.HelpProvider1.SetShowHelp(Me.rtbHintergrund4, CType(resources.GetObject("rtbHintergrund4.ShowHelp"), Boolean))
        Me.rtbHintergrund4.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox7, CType(resources.GetObject("PictureBox7.ShowHelp"), Boolean))
        Me.PictureBox7.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox4, CType(resources.GetObject("PictureBox4.ShowHelp"), Boolean))
        Me.PictureBox4.TabStop = False
        '
        'rtbHintergrund3
        '
        resources.ApplyResources(Me.rtbHintergrund3, "rtbHintergrund3")
        Me.rtbHintergrund3.ForeColor = System.Drawing.Color.Gray
        Me.rtbHintergrund3.Name = "rtbHintergrund3"
        Me.HelpProvider1.SetShowHelp(Me.rtbHintergrund3, CType(resources.GetObject("rtbHintergrund3.ShowHelp"), Boolean))
        Me.rtbHintergrund3.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Green
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox2, CType(resources.GetObject("PictureBox2.ShowHelp"), Boolean))
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'rtbHintergrund2
        '
        resources.ApplyResources(Me.rtbHintergrund2, "rtbHintergrund2")
        Me.rtbHintergrund2.ForeColor = System.Drawing.Color.Gray
        Me.rtbHintergrund2.Name = "rtbHintergrund2"
        Me.HelpProvider1.SetShowHelp(Me.rtbHintergrund2, CType(resources.GetObject("rtbHintergrund2.ShowHelp"), Boolean))
        Me.rtbHintergrund2.UseVisualStyleBackColor = True
        '
        'rtbHintergrund1
        '
        resources.ApplyResources(Me.rtbHintergrund1, "rtbHintergrund1")
        Me.rtbHintergrund1.ForeColor = System.Drawing.Color.Gray
        Me.rtbHintergrund1.Name = "rtbHintergrund1"
        Me.HelpProvider1.SetShowHelp(Me.rtbHintergrund1, CType(resources.GetObject("rtbHintergrund1.ShowHelp"), Boolean))
        Me.rtbHintergrund1.UseVisualStyleBackColor = True
        '
        'rtbHintergrund0
        '
        Me.rtbHintergrund0.Checked = True
        resources.ApplyResources(Me.rtbHintergrund0, "rtbHintergrund0")
        Me.rtbHintergrund0.ForeColor = System.Drawing.Color.Gray
        Me.rtbHintergrund0.Name = "rtbHintergrund0"
        Me.HelpProvider1.SetShowHelp(Me.rtbHintergrund0, CType(resources.GetObject("rtbHintergrund0.ShowHelp"), Boolean))
        Me.rtbHintergrund0.TabStop = True
        Me.rtbHintergrund0.UseVisualStyleBackColor = True
        '
        'btnSchriftWahlTest
        '
        Me.btnSchriftWahlTest.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlTest.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlTest, "btnSchriftWahlTest")
        Me.btnSchriftWahlTest.Name = "btnSchriftWahlTest"
        Me.btnSchriftWahlTest.UseVisualStyleBackColor = False
        '
        'btnSchriftWahlListen_Standard
        '
        Me.btnSchriftWahlListen_Standard.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_Standard.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_Standard, "btnSchriftWahlListen_Standard")
        Me.btnSchriftWahlListen_Standard.Name = "btnSchriftWahlListen_Standard"
        Me.btnSchriftWahlListen_Standard.UseVisualStyleBackColor = False
        '
        'lblSchriftAnzeigeTexte
        '
        Me.lblSchriftAnzeigeTexte.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeTexte, "lblSchriftAnzeigeTexte")
        Me.lblSchriftAnzeigeTexte.Name = "lblSchriftAnzeigeTexte"
        '
        'lblSchriftAnzeigeListen_Standard
        '
        Me.lblSchriftAnzeigeListen_Standard.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_Standard, "lblSchriftAnzeigeListen_Standard")
        Me.lblSchriftAnzeigeListen_Standard.Name = "lblSchriftAnzeigeListen_Standard"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lbSchriften)
        Me.Panel1.Controls.Add(Me.lbHintergrund)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.BtnUebernehmen)
        Me.Panel1.Controls.Add(Me.lbMenueleiste)
        Me.Panel1.Controls.Add(Me.panHintergrund)
        Me.Panel1.Controls.Add(Me.panMenueleiste)
        Me.Panel1.Controls.Add(Me.panSchriften)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'lbSchriften
        '
        resources.ApplyResources(Me.lbSchriften, "lbSchriften")
        Me.lbSchriften.Name = "lbSchriften"
        Me.HelpProvider1.SetShowHelp(Me.lbSchriften, CType(resources.GetObject("lbSchriften.ShowHelp"), Boolean))
        '
        'lbHintergrund
        '
        resources.ApplyResources(Me.lbHintergrund, "lbHintergrund")
        Me.lbHintergrund.Name = "lbHintergrund"
        Me.HelpProvider1.SetShowHelp(Me.lbHintergrund, CType(resources.GetObject("lbHintergrund.ShowHelp"), Boolean))
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'lbMenueleiste
        '
        resources.ApplyResources(Me.lbMenueleiste, "lbMenueleiste")
        Me.lbMenueleiste.Name = "lbMenueleiste"
        Me.HelpProvider1.SetShowHelp(Me.lbMenueleiste, CType(resources.GetObject("lbMenueleiste.ShowHelp"), Boolean))
        '
        'panSchriften
        '
        resources.ApplyResources(Me.panSchriften, "panSchriften")
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlUeberschriften)
        Me.panSchriften.Controls.Add(Me.Label6)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeUeberschriften)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_Ueberweisungen)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_Ueberweisungen)
        Me.panSchriften.Controls.Add(Me.Label9)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_Nachrichten)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_Nachrichten)
        Me.panSchriften.Controls.Add(Me.Label13)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_Kursliste)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_Kursliste)
        Me.panSchriften.Controls.Add(Me.Label17)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_Depotverwaltung)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_Depotverwaltung)
        Me.panSchriften.Controls.Add(Me.Label16)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_BoerseHeute)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_BoerseHeute)
        Me.panSchriften.Controls.Add(Me.Label14)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_Kursverwaltung)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_Kursverwaltung)
        Me.panSchriften.Controls.Add(Me.Label12)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_Saldenliste)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_Saldenliste)
        Me.panSchriften.Controls.Add(Me.Label10)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_AufEinenBlick)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_AufEinenBlick)
        Me.panSchriften.Controls.Add(Me.Label8)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlButtons)
        Me.panSchriften.Controls.Add(Me.Label4)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeButtons)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlTest)
        Me.panSchriften.Controls.Add(Me.Label5)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeListen_Standard)
        Me.panSchriften.Controls.Add(Me.btnSchriftWahlListen_Standard)
        Me.panSchriften.Controls.Add(Me.Label2)
        Me.panSchriften.Controls.Add(Me.Label1)
        Me.panSchriften.Controls.Add(Me.lblSchriftAnzeigeTexte)
        Me.panSchriften.Name = "panSchriften"
        '
        'btnSchriftWahlUeberschriften
        '
        Me.btnSchriftWahlUeberschriften.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlUeberschriften.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlUeberschriften, "btnSchriftWahlUeberschriften")
        Me.btnSchriftWahlUeberschriften.Name = "btnSchriftWahlUeberschriften"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlUeberschriften, CType(resources.GetObject("btnSchriftWahlUeberschriften.ShowHelp"), Boolean))
        Me.btnSchriftWahlUeberschriften.UseVisualStyleBackColor = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeUeberschriften
        '
        resources.ApplyResources(Me.lblSchriftAnzeigeUeberschriften, "lblSchriftAnzeigeUeberschriften")
        Me.lblSchriftAnzeigeUeberschriften.ForeColor = System.Drawing.Color.DimGray
        Me.lblSchriftAnzeigeUeberschriften.Name = "lblSchriftAnzeigeUeberschriften"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeUeberschriften, CType(resources.GetObject("lblSchriftAnzeigeUeberschriften.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeListen_Ueberweisungen
        '
        Me.lblSchriftAnzeigeListen_Ueberweisungen.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_Ueberweisungen, "lblSchriftAnzeigeListen_Ueberweisungen")
        Me.lblSchriftAnzeigeListen_Ueberweisungen.Name = "lblSchriftAnzeigeListen_Ueberweisungen"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeListen_Ueberweisungen, CType(resources.GetObject("lblSchriftAnzeigeListen_Ueberweisungen.ShowHelp"), Boolean))
        '
        'btnSchriftWahlListen_Ueberweisungen
        '
        Me.btnSchriftWahlListen_Ueberweisungen.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_Ueberweisungen.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_Ueberweisungen, "btnSchriftWahlListen_Ueberweisungen")
        Me.btnSchriftWahlListen_Ueberweisungen.Name = "btnSchriftWahlListen_Ueberweisungen"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlListen_Ueberweisungen, CType(resources.GetObject("btnSchriftWahlListen_Ueberweisungen.ShowHelp"), Boolean))
        Me.btnSchriftWahlListen_Ueberweisungen.UseVisualStyleBackColor = False
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeListen_Nachrichten
        '
        Me.lblSchriftAnzeigeListen_Nachrichten.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_Nachrichten, "lblSchriftAnzeigeListen_Nachrichten")
        Me.lblSchriftAnzeigeListen_Nachrichten.Name = "lblSchriftAnzeigeListen_Nachrichten"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeListen_Nachrichten, CType(resources.GetObject("lblSchriftAnzeigeListen_Nachrichten.ShowHelp"), Boolean))
        '
        'btnSchriftWahlListen_Nachrichten
        '
        Me.btnSchriftWahlListen_Nachrichten.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_Nachrichten.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_Nachrichten, "btnSchriftWahlListen_Nachrichten")
        Me.btnSchriftWahlListen_Nachrichten.Name = "btnSchriftWahlListen_Nachrichten"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlListen_Nachrichten, CType(resources.GetObject("btnSchriftWahlListen_Nachrichten.ShowHelp"), Boolean))
        Me.btnSchriftWahlListen_Nachrichten.UseVisualStyleBackColor = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeListen_Kursliste
        '
        Me.lblSchriftAnzeigeListen_Kursliste.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_Kursliste, "lblSchriftAnzeigeListen_Kursliste")
        Me.lblSchriftAnzeigeListen_Kursliste.Name = "lblSchriftAnzeigeListen_Kursliste"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeListen_Kursliste, CType(resources.GetObject("lblSchriftAnzeigeListen_Kursliste.ShowHelp"), Boolean))
        '
        'btnSchriftWahlListen_Kursliste
        '
        Me.btnSchriftWahlListen_Kursliste.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_Kursliste.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_Kursliste, "btnSchriftWahlListen_Kursliste")
        Me.btnSchriftWahlListen_Kursliste.Name = "btnSchriftWahlListen_Kursliste"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlListen_Kursliste, CType(resources.GetObject("btnSchriftWahlListen_Kursliste.ShowHelp"), Boolean))
        Me.btnSchriftWahlListen_Kursliste.UseVisualStyleBackColor = False
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeListen_Depotverwaltung
        '
        Me.lblSchriftAnzeigeListen_Depotverwaltung.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_Depotverwaltung, "lblSchriftAnzeigeListen_Depotverwaltung")
        Me.lblSchriftAnzeigeListen_Depotverwaltung.Name = "lblSchriftAnzeigeListen_Depotverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeListen_Depotverwaltung, CType(resources.GetObject("lblSchriftAnzeigeListen_Depotverwaltung.ShowHelp"), Boolean))
        '
        'btnSchriftWahlListen_Depotverwaltung
        '
        Me.btnSchriftWahlListen_Depotverwaltung.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_Depotverwaltung.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_Depotverwaltung, "btnSchriftWahlListen_Depotverwaltung")
        Me.btnSchriftWahlListen_Depotverwaltung.Name = "btnSchriftWahlListen_Depotverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlListen_Depotverwaltung, CType(resources.GetObject("btnSchriftWahlListen_Depotverwaltung.ShowHelp"), Boolean))
        Me.btnSchriftWahlListen_Depotverwaltung.UseVisualStyleBackColor = False
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeListen_BoerseHeute
        '
        Me.lblSchriftAnzeigeListen_BoerseHeute.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_BoerseHeute, "lblSchriftAnzeigeListen_BoerseHeute")
        Me.lblSchriftAnzeigeListen_BoerseHeute.Name = "lblSchriftAnzeigeListen_BoerseHeute"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeListen_BoerseHeute, CType(resources.GetObject("lblSchriftAnzeigeListen_BoerseHeute.ShowHelp"), Boolean))
        '
        'btnSchriftWahlListen_BoerseHeute
        '
        Me.btnSchriftWahlListen_BoerseHeute.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_BoerseHeute.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_BoerseHeute, "btnSchriftWahlListen_BoerseHeute")
        Me.btnSchriftWahlListen_BoerseHeute.Name = "btnSchriftWahlListen_BoerseHeute"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlListen_BoerseHeute, CType(resources.GetObject("btnSchriftWahlListen_BoerseHeute.ShowHelp"), Boolean))
        Me.btnSchriftWahlListen_BoerseHeute.UseVisualStyleBackColor = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeListen_Kursverwaltung
        '
        Me.lblSchriftAnzeigeListen_Kursverwaltung.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_Kursverwaltung, "lblSchriftAnzeigeListen_Kursverwaltung")
        Me.lblSchriftAnzeigeListen_Kursverwaltung.Name = "lblSchriftAnzeigeListen_Kursverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeListen_Kursverwaltung, CType(resources.GetObject("lblSchriftAnzeigeListen_Kursverwaltung.ShowHelp"), Boolean))
        '
        'btnSchriftWahlListen_Kursverwaltung
        '
        Me.btnSchriftWahlListen_Kursverwaltung.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_Kursverwaltung.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_Kursverwaltung, "btnSchriftWahlListen_Kursverwaltung")
        Me.btnSchriftWahlListen_Kursverwaltung.Name = "btnSchriftWahlListen_Kursverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlListen_Kursverwaltung, CType(resources.GetObject("btnSchriftWahlListen_Kursverwaltung.ShowHelp"), Boolean))
        Me.btnSchriftWahlListen_Kursverwaltung.UseVisualStyleBackColor = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeListen_Saldenliste
        '
        Me.lblSchriftAnzeigeListen_Saldenliste.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_Saldenliste, "lblSchriftAnzeigeListen_Saldenliste")
        Me.lblSchriftAnzeigeListen_Saldenliste.Name = "lblSchriftAnzeigeListen_Saldenliste"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeListen_Saldenliste, CType(resources.GetObject("lblSchriftAnzeigeListen_Saldenliste.ShowHelp"), Boolean))
        '
        'btnSchriftWahlListen_Saldenliste
        '
        Me.btnSchriftWahlListen_Saldenliste.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_Saldenliste.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_Saldenliste, "btnSchriftWahlListen_Saldenliste")
        Me.btnSchriftWahlListen_Saldenliste.Name = "btnSchriftWahlListen_Saldenliste"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlListen_Saldenliste, CType(resources.GetObject("btnSchriftWahlListen_Saldenliste.ShowHelp"), Boolean))
        Me.btnSchriftWahlListen_Saldenliste.UseVisualStyleBackColor = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeListen_AufEinenBlick
        '
        Me.lblSchriftAnzeigeListen_AufEinenBlick.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblSchriftAnzeigeListen_AufEinenBlick, "lblSchriftAnzeigeListen_AufEinenBlick")
        Me.lblSchriftAnzeigeListen_AufEinenBlick.Name = "lblSchriftAnzeigeListen_AufEinenBlick"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeListen_AufEinenBlick, CType(resources.GetObject("lblSchriftAnzeigeListen_AufEinenBlick.ShowHelp"), Boolean))
        '
        'btnSchriftWahlListen_AufEinenBlick
        '
        Me.btnSchriftWahlListen_AufEinenBlick.BackColor = System.Drawing.Color.Transparent
        Me.btnSchriftWahlListen_AufEinenBlick.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlListen_AufEinenBlick, "btnSchriftWahlListen_AufEinenBlick")
        Me.btnSchriftWahlListen_AufEinenBlick.Name = "btnSchriftWahlListen_AufEinenBlick"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlListen_AufEinenBlick, CType(resources.GetObject("btnSchriftWahlListen_AufEinenBlick.ShowHelp"), Boolean))
        Me.btnSchriftWahlListen_AufEinenBlick.UseVisualStyleBackColor = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'btnSchriftWahlButtons
        '
        Me.btnSchriftWahlButtons.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnSchriftWahlButtons, "btnSchriftWahlButtons")
        Me.btnSchriftWahlButtons.Name = "btnSchriftWahlButtons"
        Me.HelpProvider1.SetShowHelp(Me.btnSchriftWahlButtons, CType(resources.GetObject("btnSchriftWahlButtons.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'lblSchriftAnzeigeButtons
        '
        resources.ApplyResources(Me.lblSchriftAnzeigeButtons, "lblSchriftAnzeigeButtons")
        Me.lblSchriftAnzeigeButtons.ForeColor = System.Drawing.Color.DimGray
        Me.lblSchriftAnzeigeButtons.Name = "lblSchriftAnzeigeButtons"
        Me.HelpProvider1.SetShowHelp(Me.lblSchriftAnzeigeButtons, CType(resources.GetObject("lblSchriftAnzeigeButtons.ShowHelp"), Boolean))
        '
        'panHintergrund
        '
        resources.ApplyResources(Me.panHintergrund, "panHintergrund")
        Me.panHintergrund.Controls.Add(Me.chkDesignerHintergrund)
        Me.panHintergrund.Controls.Add(Me.rtbHintergrund0)
        Me.panHintergrund.Controls.Add(Me.Label7)
        Me.panHintergrund.Controls.Add(Me.rtbHintergrund3)
        Me.panHintergrund.Controls.Add(Me.PictureBox3)
        Me.panHintergrund.Controls.Add(Me.PictureBox2)
        Me.panHintergrund.Controls.Add(Me.PictureBox4)
        Me.panHintergrund.Controls.Add(Me.rtbHintergrund4)
        Me.panHintergrund.Controls.Add(Me.PictureBox1)
        Me.panHintergrund.Controls.Add(Me.rtbHintergrund1)
        Me.panHintergrund.Controls.Add(Me.PictureBox7)
        Me.panHintergrund.Controls.Add(Me.rtbHintergrund2)
        Me.panHintergrund.Name = "panHintergrund"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'panMenueleiste
        '
        resources.ApplyResources(Me.panMenueleiste, "panMenueleiste")
        Me.panMenueleiste.Controls.Add(Me.ribbon1)
        Me.panMenueleiste.Controls.Add(Me.Panel3)
        Me.panMenueleiste.Controls.Add(Me.Panel2)
        Me.panMenueleiste.Controls.Add(Me.Label3)
        Me.panMenueleiste.Name = "panMenueleiste"
        '
        'ribbon1
        '
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.Minimized = False
        Me.ribbon1.Name = "ribbon1"
        Me.ribbon1.OrbDropDown.BorderRoundness = 8
        Me.ribbon1.OrbDropDown.Location = CType(resources.GetObject("ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.ribbon1.OrbDropDown.Name = ""
        Me.ribbon1.OrbDropDown.Size = CType(resources.GetObject("ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.ribbon1.OrbImage = Nothing
        Me.ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.ribbon1.OrbText = "Programm"
        Me.ribbon1.QuickAcessToolbar.DropDownButtonVisible = False
        Me.ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.ribbon1, CType(resources.GetObject("ribbon1.ShowHelp"), Boolean))
        Me.ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RibbonButton1)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'RibbonButton1
        '
        Me.RibbonButton1.Image = My.Resources.Resources.fotoBanking
        Me.RibbonButton1.SmallImage = CType(resources.GetObject("RibbonButton1.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonButton1, "RibbonButton1")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RibbonButton2)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'RibbonButton2
        '
        Me.RibbonButton2.Image = My.Resources.Resources.fotoAnlagen
        Me.RibbonButton2.SmallImage = CType(resources.GetObject("RibbonButton2.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonButton2, "RibbonButton2")
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel3)
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel4)
        resources.ApplyResources(Me.RibbonTab2, "RibbonTab2")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.RibbonButton3)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        '
        'RibbonButton3
        '
        Me.RibbonButton3.Image = My.Resources.Resources.fotoBoerse
        Me.RibbonButton3.SmallImage = CType(resources.GetObject("RibbonButton3.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonButton3, "RibbonButton3")
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Items.Add(Me.RibbonButton4)
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        '
        'RibbonButton4
        '
        Me.RibbonButton4.Image = My.Resources.Resources.fotoHaushaltsbuch
        Me.RibbonButton4.SmallImage = CType(resources.GetObject("RibbonButton4.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonButton4, "RibbonButton4")
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbuOffice2007)
        Me.Panel3.Controls.Add(Me.rbuOffice2010)
        Me.Panel3.Controls.Add(Me.rbuOffice2013)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'rbuOffice2007
        '
        resources.ApplyResources(Me.rbuOffice2007, "rbuOffice2007")
        Me.rbuOffice2007.Checked = True
        Me.rbuOffice2007.ForeColor = System.Drawing.Color.Gray
        Me.rbuOffice2007.Name = "rbuOffice2007"
        Me.HelpProvider1.SetShowHelp(Me.rbuOffice2007, CType(resources.GetObject("rbuOffice2007.ShowHelp"), Boolean))
        Me.rbuOffice2007.TabStop = True
        Me.rbuOffice2007.UseVisualStyleBackColor = True
        '
        'rbuOffice2010
        '
        resources.ApplyResources(Me.rbuOffice2010, "rbuOffice2010")
        Me.rbuOffice2010.ForeColor = System.Drawing.Color.Gray
        Me.rbuOffice2010.Name = "rbuOffice2010"
        Me.HelpProvider1.SetShowHelp(Me.rbuOffice2010, CType(resources.GetObject("rbuOffice2010.ShowHelp"), Boolean))
        Me.rbuOffice2010.UseVisualStyleBackColor = True
        '
        'rbuOffice2013
        '
        resources.ApplyResources(Me.rbuOffice2013, "rbuOffice2013")
        Me.rbuOffice2013.ForeColor = System.Drawing.Color.Gray
        Me.rbuOffice2013.Name = "rbuOffice2013"
        Me.HelpProvider1.SetShowHelp(Me.rbuOffice2013, CType(resources.GetObject("rbuOffice2013.ShowHelp"), Boolean))
        Me.rbuOffice2013.TabStop = True
        Me.rbuOffice2013.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbuFarbeStandard)
        Me.Panel2.Controls.Add(Me.rbuFarbeHalloween)
        Me.Panel2.Controls.Add(Me.rbuFarbeBlau)
        Me.Panel2.Controls.Add(Me.rbuFarbePurpur)
        Me.Panel2.Controls.Add(Me.rbuFarbeJellyBeen)
        Me.Panel2.Controls.Add(Me.rbuFarbeGruen)
        Me.Panel2.Controls.Add(Me.rbuFarbeSchwarz)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'rbuFarbeHalloween
        '
        resources.ApplyResources(Me.rbuFarbeHalloween, "rbuFarbeHalloween")
        Me.rbuFarbeHalloween.ForeColor = System.Drawing.Color.Gray
        Me.rbuFarbeHalloween.Name = "rbuFarbeHalloween"
        Me.HelpProvider1.SetShowHelp(Me.rbuFarbeHalloween, CType(resources.GetObject("rbuFarbeHalloween.ShowHelp"), Boolean))
        Me.rbuFarbeHalloween.TabStop = True
        Me.rbuFarbeHalloween.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'chkDesignerHintergrund
        '
        resources.ApplyResources(Me.chkDesignerHintergrund, "chkDesignerHintergrund")
        Me.chkDesignerHintergrund.Name = "chkDesignerHintergrund"
        Me.chkDesignerHintergrund.UseVisualStyleBackColor = True
        '
        'Einstellungen_Farben
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "Einstellungen_Farben"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panSchriften.ResumeLayout(False)
        Me.panSchriften.PerformLayout()
        Me.panHintergrund.ResumeLayout(False)
        Me.panHintergrund.PerformLayout()
        Me.panMenueleiste.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbuFarbeStandard As System.Windows.Forms.RadioButton
    Friend WithEvents rbuFarbeBlau As System.Windows.Forms.RadioButton
    Friend WithEvents rbuFarbeSchwarz As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rtbHintergrund2 As System.Windows.Forms.RadioButton
    Friend WithEvents rtbHintergrund1 As System.Windows.Forms.RadioButton
    Friend WithEvents rtbHintergrund0 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents rtbHintergrund3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbuFarbeJellyBeen As System.Windows.Forms.RadioButton
    Friend WithEvents rbuFarbePurpur As System.Windows.Forms.RadioButton
    Friend WithEvents rbuFarbeGruen As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSchriftWahlTest As System.Windows.Forms.Button
    Friend WithEvents btnSchriftWahlListen_Standard As System.Windows.Forms.Button
    Friend WithEvents lblSchriftAnzeigeTexte As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeListen_Standard As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents rtbHintergrund4 As System.Windows.Forms.RadioButton
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbSchriften As System.Windows.Forms.Label
    Friend WithEvents lbHintergrund As System.Windows.Forms.Label
    Friend WithEvents lbMenueleiste As System.Windows.Forms.Label
    Friend WithEvents panSchriften As System.Windows.Forms.Panel
    Friend WithEvents panHintergrund As System.Windows.Forms.Panel
    Friend WithEvents panMenueleiste As System.Windows.Forms.Panel
    Friend WithEvents btnSchriftWahlButtons As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeButtons As System.Windows.Forms.Label
    Friend WithEvents rbuFarbeHalloween As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rbuOffice2007 As System.Windows.Forms.RadioButton
    Friend WithEvents rbuOffice2010 As System.Windows.Forms.RadioButton
    Friend WithEvents rbuOffice2013 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonTab1 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton1 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel2 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton2 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTab2 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel3 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton3 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel4 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton4 As System.Windows.Forms.RibbonButton
    Friend WithEvents lblSchriftAnzeigeListen_Depotverwaltung As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlListen_Depotverwaltung As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeListen_BoerseHeute As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlListen_BoerseHeute As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeListen_Kursverwaltung As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlListen_Kursverwaltung As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeListen_Saldenliste As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlListen_Saldenliste As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeListen_AufEinenBlick As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlListen_AufEinenBlick As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeListen_Ueberweisungen As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlListen_Ueberweisungen As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeListen_Nachrichten As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlListen_Nachrichten As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeListen_Kursliste As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlListen_Kursliste As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnSchriftWahlUeberschriften As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSchriftAnzeigeUeberschriften As System.Windows.Forms.Label
    Friend WithEvents chkDesignerHintergrund As System.Windows.Forms.CheckBox

End Class
