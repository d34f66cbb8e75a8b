<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Intraday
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
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Intraday))
            Me.TabControl1 = New System.Windows.Forms.TabControl()
            Me.TabPage1 = New System.Windows.Forms.TabPage()
            Me.CheckBox1 = New System.Windows.Forms.CheckBox()
            Me.Label40 = New System.Windows.Forms.Label()
            Me.RbBoerseHeuteManuell = New System.Windows.Forms.RadioButton()
            Me.Label14 = New System.Windows.Forms.Label()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.RbBoerseHeuteAutomatisch = New System.Windows.Forms.RadioButton()
            Me.Label13 = New System.Windows.Forms.Label()
            Me.Panel1 = New System.Windows.Forms.Panel()
            Me.Text6 = New System.Windows.Forms.TextBox()
            Me.Label11 = New System.Windows.Forms.Label()
            Me.RbSchlusskurseManuell = New System.Windows.Forms.RadioButton()
            Me.RbSchlusskurseAktualisierung = New System.Windows.Forms.RadioButton()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.TabPage2 = New System.Windows.Forms.TabPage()
            Me.BtnOeffnungszeiten = New System.Windows.Forms.Button()
            Me.CbBoersenoeffnungszeitenDownloadzeit = New System.Windows.Forms.ComboBox()
            Me.Label30 = New System.Windows.Forms.Label()
            Me.LblLetzteAktualisierungEnde = New System.Windows.Forms.Label()
            Me.LblBoersenFeiertage = New System.Windows.Forms.Label()
            Me.Label19 = New System.Windows.Forms.Label()
            Me.LblLetzteAktualisierungTime = New System.Windows.Forms.Label()
            Me.LblLetzteAktualisierungDate = New System.Windows.Forms.Label()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.ChkFtpUpload = New System.Windows.Forms.CheckBox()
            Me.Button2 = New System.Windows.Forms.Button()
            Me.Label47 = New System.Windows.Forms.Label()
            Me.PictureBox2 = New System.Windows.Forms.PictureBox()
            Me.btnKursanbieter = New System.Windows.Forms.Button()
            Me.Label44 = New System.Windows.Forms.Label()
            Me.Label41 = New System.Windows.Forms.Label()
            Me.Text5 = New System.Windows.Forms.TextBox()
            Me.ChkAutomatischerImport = New System.Windows.Forms.CheckBox()
            Me.Label9 = New System.Windows.Forms.Label()
            Me.Label7 = New System.Windows.Forms.Label()
            Me.ChkAutomatischeAktualisierung = New System.Windows.Forms.CheckBox()
            Me.Label10 = New System.Windows.Forms.Label()
            Me.RbMethodeEinzelkurse = New System.Windows.Forms.RadioButton()
            Me.RbMethodeSammelkurse = New System.Windows.Forms.RadioButton()
            Me.Picture13 = New System.Windows.Forms.Panel()
            Me.RbQuelleISIN = New System.Windows.Forms.RadioButton()
            Me.RbQuelleWKN = New System.Windows.Forms.RadioButton()
            Me.RbQuelleDatenbank = New System.Windows.Forms.RadioButton()
            Me.Label27 = New System.Windows.Forms.Label()
            Me.Label4 = New System.Windows.Forms.Label()
            Me.Label26 = New System.Windows.Forms.Label()
            Me.Label15 = New System.Windows.Forms.Label()
            Me.TabPage3 = New System.Windows.Forms.TabPage()
            Me.CbBoersenoeffnungszeit = New System.Windows.Forms.ComboBox()
            Me.Label32 = New System.Windows.Forms.Label()
            Me.Label31 = New System.Windows.Forms.Label()
            Me.TxtIntervallAktualisierungKurse = New System.Windows.Forms.TextBox()
            Me.btnStelenpfad = New System.Windows.Forms.Button()
            Me.txtStelenPfad = New System.Windows.Forms.TextBox()
            Me.Label53 = New System.Windows.Forms.Label()
            Me.chkStelenexport = New System.Windows.Forms.CheckBox()
            Me.Label52 = New System.Windows.Forms.Label()
            Me.Label51 = New System.Windows.Forms.Label()
            Me.TxtIntervallAktualisierungNachrichten = New System.Windows.Forms.TextBox()
            Me.txtBoersenschlussZeit2 = New System.Windows.Forms.TextBox()
            Me.txtBoersenschlussZeit1 = New System.Windows.Forms.TextBox()
            Me.Label48 = New System.Windows.Forms.Label()
            Me.Label49 = New System.Windows.Forms.Label()
            Me.Option62 = New System.Windows.Forms.RadioButton()
            Me.Option61 = New System.Windows.Forms.RadioButton()
            Me.Option60 = New System.Windows.Forms.RadioButton()
            Me.Check_Wochentag1 = New System.Windows.Forms.CheckBox()
            Me.Check_Wochentag7 = New System.Windows.Forms.CheckBox()
            Me.Check_Wochentag6 = New System.Windows.Forms.CheckBox()
            Me.Check_Wochentag5 = New System.Windows.Forms.CheckBox()
            Me.Check_Wochentag4 = New System.Windows.Forms.CheckBox()
            Me.Check_Wochentag3 = New System.Windows.Forms.CheckBox()
            Me.Check_Wochentag2 = New System.Windows.Forms.CheckBox()
            Me.txtIntervallIntraday = New System.Windows.Forms.TextBox()
            Me.Label8 = New System.Windows.Forms.Label()
            Me.Label6 = New System.Windows.Forms.Label()
            Me.Label5 = New System.Windows.Forms.Label()
            Me.Label16 = New System.Windows.Forms.Label()
            Me.Label39 = New System.Windows.Forms.Label()
            Me.TabPage4 = New System.Windows.Forms.TabPage()
            Me.Check1017 = New System.Windows.Forms.CheckBox()
            Me.Check103 = New System.Windows.Forms.CheckBox()
            Me.Check1016 = New System.Windows.Forms.CheckBox()
            Me.Check109 = New System.Windows.Forms.CheckBox()
            Me.Check1014 = New System.Windows.Forms.CheckBox()
            Me.Check1013 = New System.Windows.Forms.CheckBox()
            Me.Label12 = New System.Windows.Forms.Label()
            Me.Label17 = New System.Windows.Forms.Label()
            Me.Label45 = New System.Windows.Forms.Label()
            Me.TabPage6 = New System.Windows.Forms.TabPage()
            Me.BtnNewsAnbieterLoeschen = New System.Windows.Forms.Button()
            Me.BtnNewsAnbieterHinzufuegen = New System.Windows.Forms.Button()
            Me.lbNewsanbieter = New System.Windows.Forms.ListBox()
            Me.PictureBox1 = New System.Windows.Forms.PictureBox()
            Me.Label29 = New System.Windows.Forms.Label()
            Me.Label18 = New System.Windows.Forms.Label()
            Me.Label20 = New System.Windows.Forms.Label()
            Me.Label24 = New System.Windows.Forms.Label()
            Me.Label25 = New System.Windows.Forms.Label()
            Me.Label43 = New System.Windows.Forms.Label()
            Me.TabPage5 = New System.Windows.Forms.TabPage()
            Me.Panel2 = New System.Windows.Forms.Panel()
            Me.Option32 = New System.Windows.Forms.RadioButton()
            Me.Option31 = New System.Windows.Forms.RadioButton()
            Me.Option30 = New System.Windows.Forms.RadioButton()
            Me.Label21 = New System.Windows.Forms.Label()
            Me.Label28 = New System.Windows.Forms.Label()
            Me.Label22 = New System.Windows.Forms.Label()
            Me.Label23 = New System.Windows.Forms.Label()
            Me.Label42 = New System.Windows.Forms.Label()
            Me.btnOK = New System.Windows.Forms.Button()
            Me.btnAbbrechen = New System.Windows.Forms.Button()
            Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
            Me.Panel5 = New System.Windows.Forms.Panel()
            Me.TabControl1.SuspendLayout()
            Me.TabPage1.SuspendLayout()
            Me.Panel1.SuspendLayout()
            Me.TabPage2.SuspendLayout()
            CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Picture13.SuspendLayout()
            Me.TabPage3.SuspendLayout()
            Me.TabPage4.SuspendLayout()
            Me.TabPage6.SuspendLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TabPage5.SuspendLayout()
            Me.Panel2.SuspendLayout()
            Me.Panel5.SuspendLayout()
            Me.SuspendLayout()
            '
            'TabControl1
            '
            resources.ApplyResources(Me.TabControl1, "TabControl1")
            Me.TabControl1.Controls.Add(Me.TabPage1)
            Me.TabControl1.Controls.Add(Me.TabPage2)
            Me.TabControl1.Controls.Add(Me.TabPage3)
            Me.TabControl1.Controls.Add(Me.TabPage4)
            Me.TabControl1.Controls.Add(Me.TabPage6)
            Me.TabControl1.Controls.Add(Me.TabPage5)
            Me.TabControl1.Name = "TabControl1"
            Me.TabControl1.SelectedIndex = 0
            Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
            '
            'TabPage1
            '
            Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.TabPage1.Controls.Add(Me.CheckBox1)
            Me.TabPage1.Controls.Add(Me.Label40)
            Me.TabPage1.Controls.Add(Me.RbBoerseHeuteManuell)
            Me.TabPage1.Controls.Add(Me.Label14)
            Me.TabPage1.Controls.Add(Me.Label2)
            Me.TabPage1.Controls.Add(Me.RbBoerseHeuteAutomatisch)
            Me.TabPage1.Controls.Add(Me.Label13)
            Me.TabPage1.Controls.Add(Me.Panel1)
            Me.TabPage1.ForeColor = System.Drawing.Color.White
            resources.ApplyResources(Me.TabPage1, "TabPage1")
            Me.TabPage1.Name = "TabPage1"
            Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
            '
            'CheckBox1
            '
            resources.ApplyResources(Me.CheckBox1, "CheckBox1")
            Me.CheckBox1.Name = "CheckBox1"
            Me.HelpProvider1.SetShowHelp(Me.CheckBox1, CType(resources.GetObject("CheckBox1.ShowHelp"), Boolean))
            Me.CheckBox1.UseVisualStyleBackColor = True
            '
            'Label40
            '
            Me.Label40.BackColor = System.Drawing.Color.Yellow
            Me.Label40.ForeColor = System.Drawing.Color.Blue
            resources.ApplyResources(Me.Label40, "Label40")
            Me.Label40.Name = "Label40"
            Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
            '
            'RbBoerseHeuteManuell
            '
            resources.ApplyResources(Me.RbBoerseHeuteManuell, "RbBoerseHeuteManuell")
            Me.RbBoerseHeuteManuell.Checked = True
            Me.RbBoerseHeuteManuell.Name = "RbBoerseHeuteManuell"
            Me.HelpProvider1.SetShowHelp(Me.RbBoerseHeuteManuell, CType(resources.GetObject("RbBoerseHeuteManuell.ShowHelp"), Boolean))
            Me.RbBoerseHeuteManuell.TabStop = True
            Me.RbBoerseHeuteManuell.UseVisualStyleBackColor = True
            '
            'Label14
            '
            resources.ApplyResources(Me.Label14, "Label14")
            Me.Label14.Name = "Label14"
            Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
            '
            'Label2
            '
            resources.ApplyResources(Me.Label2, "Label2")
            Me.Label2.Name = "Label2"
            Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
            '
            'RbBoerseHeuteAutomatisch
            '
            resources.ApplyResources(Me.RbBoerseHeuteAutomatisch, "RbBoerseHeuteAutomatisch")
            Me.RbBoerseHeuteAutomatisch.Name = "RbBoerseHeuteAutomatisch"
            Me.HelpProvider1.SetShowHelp(Me.RbBoerseHeuteAutomatisch, CType(resources.GetObject("RbBoerseHeuteAutomatisch.ShowHelp"), Boolean))
            Me.RbBoerseHeuteAutomatisch.UseVisualStyleBackColor = True
            '
            'Label13
            '
            resources.ApplyResources(Me.Label13, "Label13")
            Me.Label13.Name = "Label13"
            Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
            '
            'Panel1
            '
            Me.Panel1.Controls.Add(Me.Text6)
            Me.Panel1.Controls.Add(Me.Label11)
            Me.Panel1.Controls.Add(Me.RbSchlusskurseManuell)
            Me.Panel1.Controls.Add(Me.RbSchlusskurseAktualisierung)
            Me.Panel1.Controls.Add(Me.Label3)
            resources.ApplyResources(Me.Panel1, "Panel1")
            Me.Panel1.Name = "Panel1"
            Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
            '
            'Text6
            '
            resources.ApplyResources(Me.Text6, "Text6")
            Me.Text6.Name = "Text6"
            Me.HelpProvider1.SetShowHelp(Me.Text6, CType(resources.GetObject("Text6.ShowHelp"), Boolean))
            '
            'Label11
            '
            resources.ApplyResources(Me.Label11, "Label11")
            Me.Label11.Name = "Label11"
            Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
            '
            'RbSchlusskurseManuell
            '
            resources.ApplyResources(Me.RbSchlusskurseManuell, "RbSchlusskurseManuell")
            Me.RbSchlusskurseManuell.Name = "RbSchlusskurseManuell"
            Me.HelpProvider1.SetShowHelp(Me.RbSchlusskurseManuell, CType(resources.GetObject("RbSchlusskurseManuell.ShowHelp"), Boolean))
            Me.RbSchlusskurseManuell.TabStop = True
            Me.RbSchlusskurseManuell.UseVisualStyleBackColor = True
            '
            'RbSchlusskurseAktualisierung
            '
            resources.ApplyResources(Me.RbSchlusskurseAktualisierung, "RbSchlusskurseAktualisierung")
            Me.RbSchlusskurseAktualisierung.Name = "RbSchlusskurseAktualisierung"
            Me.HelpProvider1.SetShowHelp(Me.RbSchlusskurseAktualisierung, CType(resources.GetObject("RbSchlusskurseAktualisierung.ShowHelp"), Boolean))
            Me.RbSchlusskurseAktualisierung.TabStop = True
            Me.RbSchlusskurseAktualisierung.UseVisualStyleBackColor = True
            '
            'Label3
            '
            resources.ApplyResources(Me.Label3, "Label3")
            Me.Label3.Name = "Label3"
            Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
            '
            'TabPage2
            '
            Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.TabPage2.Controls.Add(Me.BtnOeffnungszeiten)
            Me.TabPage2.Controls.Add(Me.CbBoersenoeffnungszeitenDownloadzeit)
            Me.TabPage2.Controls.Add(Me.Label30)
            Me.TabPage2.Controls.Add(Me.LblLetzteAktualisierungEnde)
            Me.TabPage2.Controls.Add(Me.LblBoersenFeiertage)
            Me.TabPage2.Controls.Add(Me.Label19)
            Me.TabPage2.Controls.Add(Me.LblLetzteAktualisierungTime)
            Me.TabPage2.Controls.Add(Me.LblLetzteAktualisierungDate)
            Me.TabPage2.Controls.Add(Me.Label1)
            Me.TabPage2.Controls.Add(Me.ChkFtpUpload)
            Me.TabPage2.Controls.Add(Me.Button2)
            Me.TabPage2.Controls.Add(Me.Label47)
            Me.TabPage2.Controls.Add(Me.PictureBox2)
            Me.TabPage2.Controls.Add(Me.btnKursanbieter)
            Me.TabPage2.Controls.Add(Me.Label44)
            Me.TabPage2.Controls.Add(Me.Label41)
            Me.TabPage2.Controls.Add(Me.Text5)
            Me.TabPage2.Controls.Add(Me.ChkAutomatischerImport)
            Me.TabPage2.Controls.Add(Me.Label9)
            Me.TabPage2.Controls.Add(Me.Label7)
            Me.TabPage2.Controls.Add(Me.ChkAutomatischeAktualisierung)
            Me.TabPage2.Controls.Add(Me.Label10)
            Me.TabPage2.Controls.Add(Me.RbMethodeEinzelkurse)
            Me.TabPage2.Controls.Add(Me.RbMethodeSammelkurse)
            Me.TabPage2.Controls.Add(Me.Picture13)
            Me.TabPage2.Controls.Add(Me.Label27)
            Me.TabPage2.Controls.Add(Me.Label4)
            Me.TabPage2.Controls.Add(Me.Label26)
            Me.TabPage2.Controls.Add(Me.Label15)
            Me.TabPage2.ForeColor = System.Drawing.Color.White
            resources.ApplyResources(Me.TabPage2, "TabPage2")
            Me.TabPage2.Name = "TabPage2"
            Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
            '
            'BtnOeffnungszeiten
            '
            Me.BtnOeffnungszeiten.BackColor = System.Drawing.Color.Transparent
            Me.BtnOeffnungszeiten.ForeColor = System.Drawing.SystemColors.ControlText
            Me.BtnOeffnungszeiten.Image = My.Resources.Resources.Uhr3
            resources.ApplyResources(Me.BtnOeffnungszeiten, "BtnOeffnungszeiten")
            Me.BtnOeffnungszeiten.Name = "BtnOeffnungszeiten"
            Me.HelpProvider1.SetShowHelp(Me.BtnOeffnungszeiten, CType(resources.GetObject("BtnOeffnungszeiten.ShowHelp"), Boolean))
            Me.BtnOeffnungszeiten.UseVisualStyleBackColor = False
            '
            'CbBoersenoeffnungszeitenDownloadzeit
            '
            Me.CbBoersenoeffnungszeitenDownloadzeit.FormattingEnabled = True
            resources.ApplyResources(Me.CbBoersenoeffnungszeitenDownloadzeit, "CbBoersenoeffnungszeitenDownloadzeit")
            Me.CbBoersenoeffnungszeitenDownloadzeit.Name = "CbBoersenoeffnungszeitenDownloadzeit"
            '
            'Label30
            '
            resources.ApplyResources(Me.Label30, "Label30")
            Me.Label30.Name = "Label30"
            Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
            '
            'LblLetzteAktualisierungEnde
            '
            resources.ApplyResources(Me.LblLetzteAktualisierungEnde, "LblLetzteAktualisierungEnde")
            Me.LblLetzteAktualisierungEnde.Name = "LblLetzteAktualisierungEnde"
            Me.HelpProvider1.SetShowHelp(Me.LblLetzteAktualisierungEnde, CType(resources.GetObject("LblLetzteAktualisierungEnde.ShowHelp"), Boolean))
            '
            'LblBoersenFeiertage
            '
            resources.ApplyResources(Me.LblBoersenFeiertage, "LblBoersenFeiertage")
            Me.LblBoersenFeiertage.Name = "LblBoersenFeiertage"
            Me.HelpProvider1.SetShowHelp(Me.LblBoersenFeiertage, CType(resources.GetObject("LblBoersenFeiertage.ShowHelp"), Boolean))
            '
            'Label19
            '
            resources.ApplyResources(Me.Label19, "Label19")
            Me.Label19.Name = "Label19"
            Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
            '
            'LblLetzteAktualisierungTime
            '
            resources.ApplyResources(Me.LblLetzteAktualisierungTime, "LblLetzteAktualisierungTime")
            Me.LblLetzteAktualisierungTime.Name = "LblLetzteAktualisierungTime"
            Me.HelpProvider1.SetShowHelp(Me.LblLetzteAktualisierungTime, CType(resources.GetObject("LblLetzteAktualisierungTime.ShowHelp"), Boolean))
            '
            'LblLetzteAktualisierungDate
            '
            resources.ApplyResources(Me.LblLetzteAktualisierungDate, "LblLetzteAktualisierungDate")
            Me.LblLetzteAktualisierungDate.Name = "LblLetzteAktualisierungDate"
            Me.HelpProvider1.SetShowHelp(Me.LblLetzteAktualisierungDate, CType(resources.GetObject("LblLetzteAktualisierungDate.ShowHelp"), Boolean))
            '
            'Label1
            '
            resources.ApplyResources(Me.Label1, "Label1")
            Me.Label1.Name = "Label1"
            Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
            '
            'ChkFtpUpload
            '
            resources.ApplyResources(Me.ChkFtpUpload, "ChkFtpUpload")
            Me.ChkFtpUpload.Name = "ChkFtpUpload"
            Me.HelpProvider1.SetShowHelp(Me.ChkFtpUpload, CType(resources.GetObject("ChkFtpUpload.ShowHelp"), Boolean))
            Me.ChkFtpUpload.UseVisualStyleBackColor = True
            '
            'Button2
            '
            Me.Button2.BackColor = System.Drawing.Color.Transparent
            resources.ApplyResources(Me.Button2, "Button2")
            Me.Button2.Name = "Button2"
            Me.Button2.UseVisualStyleBackColor = False
            '
            'Label47
            '
            Me.Label47.BackColor = System.Drawing.Color.Transparent
            Me.Label47.ForeColor = System.Drawing.Color.Blue
            resources.ApplyResources(Me.Label47, "Label47")
            Me.Label47.Name = "Label47"
            Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
            '
            'PictureBox2
            '
            Me.PictureBox2.Image = My.Resources.Resources.I_Info2
            resources.ApplyResources(Me.PictureBox2, "PictureBox2")
            Me.PictureBox2.Name = "PictureBox2"
            Me.HelpProvider1.SetShowHelp(Me.PictureBox2, CType(resources.GetObject("PictureBox2.ShowHelp"), Boolean))
            Me.PictureBox2.TabStop = False
            '
            'btnKursanbieter
            '
            Me.btnKursanbieter.BackColor = System.Drawing.Color.Transparent
            Me.btnKursanbieter.ForeColor = System.Drawing.SystemColors.ControlText
            Me.btnKursanbieter.Image = My.Resources.Resources.Vista_rechts
            resources.ApplyResources(Me.btnKursanbieter, "btnKursanbieter")
            Me.btnKursanbieter.Name = "btnKursanbieter"
            Me.HelpProvider1.SetShowHelp(Me.btnKursanbieter, CType(resources.GetObject("btnKursanbieter.ShowHelp"), Boolean))
            Me.btnKursanbieter.UseVisualStyleBackColor = False
            '
            'Label44
            '
            Me.Label44.BackColor = System.Drawing.Color.Yellow
            Me.Label44.ForeColor = System.Drawing.Color.Blue
            resources.ApplyResources(Me.Label44, "Label44")
            Me.Label44.Name = "Label44"
            Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
            '
            'Label41
            '
            Me.Label41.BackColor = System.Drawing.Color.Yellow
            Me.Label41.ForeColor = System.Drawing.Color.Blue
            resources.ApplyResources(Me.Label41, "Label41")
            Me.Label41.Name = "Label41"
            Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
            '
            'Text5
            '
            Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.Text5.ForeColor = System.Drawing.Color.Yellow
            resources.ApplyResources(Me.Text5, "Text5")
            Me.Text5.Name = "Text5"
            Me.HelpProvider1.SetShowHelp(Me.Text5, CType(resources.GetObject("Text5.ShowHelp"), Boolean))
            '
            'ChkAutomatischerImport
            '
            resources.ApplyResources(Me.ChkAutomatischerImport, "ChkAutomatischerImport")
            Me.ChkAutomatischerImport.Name = "ChkAutomatischerImport"
            Me.HelpProvider1.SetShowHelp(Me.ChkAutomatischerImport, CType(resources.GetObject("ChkAutomatischerImport.ShowHelp"), Boolean))
            Me.ChkAutomatischerImport.UseVisualStyleBackColor = True
            '
            'Label9
            '
            resources.ApplyResources(Me.Label9, "Label9")
            Me.Label9.Name = "Label9"
            Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
            '
            'Label7
            '
            resources.ApplyResources(Me.Label7, "Label7")
            Me.Label7.Name = "Label7"
            Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
            '
            'ChkAutomatischeAktualisierung
            '
            resources.ApplyResources(Me.ChkAutomatischeAktualisierung, "ChkAutomatischeAktualisierung")
            Me.ChkAutomatischeAktualisierung.Name = "ChkAutomatischeAktualisierung"
            Me.HelpProvider1.SetShowHelp(Me.ChkAutomatischeAktualisierung, CType(resources.GetObject("ChkAutomatischeAktualisierung.ShowHelp"), Boolean))
            Me.ChkAutomatischeAktualisierung.UseVisualStyleBackColor = True
            '
            'Label10
            '
            resources.ApplyResources(Me.Label10, "Label10")
            Me.Label10.Name = "Label10"
            Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
            '
            'RbMethodeEinzelkurse
            '
            resources.ApplyResources(Me.RbMethodeEinzelkurse, "RbMethodeEinzelkurse")
            Me.RbMethodeEinzelkurse.Checked = True
            Me.RbMethodeEinzelkurse.Name = "RbMethodeEinzelkurse"
            Me.HelpProvider1.SetShowHelp(Me.RbMethodeEinzelkurse, CType(resources.GetObject("RbMethodeEinzelkurse.ShowHelp"), Boolean))
            Me.RbMethodeEinzelkurse.TabStop = True
            Me.RbMethodeEinzelkurse.UseVisualStyleBackColor = True
            '
            'RbMethodeSammelkurse
            '
            resources.ApplyResources(Me.RbMethodeSammelkurse, "RbMethodeSammelkurse")
            Me.RbMethodeSammelkurse.Name = "RbMethodeSammelkurse"
            Me.HelpProvider1.SetShowHelp(Me.RbMethodeSammelkurse, CType(resources.GetObject("RbMethodeSammelkurse.ShowHelp"), Boolean))
            Me.RbMethodeSammelkurse.UseVisualStyleBackColor = True
            '
            'Picture13
            '
            Me.Picture13.Controls.Add(Me.RbQuelleISIN)
            Me.Picture13.Controls.Add(Me.RbQuelleWKN)
            Me.Picture13.Controls.Add(Me.RbQuelleDatenbank)
            resources.ApplyResources(Me.Picture13, "Picture13")
            Me.Picture13.Name = "Picture13"
            Me.HelpProvider1.SetShowHelp(Me.Picture13, CType(resources.GetObject("Picture13.ShowHelp"), Boolean))
            '
            'RbQuelleISIN
            '
            resources.ApplyResources(Me.RbQuelleISIN, "RbQuelleISIN")
            Me.RbQuelleISIN.Name = "RbQuelleISIN"
            Me.HelpProvider1.SetShowHelp(Me.RbQuelleISIN, CType(resources.GetObject("RbQuelleISIN.ShowHelp"), Boolean))
            Me.RbQuelleISIN.TabStop = True
            Me.RbQuelleISIN.UseVisualStyleBackColor = True
            '
            'RbQuelleWKN
            '
            resources.ApplyResources(Me.RbQuelleWKN, "RbQuelleWKN")
            Me.RbQuelleWKN.Name = "RbQuelleWKN"
            Me.HelpProvider1.SetShowHelp(Me.RbQuelleWKN, CType(resources.GetObject("RbQuelleWKN.ShowHelp"), Boolean))
            Me.RbQuelleWKN.TabStop = True
            Me.RbQuelleWKN.UseVisualStyleBackColor = True
            '
            'RbQuelleDatenbank
            '
            resources.ApplyResources(Me.RbQuelleDatenbank, "RbQuelleDatenbank")
            Me.RbQuelleDatenbank.Name = "RbQuelleDatenbank"
            Me.HelpProvider1.SetShowHelp(Me.RbQuelleDatenbank, CType(resources.GetObject("RbQuelleDatenbank.ShowHelp"), Boolean))
            Me.RbQuelleDatenbank.TabStop = True
            Me.RbQuelleDatenbank.UseVisualStyleBackColor = True
            '
            'Label27
            '
            resources.ApplyResources(Me.Label27, "Label27")
            Me.Label27.Name = "Label27"
            Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
            '
            'Label4
            '
            resources.ApplyResources(Me.Label4, "Label4")
            Me.Label4.Name = "Label4"
            Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
            '
            'Label26
            '
            resources.ApplyResources(Me.Label26, "Label26")
            Me.Label26.Name = "Label26"
            Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
            '
            'Label15
            '
            resources.ApplyResources(Me.Label15, "Label15")
            Me.Label15.Name = "Label15"
            Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
            '
            'TabPage3
            '
            Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.TabPage3.Controls.Add(Me.CbBoersenoeffnungszeit)
            Me.TabPage3.Controls.Add(Me.Label32)
            Me.TabPage3.Controls.Add(Me.Label31)
            Me.TabPage3.Controls.Add(Me.TxtIntervallAktualisierungKurse)
            Me.TabPage3.Controls.Add(Me.btnStelenpfad)
            Me.TabPage3.Controls.Add(Me.txtStelenPfad)
            Me.TabPage3.Controls.Add(Me.Label53)
            Me.TabPage3.Controls.Add(Me.chkStelenexport)
            Me.TabPage3.Controls.Add(Me.Label52)
            Me.TabPage3.Controls.Add(Me.Label51)
            Me.TabPage3.Controls.Add(Me.TxtIntervallAktualisierungNachrichten)
            Me.TabPage3.Controls.Add(Me.txtBoersenschlussZeit2)
            Me.TabPage3.Controls.Add(Me.txtBoersenschlussZeit1)
            Me.TabPage3.Controls.Add(Me.Label48)
            Me.TabPage3.Controls.Add(Me.Label49)
            Me.TabPage3.Controls.Add(Me.Option62)
            Me.TabPage3.Controls.Add(Me.Option61)
            Me.TabPage3.Controls.Add(Me.Option60)
            Me.TabPage3.Controls.Add(Me.Check_Wochentag1)
            Me.TabPage3.Controls.Add(Me.Check_Wochentag7)
            Me.TabPage3.Controls.Add(Me.Check_Wochentag6)
            Me.TabPage3.Controls.Add(Me.Check_Wochentag5)
            Me.TabPage3.Controls.Add(Me.Check_Wochentag4)
            Me.TabPage3.Controls.Add(Me.Check_Wochentag3)
            Me.TabPage3.Controls.Add(Me.Check_Wochentag2)
            Me.TabPage3.Controls.Add(Me.txtIntervallIntraday)
            Me.TabPage3.Controls.Add(Me.Label8)
            Me.TabPage3.Controls.Add(Me.Label6)
            Me.TabPage3.Controls.Add(Me.Label5)
            Me.TabPage3.Controls.Add(Me.Label16)
            Me.TabPage3.Controls.Add(Me.Label39)
            Me.TabPage3.ForeColor = System.Drawing.Color.White
            resources.ApplyResources(Me.TabPage3, "TabPage3")
            Me.TabPage3.Name = "TabPage3"
            Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
            '
            'CbBoersenoeffnungszeit
            '
            Me.CbBoersenoeffnungszeit.FormattingEnabled = True
            resources.ApplyResources(Me.CbBoersenoeffnungszeit, "CbBoersenoeffnungszeit")
            Me.CbBoersenoeffnungszeit.Name = "CbBoersenoeffnungszeit"
            Me.HelpProvider1.SetShowHelp(Me.CbBoersenoeffnungszeit, CType(resources.GetObject("CbBoersenoeffnungszeit.ShowHelp"), Boolean))
            '
            'Label32
            '
            resources.ApplyResources(Me.Label32, "Label32")
            Me.Label32.Name = "Label32"
            Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
            '
            'Label31
            '
            resources.ApplyResources(Me.Label31, "Label31")
            Me.Label31.Name = "Label31"
            Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
            '
            'TxtIntervallAktualisierungKurse
            '
            Me.TxtIntervallAktualisierungKurse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.TxtIntervallAktualisierungKurse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.TxtIntervallAktualisierungKurse.ForeColor = System.Drawing.Color.Yellow
            resources.ApplyResources(Me.TxtIntervallAktualisierungKurse, "TxtIntervallAktualisierungKurse")
            Me.TxtIntervallAktualisierungKurse.Name = "TxtIntervallAktualisierungKurse"
            Me.HelpProvider1.SetShowHelp(Me.TxtIntervallAktualisierungKurse, CType(resources.GetObject("TxtIntervallAktualisierungKurse.ShowHelp"), Boolean))
            '
            'btnStelenpfad
            '
            Me.btnStelenpfad.BackColor = System.Drawing.Color.Transparent
            Me.btnStelenpfad.ForeColor = System.Drawing.SystemColors.ControlText
            resources.ApplyResources(Me.btnStelenpfad, "btnStelenpfad")
            Me.btnStelenpfad.Name = "btnStelenpfad"
            Me.HelpProvider1.SetShowHelp(Me.btnStelenpfad, CType(resources.GetObject("btnStelenpfad.ShowHelp"), Boolean))
            Me.btnStelenpfad.UseVisualStyleBackColor = False
            '
            'txtStelenPfad
            '
            Me.txtStelenPfad.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.txtStelenPfad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtStelenPfad.ForeColor = System.Drawing.Color.Yellow
            resources.ApplyResources(Me.txtStelenPfad, "txtStelenPfad")
            Me.txtStelenPfad.Name = "txtStelenPfad"
            Me.HelpProvider1.SetShowHelp(Me.txtStelenPfad, CType(resources.GetObject("txtStelenPfad.ShowHelp"), Boolean))
            '
            'Label53
            '
            resources.ApplyResources(Me.Label53, "Label53")
            Me.Label53.Name = "Label53"
            Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
            '
            'chkStelenexport
            '
            resources.ApplyResources(Me.chkStelenexport, "chkStelenexport")
            Me.chkStelenexport.Name = "chkStelenexport"
            Me.HelpProvider1.SetShowHelp(Me.chkStelenexport, CType(resources.GetObject("chkStelenexport.ShowHelp"), Boolean))
            Me.chkStelenexport.UseVisualStyleBackColor = True
            '
            'Label52
            '
            resources.ApplyResources(Me.Label52, "Label52")
            Me.Label52.Name = "Label52"
            Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"), Boolean))
            '
            'Label51
            '
            resources.ApplyResources(Me.Label51, "Label51")
            Me.Label51.Name = "Label51"
            Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
            '
            'TxtIntervallAktualisierungNachrichten
            '
            Me.TxtIntervallAktualisierungNachrichten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.TxtIntervallAktualisierungNachrichten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.TxtIntervallAktualisierungNachrichten.ForeColor = System.Drawing.Color.Yellow
            resources.ApplyResources(Me.TxtIntervallAktualisierungNachrichten, "TxtIntervallAktualisierungNachrichten")
            Me.TxtIntervallAktualisierungNachrichten.Name = "TxtIntervallAktualisierungNachrichten"
            Me.HelpProvider1.SetShowHelp(Me.TxtIntervallAktualisierungNachrichten, CType(resources.GetObject("TxtIntervallAktualisierungNachrichten.ShowHelp"), Boolean))
            '
            'txtBoersenschlussZeit2
            '
            Me.txtBoersenschlussZeit2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.txtBoersenschlussZeit2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtBoersenschlussZeit2.ForeColor = System.Drawing.Color.Yellow
            resources.ApplyResources(Me.txtBoersenschlussZeit2, "txtBoersenschlussZeit2")
            Me.txtBoersenschlussZeit2.Name = "txtBoersenschlussZeit2"
            Me.HelpProvider1.SetShowHelp(Me.txtBoersenschlussZeit2, CType(resources.GetObject("txtBoersenschlussZeit2.ShowHelp"), Boolean))
            '
            'txtBoersenschlussZeit1
            '
            Me.txtBoersenschlussZeit1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.txtBoersenschlussZeit1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtBoersenschlussZeit1.ForeColor = System.Drawing.Color.Yellow
            resources.ApplyResources(Me.txtBoersenschlussZeit1, "txtBoersenschlussZeit1")
            Me.txtBoersenschlussZeit1.Name = "txtBoersenschlussZeit1"
            Me.HelpProvider1.SetShowHelp(Me.txtBoersenschlussZeit1, CType(resources.GetObject("txtBoersenschlussZeit1.ShowHelp"), Boolean))
            '
            'Label48
            '
            resources.ApplyResources(Me.Label48, "Label48")
            Me.Label48.Name = "Label48"
            Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
            '
            'Label49
            '
            resources.ApplyResources(Me.Label49, "Label49")
            Me.Label49.Name = "Label49"
            Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
            '
            'Option62
            '
            resources.ApplyResources(Me.Option62, "Option62")
            Me.Option62.Name = "Option62"
            Me.HelpProvider1.SetShowHelp(Me.Option62, CType(resources.GetObject("Option62.ShowHelp"), Boolean))
            Me.Option62.TabStop = True
            Me.Option62.UseVisualStyleBackColor = True
            '
            'Option61
            '
            resources.ApplyResources(Me.Option61, "Option61")
            Me.Option61.Name = "Option61"
            Me.HelpProvider1.SetShowHelp(Me.Option61, CType(resources.GetObject("Option61.ShowHelp"), Boolean))
            Me.Option61.TabStop = True
            Me.Option61.UseVisualStyleBackColor = True
            '
            'Option60
            '
            resources.ApplyResources(Me.Option60, "Option60")
            Me.Option60.Name = "Option60"
            Me.HelpProvider1.SetShowHelp(Me.Option60, CType(resources.GetObject("Option60.ShowHelp"), Boolean))
            Me.Option60.TabStop = True
            Me.Option60.UseVisualStyleBackColor = True
            '
            'Check_Wochentag1
            '
            resources.ApplyResources(Me.Check_Wochentag1, "Check_Wochentag1")
            Me.Check_Wochentag1.Name = "Check_Wochentag1"
            Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag1, CType(resources.GetObject("Check_Wochentag1.ShowHelp"), Boolean))
            Me.Check_Wochentag1.UseVisualStyleBackColor = True
            '
            'Check_Wochentag7
            '
            resources.ApplyResources(Me.Check_Wochentag7, "Check_Wochentag7")
            Me.Check_Wochentag7.Name = "Check_Wochentag7"
            Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag7, CType(resources.GetObject("Check_Wochentag7.ShowHelp"), Boolean))
            Me.Check_Wochentag7.UseVisualStyleBackColor = True
            '
            'Check_Wochentag6
            '
            resources.ApplyResources(Me.Check_Wochentag6, "Check_Wochentag6")
            Me.Check_Wochentag6.Checked = True
            Me.Check_Wochentag6.CheckState = System.Windows.Forms.CheckState.Checked
            Me.Check_Wochentag6.Name = "Check_Wochentag6"
            Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag6, CType(resources.GetObject("Check_Wochentag6.ShowHelp"), Boolean))
            Me.Check_Wochentag6.UseVisualStyleBackColor = True
            '
            'Check_Wochentag5
            '
            resources.ApplyResources(Me.Check_Wochentag5, "Check_Wochentag5")
            Me.Check_Wochentag5.Checked = True
            Me.Check_Wochentag5.CheckState = System.Windows.Forms.CheckState.Checked
            Me.Check_Wochentag5.Name = "Check_Wochentag5"
            Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag5, CType(resources.GetObject("Check_Wochentag5.ShowHelp"), Boolean))
            Me.Check_Wochentag5.UseVisualStyleBackColor = True
            '
            'Check_Wochentag4
            '
            resources.ApplyResources(Me.Check_Wochentag4, "Check_Wochentag4")
            Me.Check_Wochentag4.Checked = True
            Me.Check_Wochentag4.CheckState = System.Windows.Forms.CheckState.Checked
            Me.Check_Wochentag4.Name = "Check_Wochentag4"
            Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag4, CType(resources.GetObject("Check_Wochentag4.ShowHelp"), Boolean))
            Me.Check_Wochentag4.UseVisualStyleBackColor = True
            '
            'Check_Wochentag3
            '
            resources.ApplyResources(Me.Check_Wochentag3, "Check_Wochentag3")
            Me.Check_Wochentag3.Checked = True
            Me.Check_Wochentag3.CheckState = System.Windows.Forms.CheckState.Checked
            Me.Check_Wochentag3.Name = "Check_Wochentag3"
            Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag3, CType(resources.GetObject("Check_Wochentag3.ShowHelp"), Boolean))
            Me.Check_Wochentag3.UseVisualStyleBackColor = True
            '
            'Check_Wochentag2
            '
            resources.ApplyResources(Me.Check_Wochentag2, "Check_Wochentag2")
            Me.Check_Wochentag2.Checked = True
            Me.Check_Wochentag2.CheckState = System.Windows.Forms.CheckState.Checked
            Me.Check_Wochentag2.Name = "Check_Wochentag2"
            Me.HelpProvider1.SetShowHelp(Me.Check_Wochentag2, CType(resources.GetObject("Check_Wochentag2.ShowHelp"), Boolean))
            Me.Check_Wochentag2.UseVisualStyleBackColor = True
            '
            'txtIntervallIntraday
            '
            Me.txtIntervallIntraday.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.txtIntervallIntraday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtIntervallIntraday.ForeColor = System.Drawing.Color.Yellow
            resources.ApplyResources(Me.txtIntervallIntraday, "txtIntervallIntraday")
            Me.txtIntervallIntraday.Name = "txtIntervallIntraday"
            Me.HelpProvider1.SetShowHelp(Me.txtIntervallIntraday, CType(resources.GetObject("txtIntervallIntraday.ShowHelp"), Boolean))
            '
            'Label8
            '
            resources.ApplyResources(Me.Label8, "Label8")
            Me.Label8.Name = "Label8"
            Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
            '
            'Label6
            '
            resources.ApplyResources(Me.Label6, "Label6")
            Me.Label6.Name = "Label6"
            Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
            '
            'Label5
            '
            resources.ApplyResources(Me.Label5, "Label5")
            Me.Label5.Name = "Label5"
            Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
            '
            'Label16
            '
            resources.ApplyResources(Me.Label16, "Label16")
            Me.Label16.Name = "Label16"
            Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
            '
            'Label39
            '
            Me.Label39.BackColor = System.Drawing.Color.Yellow
            Me.Label39.ForeColor = System.Drawing.Color.Blue
            resources.ApplyResources(Me.Label39, "Label39")
            Me.Label39.Name = "Label39"
            Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
            '
            'TabPage4
            '
            Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.TabPage4.Controls.Add(Me.Check1017)
            Me.TabPage4.Controls.Add(Me.Check103)
            Me.TabPage4.Controls.Add(Me.Check1016)
            Me.TabPage4.Controls.Add(Me.Check109)
            Me.TabPage4.Controls.Add(Me.Check1014)
            Me.TabPage4.Controls.Add(Me.Check1013)
            Me.TabPage4.Controls.Add(Me.Label12)
            Me.TabPage4.Controls.Add(Me.Label17)
            Me.TabPage4.Controls.Add(Me.Label45)
            Me.TabPage4.ForeColor = System.Drawing.Color.White
            resources.ApplyResources(Me.TabPage4, "TabPage4")
            Me.TabPage4.Name = "TabPage4"
            Me.HelpProvider1.SetShowHelp(Me.TabPage4, CType(resources.GetObject("TabPage4.ShowHelp"), Boolean))
            '
            'Check1017
            '
            resources.ApplyResources(Me.Check1017, "Check1017")
            Me.Check1017.Name = "Check1017"
            Me.HelpProvider1.SetShowHelp(Me.Check1017, CType(resources.GetObject("Check1017.ShowHelp"), Boolean))
            Me.Check1017.UseVisualStyleBackColor = True
            '
            'Check103
            '
            resources.ApplyResources(Me.Check103, "Check103")
            Me.Check103.Name = "Check103"
            Me.HelpProvider1.SetShowHelp(Me.Check103, CType(resources.GetObject("Check103.ShowHelp"), Boolean))
            Me.Check103.UseVisualStyleBackColor = True
            '
            'Check1016
            '
            resources.ApplyResources(Me.Check1016, "Check1016")
            Me.Check1016.Name = "Check1016"
            Me.HelpProvider1.SetShowHelp(Me.Check1016, CType(resources.GetObject("Check1016.ShowHelp"), Boolean))
            Me.Check1016.UseVisualStyleBackColor = True
            '
            'Check109
            '
            resources.ApplyResources(Me.Check109, "Check109")
            Me.Check109.Name = "Check109"
            Me.HelpProvider1.SetShowHelp(Me.Check109, CType(resources.GetObject("Check109.ShowHelp"), Boolean))
            Me.Check109.UseVisualStyleBackColor = True
            '
            'Check1014
            '
            resources.ApplyResources(Me.Check1014, "Check1014")
            Me.Check1014.Name = "Check1014"
            Me.HelpProvider1.SetShowHelp(Me.Check1014, CType(resources.GetObject("Check1014.ShowHelp"), Boolean))
            Me.Check1014.UseVisualStyleBackColor = True
            '
            'Check1013
            '
            resources.ApplyResources(Me.Check1013, "Check1013")
            Me.Check1013.Name = "Check1013"
            Me.HelpProvider1.SetShowHelp(Me.Check1013, CType(resources.GetObject("Check1013.ShowHelp"), Boolean))
            Me.Check1013.UseVisualStyleBackColor = True
            '
            'Label12
            '
            resources.ApplyResources(Me.Label12, "Label12")
            Me.Label12.Name = "Label12"
            Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
            '
            'Label17
            '
            resources.ApplyResources(Me.Label17, "Label17")
            Me.Label17.Name = "Label17"
            Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
            '
            'Label45
            '
            Me.Label45.BackColor = System.Drawing.Color.Yellow
            Me.Label45.ForeColor = System.Drawing.Color.Blue
            resources.ApplyResources(Me.Label45, "Label45")
            Me.Label45.Name = "Label45"
            Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
            '
            'TabPage6
            '
            Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.TabPage6.Controls.Add(Me.BtnNewsAnbieterLoeschen)
            Me.TabPage6.Controls.Add(Me.BtnNewsAnbieterHinzufuegen)
            Me.TabPage6.Controls.Add(Me.lbNewsanbieter)
            Me.TabPage6.Controls.Add(Me.PictureBox1)
            Me.TabPage6.Controls.Add(Me.Label29)
            Me.TabPage6.Controls.Add(Me.Label18)
            Me.TabPage6.Controls.Add(Me.Label20)
            Me.TabPage6.Controls.Add(Me.Label24)
            Me.TabPage6.Controls.Add(Me.Label25)
            Me.TabPage6.Controls.Add(Me.Label43)
            Me.TabPage6.ForeColor = System.Drawing.Color.White
            resources.ApplyResources(Me.TabPage6, "TabPage6")
            Me.TabPage6.Name = "TabPage6"
            Me.HelpProvider1.SetShowHelp(Me.TabPage6, CType(resources.GetObject("TabPage6.ShowHelp"), Boolean))
            '
            'BtnNewsAnbieterLoeschen
            '
            resources.ApplyResources(Me.BtnNewsAnbieterLoeschen, "BtnNewsAnbieterLoeschen")
            Me.BtnNewsAnbieterLoeschen.BackColor = System.Drawing.Color.Transparent
            Me.BtnNewsAnbieterLoeschen.ForeColor = System.Drawing.SystemColors.ControlText
            Me.BtnNewsAnbieterLoeschen.Image = My.Resources.Resources.btnLoeschen481
            Me.BtnNewsAnbieterLoeschen.Name = "BtnNewsAnbieterLoeschen"
            Me.HelpProvider1.SetShowHelp(Me.BtnNewsAnbieterLoeschen, CType(resources.GetObject("BtnNewsAnbieterLoeschen.ShowHelp"), Boolean))
            Me.BtnNewsAnbieterLoeschen.UseVisualStyleBackColor = False
            '
            'BtnNewsAnbieterHinzufuegen
            '
            resources.ApplyResources(Me.BtnNewsAnbieterHinzufuegen, "BtnNewsAnbieterHinzufuegen")
            Me.BtnNewsAnbieterHinzufuegen.BackColor = System.Drawing.Color.Transparent
            Me.BtnNewsAnbieterHinzufuegen.ForeColor = System.Drawing.SystemColors.ControlText
            Me.BtnNewsAnbieterHinzufuegen.Image = My.Resources.Resources.btnHinzufuegen48
            Me.BtnNewsAnbieterHinzufuegen.Name = "BtnNewsAnbieterHinzufuegen"
            Me.HelpProvider1.SetShowHelp(Me.BtnNewsAnbieterHinzufuegen, CType(resources.GetObject("BtnNewsAnbieterHinzufuegen.ShowHelp"), Boolean))
            Me.BtnNewsAnbieterHinzufuegen.UseVisualStyleBackColor = False
            '
            'lbNewsanbieter
            '
            Me.lbNewsanbieter.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.lbNewsanbieter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lbNewsanbieter.ForeColor = System.Drawing.Color.Yellow
            Me.lbNewsanbieter.FormattingEnabled = True
            resources.ApplyResources(Me.lbNewsanbieter, "lbNewsanbieter")
            Me.lbNewsanbieter.Name = "lbNewsanbieter"
            '
            'PictureBox1
            '
            Me.PictureBox1.Image = My.Resources.Resources.I_Info2
            resources.ApplyResources(Me.PictureBox1, "PictureBox1")
            Me.PictureBox1.Name = "PictureBox1"
            Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
            Me.PictureBox1.TabStop = False
            '
            'Label29
            '
            Me.Label29.ForeColor = System.Drawing.Color.LightSteelBlue
            resources.ApplyResources(Me.Label29, "Label29")
            Me.Label29.Name = "Label29"
            Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
            '
            'Label18
            '
            resources.ApplyResources(Me.Label18, "Label18")
            Me.Label18.Name = "Label18"
            Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
            '
            'Label20
            '
            resources.ApplyResources(Me.Label20, "Label20")
            Me.Label20.Name = "Label20"
            Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
            '
            'Label24
            '
            resources.ApplyResources(Me.Label24, "Label24")
            Me.Label24.Name = "Label24"
            Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
            '
            'Label25
            '
            resources.ApplyResources(Me.Label25, "Label25")
            Me.Label25.Name = "Label25"
            Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
            '
            'Label43
            '
            Me.Label43.BackColor = System.Drawing.Color.Yellow
            Me.Label43.ForeColor = System.Drawing.Color.Blue
            resources.ApplyResources(Me.Label43, "Label43")
            Me.Label43.Name = "Label43"
            Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
            '
            'TabPage5
            '
            Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.TabPage5.Controls.Add(Me.Panel2)
            Me.TabPage5.Controls.Add(Me.Label28)
            Me.TabPage5.Controls.Add(Me.Label22)
            Me.TabPage5.Controls.Add(Me.Label23)
            Me.TabPage5.Controls.Add(Me.Label42)
            Me.TabPage5.ForeColor = System.Drawing.Color.White
            resources.ApplyResources(Me.TabPage5, "TabPage5")
            Me.TabPage5.Name = "TabPage5"
            Me.HelpProvider1.SetShowHelp(Me.TabPage5, CType(resources.GetObject("TabPage5.ShowHelp"), Boolean))
            '
            'Panel2
            '
            Me.Panel2.Controls.Add(Me.Option32)
            Me.Panel2.Controls.Add(Me.Option31)
            Me.Panel2.Controls.Add(Me.Option30)
            Me.Panel2.Controls.Add(Me.Label21)
            resources.ApplyResources(Me.Panel2, "Panel2")
            Me.Panel2.Name = "Panel2"
            Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
            '
            'Option32
            '
            resources.ApplyResources(Me.Option32, "Option32")
            Me.Option32.Name = "Option32"
            Me.HelpProvider1.SetShowHelp(Me.Option32, CType(resources.GetObject("Option32.ShowHelp"), Boolean))
            Me.Option32.TabStop = True
            Me.Option32.UseVisualStyleBackColor = True
            '
            'Option31
            '
            resources.ApplyResources(Me.Option31, "Option31")
            Me.Option31.Name = "Option31"
            Me.HelpProvider1.SetShowHelp(Me.Option31, CType(resources.GetObject("Option31.ShowHelp"), Boolean))
            Me.Option31.TabStop = True
            Me.Option31.UseVisualStyleBackColor = True
            '
            'Option30
            '
            resources.ApplyResources(Me.Option30, "Option30")
            Me.Option30.Name = "Option30"
            Me.HelpProvider1.SetShowHelp(Me.Option30, CType(resources.GetObject("Option30.ShowHelp"), Boolean))
            Me.Option30.TabStop = True
            Me.Option30.UseVisualStyleBackColor = True
            '
            'Label21
            '
            resources.ApplyResources(Me.Label21, "Label21")
            Me.Label21.Name = "Label21"
            Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
            '
            'Label28
            '
            Me.Label28.ForeColor = System.Drawing.Color.LightSteelBlue
            resources.ApplyResources(Me.Label28, "Label28")
            Me.Label28.Name = "Label28"
            Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
            '
            'Label22
            '
            resources.ApplyResources(Me.Label22, "Label22")
            Me.Label22.Name = "Label22"
            Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
            '
            'Label23
            '
            resources.ApplyResources(Me.Label23, "Label23")
            Me.Label23.Name = "Label23"
            Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
            '
            'Label42
            '
            Me.Label42.BackColor = System.Drawing.Color.Yellow
            Me.Label42.ForeColor = System.Drawing.Color.Blue
            resources.ApplyResources(Me.Label42, "Label42")
            Me.Label42.Name = "Label42"
            Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
            '
            'btnOK
            '
            resources.ApplyResources(Me.btnOK, "btnOK")
            Me.btnOK.BackColor = System.Drawing.Color.Transparent
            Me.btnOK.Image = My.Resources.Resources.I_OK
            Me.btnOK.Name = "btnOK"
            Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
            Me.btnOK.UseVisualStyleBackColor = False
            '
            'btnAbbrechen
            '
            resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
            Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
            Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
            Me.btnAbbrechen.Name = "btnAbbrechen"
            Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
            Me.btnAbbrechen.UseVisualStyleBackColor = False
            '
            'HelpProvider1
            '
            resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
            '
            'Panel5
            '
            resources.ApplyResources(Me.Panel5, "Panel5")
            Me.Panel5.BackColor = System.Drawing.Color.Transparent
            Me.Panel5.Controls.Add(Me.btnOK)
            Me.Panel5.Controls.Add(Me.btnAbbrechen)
            Me.Panel5.Controls.Add(Me.TabControl1)
            Me.Panel5.Name = "Panel5"
            Me.HelpProvider1.SetShowHelp(Me.Panel5, CType(resources.GetObject("Panel5.ShowHelp"), Boolean))
            '
            'Einstellungen_Intraday
            '
            resources.ApplyResources(Me, "$this")
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
            Me.Controls.Add(Me.Panel5)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "Einstellungen_Intraday"
            Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
            Me.TabControl1.ResumeLayout(False)
            Me.TabPage1.ResumeLayout(False)
            Me.TabPage1.PerformLayout()
            Me.Panel1.ResumeLayout(False)
            Me.Panel1.PerformLayout()
            Me.TabPage2.ResumeLayout(False)
            Me.TabPage2.PerformLayout()
            CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
            Me.Picture13.ResumeLayout(False)
            Me.Picture13.PerformLayout()
            Me.TabPage3.ResumeLayout(False)
            Me.TabPage3.PerformLayout()
            Me.TabPage4.ResumeLayout(False)
            Me.TabPage4.PerformLayout()
            Me.TabPage6.ResumeLayout(False)
            Me.TabPage6.PerformLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TabPage5.ResumeLayout(False)
            Me.TabPage5.PerformLayout()
            Me.Panel2.ResumeLayout(False)
            Me.Panel2.PerformLayout()
            Me.Panel5.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RbSchlusskurseManuell As System.Windows.Forms.RadioButton
    Friend WithEvents RbSchlusskurseAktualisierung As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents RbBoerseHeuteManuell As System.Windows.Forms.RadioButton
    Friend WithEvents RbBoerseHeuteAutomatisch As System.Windows.Forms.RadioButton
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents RbMethodeEinzelkurse As System.Windows.Forms.RadioButton
    Friend WithEvents RbMethodeSammelkurse As System.Windows.Forms.RadioButton
    Friend WithEvents Picture13 As System.Windows.Forms.Panel
    Friend WithEvents RbQuelleISIN As System.Windows.Forms.RadioButton
    Friend WithEvents RbQuelleWKN As System.Windows.Forms.RadioButton
    Friend WithEvents RbQuelleDatenbank As System.Windows.Forms.RadioButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents ChkAutomatischerImport As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChkAutomatischeAktualisierung As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Option62 As System.Windows.Forms.RadioButton
    Friend WithEvents Option61 As System.Windows.Forms.RadioButton
    Friend WithEvents Option60 As System.Windows.Forms.RadioButton
    Friend WithEvents Check_Wochentag1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Wochentag7 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Wochentag6 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Wochentag5 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Wochentag4 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Wochentag3 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Wochentag2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtIntervallIntraday As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Check1017 As System.Windows.Forms.CheckBox
    Friend WithEvents Check103 As System.Windows.Forms.CheckBox
    Friend WithEvents Check1016 As System.Windows.Forms.CheckBox
    Friend WithEvents Check109 As System.Windows.Forms.CheckBox
    Friend WithEvents Check1014 As System.Windows.Forms.CheckBox
    Friend WithEvents Check1013 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Option32 As System.Windows.Forms.RadioButton
    Friend WithEvents Option31 As System.Windows.Forms.RadioButton
    Friend WithEvents Option30 As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnKursanbieter As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtBoersenschlussZeit2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBoersenschlussZeit1 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lbNewsanbieter As System.Windows.Forms.ListBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TxtIntervallAktualisierungNachrichten As System.Windows.Forms.TextBox
    Friend WithEvents chkStelenexport As System.Windows.Forms.CheckBox
    Friend WithEvents btnStelenpfad As System.Windows.Forms.Button
    Friend WithEvents txtStelenPfad As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ChkFtpUpload As System.Windows.Forms.CheckBox
    Friend WithEvents LblLetzteAktualisierungTime As System.Windows.Forms.Label
    Friend WithEvents LblLetzteAktualisierungDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblBoersenFeiertage As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LblLetzteAktualisierungEnde As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtIntervallAktualisierungKurse As System.Windows.Forms.TextBox
    Friend WithEvents CbBoersenoeffnungszeitenDownloadzeit As System.Windows.Forms.ComboBox
    Friend WithEvents BtnOeffnungszeiten As System.Windows.Forms.Button
    Friend WithEvents CbBoersenoeffnungszeit As System.Windows.Forms.ComboBox
    Friend WithEvents BtnNewsAnbieterLoeschen As System.Windows.Forms.Button
    Friend WithEvents BtnNewsAnbieterHinzufuegen As System.Windows.Forms.Button
End Class
