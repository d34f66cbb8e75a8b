<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aendern_Buchung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aendern_Buchung))
        Me.Bezeichnung1 = New System.Windows.Forms.Label()
        Me.Bezeichnung2 = New System.Windows.Forms.Label()
        Me.Bezeichnung3 = New System.Windows.Forms.Label()
        Me.Bezeichnung4 = New System.Windows.Forms.Label()
        Me.Bezeichnung9 = New System.Windows.Forms.Label()
        Me.Bezeichnung5 = New System.Windows.Forms.Label()
        Me.Bezeichnung6 = New System.Windows.Forms.Label()
        Me.TxtBeleg = New System.Windows.Forms.TextBox()
        Me.TxtDatum = New System.Windows.Forms.TextBox()
        Me.TxtBetrag = New System.Windows.Forms.TextBox()
        Me.TxtText1 = New System.Windows.Forms.TextBox()
        Me.TxtText2 = New System.Windows.Forms.TextBox()
        Me.TxtText3 = New System.Windows.Forms.TextBox()
        Me.TxtKontoSoll_Erstellung = New System.Windows.Forms.TextBox()
        Me.TxtKontoHaben_Erstellung = New System.Windows.Forms.TextBox()
        Me.LblKontoSoll_Erstellung = New System.Windows.Forms.Label()
        Me.LbLKontoHaben_Erstellung = New System.Windows.Forms.Label()
        Me.rdbBuchungsart1 = New System.Windows.Forms.RadioButton()
        Me.rdbBuchungsart2 = New System.Windows.Forms.RadioButton()
        Me.rdbBuchungsart3 = New System.Windows.Forms.RadioButton()
        Me.rdbBuchungsart4 = New System.Windows.Forms.RadioButton()
        Me.btnDatum = New System.Windows.Forms.Button()
        Me.Bezeichnung18 = New System.Windows.Forms.Label()
        Me.Bezeichnung19 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SSPanel2 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CboSteuerrelevanzKategorie = New System.Windows.Forms.ComboBox()
        Me.ChkSteuerrelevanz = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblSollNr = New System.Windows.Forms.Label()
        Me.LblHabenNr = New System.Windows.Forms.Label()
        Me.LblArt = New System.Windows.Forms.Label()
        Me.LblTexte = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtKontoSoll_Ausgleich = New System.Windows.Forms.TextBox()
        Me.TxtKontoHaben_Ausgleich = New System.Windows.Forms.TextBox()
        Me.LblKontoSoll_Ausgleich = New System.Windows.Forms.Label()
        Me.LblKontoHaben_Ausgleich = New System.Windows.Forms.Label()
        Me.BtnAdresse = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtAdresseSchluessel = New System.Windows.Forms.TextBox()
        Me.picSplittingbuchung = New System.Windows.Forms.PictureBox()
        Me.TxtText4 = New System.Windows.Forms.TextBox()
        Me.TxtText5 = New System.Windows.Forms.TextBox()
        Me.TxtText6 = New System.Windows.Forms.TextBox()
        Me.cboWaehrungEB = New System.Windows.Forms.ComboBox()
        Me.rdbBuchungsart5 = New System.Windows.Forms.RadioButton()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.BtnAendern = New System.Windows.Forms.RibbonButton()
        Me.BtnStorno = New System.Windows.Forms.RibbonButton()
        Me.ttAendern = New System.Windows.Forms.ToolTip(Me.components)
        Me.RpHilfe = New System.Windows.Forms.RibbonPanel()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.Panel1.SuspendLayout()
        CType(Me.picSplittingbuchung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bezeichnung1
        '
        resources.ApplyResources(Me.Bezeichnung1, "Bezeichnung1")
        Me.Bezeichnung1.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung1.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung1.Name = "Bezeichnung1"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung1, CType(resources.GetObject("Bezeichnung1.ShowHelp"), Boolean))
        '
        'Bezeichnung2
        '
        resources.ApplyResources(Me.Bezeichnung2, "Bezeichnung2")
        Me.Bezeichnung2.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung2.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung2.Name = "Bezeichnung2"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung2, CType(resources.GetObject("Bezeichnung2.ShowHelp"), Boolean))
        '
        'Bezeichnung3
        '
        resources.ApplyResources(Me.Bezeichnung3, "Bezeichnung3")
        Me.Bezeichnung3.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung3.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung3.Name = "Bezeichnung3"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung3, CType(resources.GetObject("Bezeichnung3.ShowHelp"), Boolean))
        '
        'Bezeichnung4
        '
        resources.ApplyResources(Me.Bezeichnung4, "Bezeichnung4")
        Me.Bezeichnung4.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung4.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung4.Name = "Bezeichnung4"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung4, CType(resources.GetObject("Bezeichnung4.ShowHelp"), Boolean))
        '
        'Bezeichnung9
        '
        resources.ApplyResources(Me.Bezeichnung9, "Bezeichnung9")
        Me.Bezeichnung9.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung9.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung9.Name = "Bezeichnung9"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung9, CType(resources.GetObject("Bezeichnung9.ShowHelp"), Boolean))
        '
        'Bezeichnung5
        '
        resources.ApplyResources(Me.Bezeichnung5, "Bezeichnung5")
        Me.Bezeichnung5.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung5.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung5.Name = "Bezeichnung5"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung5, CType(resources.GetObject("Bezeichnung5.ShowHelp"), Boolean))
        '
        'Bezeichnung6
        '
        resources.ApplyResources(Me.Bezeichnung6, "Bezeichnung6")
        Me.Bezeichnung6.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung6.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung6.Name = "Bezeichnung6"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung6, CType(resources.GetObject("Bezeichnung6.ShowHelp"), Boolean))
        '
        'TxtBeleg
        '
        Me.TxtBeleg.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeleg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBeleg, "TxtBeleg")
        Me.TxtBeleg.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeleg.Name = "TxtBeleg"
        Me.HelpProvider1.SetShowHelp(Me.TxtBeleg, CType(resources.GetObject("TxtBeleg.ShowHelp"), Boolean))
        '
        'TxtDatum
        '
        Me.TxtDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtDatum, "TxtDatum")
        Me.TxtDatum.ForeColor = System.Drawing.Color.Yellow
        Me.TxtDatum.Name = "TxtDatum"
        Me.HelpProvider1.SetShowHelp(Me.TxtDatum, CType(resources.GetObject("TxtDatum.ShowHelp"), Boolean))
        '
        'TxtBetrag
        '
        Me.TxtBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBetrag, "TxtBetrag")
        Me.TxtBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBetrag.Name = "TxtBetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtBetrag, CType(resources.GetObject("TxtBetrag.ShowHelp"), Boolean))
        '
        'TxtText1
        '
        Me.TxtText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtText1, "TxtText1")
        Me.TxtText1.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText1.Name = "TxtText1"
        Me.HelpProvider1.SetShowHelp(Me.TxtText1, CType(resources.GetObject("TxtText1.ShowHelp"), Boolean))
        '
        'TxtText2
        '
        Me.TxtText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtText2, "TxtText2")
        Me.TxtText2.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText2.Name = "TxtText2"
        Me.HelpProvider1.SetShowHelp(Me.TxtText2, CType(resources.GetObject("TxtText2.ShowHelp"), Boolean))
        '
        'TxtText3
        '
        Me.TxtText3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtText3, "TxtText3")
        Me.TxtText3.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText3.Name = "TxtText3"
        Me.HelpProvider1.SetShowHelp(Me.TxtText3, CType(resources.GetObject("TxtText3.ShowHelp"), Boolean))
        '
        'TxtKontoSoll_Erstellung
        '
        Me.TxtKontoSoll_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtKontoSoll_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKontoSoll_Erstellung, "TxtKontoSoll_Erstellung")
        Me.TxtKontoSoll_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKontoSoll_Erstellung.Name = "TxtKontoSoll_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.TxtKontoSoll_Erstellung, CType(resources.GetObject("TxtKontoSoll_Erstellung.ShowHelp"), Boolean))
        '
        'TxtKontoHaben_Erstellung
        '
        Me.TxtKontoHaben_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtKontoHaben_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKontoHaben_Erstellung, "TxtKontoHaben_Erstellung")
        Me.TxtKontoHaben_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKontoHaben_Erstellung.Name = "TxtKontoHaben_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.TxtKontoHaben_Erstellung, CType(resources.GetObject("TxtKontoHaben_Erstellung.ShowHelp"), Boolean))
        '
        'LblKontoSoll_Erstellung
        '
        Me.LblKontoSoll_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.LblKontoSoll_Erstellung, "LblKontoSoll_Erstellung")
        Me.LblKontoSoll_Erstellung.ForeColor = System.Drawing.Color.White
        Me.LblKontoSoll_Erstellung.Name = "LblKontoSoll_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoSoll_Erstellung, CType(resources.GetObject("LblKontoSoll_Erstellung.ShowHelp"), Boolean))
        '
        'LbLKontoHaben_Erstellung
        '
        Me.LbLKontoHaben_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.LbLKontoHaben_Erstellung, "LbLKontoHaben_Erstellung")
        Me.LbLKontoHaben_Erstellung.ForeColor = System.Drawing.Color.White
        Me.LbLKontoHaben_Erstellung.Name = "LbLKontoHaben_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.LbLKontoHaben_Erstellung, CType(resources.GetObject("LbLKontoHaben_Erstellung.ShowHelp"), Boolean))
        '
        'rdbBuchungsart1
        '
        resources.ApplyResources(Me.rdbBuchungsart1, "rdbBuchungsart1")
        Me.rdbBuchungsart1.BackColor = System.Drawing.Color.Transparent
        Me.rdbBuchungsart1.ForeColor = System.Drawing.Color.White
        Me.rdbBuchungsart1.Name = "rdbBuchungsart1"
        Me.HelpProvider1.SetShowHelp(Me.rdbBuchungsart1, CType(resources.GetObject("rdbBuchungsart1.ShowHelp"), Boolean))
        Me.rdbBuchungsart1.TabStop = True
        Me.rdbBuchungsart1.UseVisualStyleBackColor = False
        '
        'rdbBuchungsart2
        '
        resources.ApplyResources(Me.rdbBuchungsart2, "rdbBuchungsart2")
        Me.rdbBuchungsart2.BackColor = System.Drawing.Color.Transparent
        Me.rdbBuchungsart2.ForeColor = System.Drawing.Color.White
        Me.rdbBuchungsart2.Name = "rdbBuchungsart2"
        Me.HelpProvider1.SetShowHelp(Me.rdbBuchungsart2, CType(resources.GetObject("rdbBuchungsart2.ShowHelp"), Boolean))
        Me.rdbBuchungsart2.TabStop = True
        Me.rdbBuchungsart2.UseVisualStyleBackColor = False
        '
        'rdbBuchungsart3
        '
        resources.ApplyResources(Me.rdbBuchungsart3, "rdbBuchungsart3")
        Me.rdbBuchungsart3.BackColor = System.Drawing.Color.Transparent
        Me.rdbBuchungsart3.ForeColor = System.Drawing.Color.White
        Me.rdbBuchungsart3.Name = "rdbBuchungsart3"
        Me.HelpProvider1.SetShowHelp(Me.rdbBuchungsart3, CType(resources.GetObject("rdbBuchungsart3.ShowHelp"), Boolean))
        Me.rdbBuchungsart3.TabStop = True
        Me.rdbBuchungsart3.UseVisualStyleBackColor = False
        '
        'rdbBuchungsart4
        '
        resources.ApplyResources(Me.rdbBuchungsart4, "rdbBuchungsart4")
        Me.rdbBuchungsart4.BackColor = System.Drawing.Color.Transparent
        Me.rdbBuchungsart4.ForeColor = System.Drawing.Color.White
        Me.rdbBuchungsart4.Name = "rdbBuchungsart4"
        Me.HelpProvider1.SetShowHelp(Me.rdbBuchungsart4, CType(resources.GetObject("rdbBuchungsart4.ShowHelp"), Boolean))
        Me.rdbBuchungsart4.TabStop = True
        Me.rdbBuchungsart4.UseVisualStyleBackColor = False
        '
        'btnDatum
        '
        Me.btnDatum.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnDatum, "btnDatum")
        Me.btnDatum.Name = "btnDatum"
        Me.HelpProvider1.SetShowHelp(Me.btnDatum, CType(resources.GetObject("btnDatum.ShowHelp"), Boolean))
        Me.btnDatum.UseVisualStyleBackColor = False
        '
        'Bezeichnung18
        '
        resources.ApplyResources(Me.Bezeichnung18, "Bezeichnung18")
        Me.Bezeichnung18.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung18.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung18.Name = "Bezeichnung18"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung18, CType(resources.GetObject("Bezeichnung18.ShowHelp"), Boolean))
        '
        'Bezeichnung19
        '
        resources.ApplyResources(Me.Bezeichnung19, "Bezeichnung19")
        Me.Bezeichnung19.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung19.ForeColor = System.Drawing.Color.White
        Me.Bezeichnung19.Name = "Bezeichnung19"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung19, CType(resources.GetObject("Bezeichnung19.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'SSPanel2
        '
        resources.ApplyResources(Me.SSPanel2, "SSPanel2")
        Me.SSPanel2.BackColor = System.Drawing.Color.Yellow
        Me.SSPanel2.Name = "SSPanel2"
        Me.HelpProvider1.SetShowHelp(Me.SSPanel2, CType(resources.GetObject("SSPanel2.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.CboSteuerrelevanzKategorie)
        Me.Panel1.Controls.Add(Me.ChkSteuerrelevanz)
        Me.Panel1.Controls.Add(Me.btnDatum)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.LblSollNr)
        Me.Panel1.Controls.Add(Me.LblHabenNr)
        Me.Panel1.Controls.Add(Me.LblArt)
        Me.Panel1.Controls.Add(Me.LblTexte)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtKontoSoll_Ausgleich)
        Me.Panel1.Controls.Add(Me.TxtKontoHaben_Ausgleich)
        Me.Panel1.Controls.Add(Me.LblKontoSoll_Ausgleich)
        Me.Panel1.Controls.Add(Me.LblKontoHaben_Ausgleich)
        Me.Panel1.Controls.Add(Me.BtnAdresse)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtAdresseSchluessel)
        Me.Panel1.Controls.Add(Me.picSplittingbuchung)
        Me.Panel1.Controls.Add(Me.TxtText4)
        Me.Panel1.Controls.Add(Me.TxtText5)
        Me.Panel1.Controls.Add(Me.TxtText6)
        Me.Panel1.Controls.Add(Me.cboWaehrungEB)
        Me.Panel1.Controls.Add(Me.rdbBuchungsart5)
        Me.Panel1.Controls.Add(Me.Bezeichnung3)
        Me.Panel1.Controls.Add(Me.Bezeichnung4)
        Me.Panel1.Controls.Add(Me.Bezeichnung9)
        Me.Panel1.Controls.Add(Me.SSPanel2)
        Me.Panel1.Controls.Add(Me.Bezeichnung5)
        Me.Panel1.Controls.Add(Me.TxtDatum)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TxtBeleg)
        Me.Panel1.Controls.Add(Me.Bezeichnung6)
        Me.Panel1.Controls.Add(Me.Bezeichnung2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Bezeichnung1)
        Me.Panel1.Controls.Add(Me.TxtBetrag)
        Me.Panel1.Controls.Add(Me.TxtText1)
        Me.Panel1.Controls.Add(Me.Bezeichnung19)
        Me.Panel1.Controls.Add(Me.TxtText2)
        Me.Panel1.Controls.Add(Me.Bezeichnung18)
        Me.Panel1.Controls.Add(Me.TxtText3)
        Me.Panel1.Controls.Add(Me.TxtKontoSoll_Erstellung)
        Me.Panel1.Controls.Add(Me.rdbBuchungsart4)
        Me.Panel1.Controls.Add(Me.TxtKontoHaben_Erstellung)
        Me.Panel1.Controls.Add(Me.rdbBuchungsart3)
        Me.Panel1.Controls.Add(Me.LblKontoSoll_Erstellung)
        Me.Panel1.Controls.Add(Me.rdbBuchungsart2)
        Me.Panel1.Controls.Add(Me.LbLKontoHaben_Erstellung)
        Me.Panel1.Controls.Add(Me.rdbBuchungsart1)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'CboSteuerrelevanzKategorie
        '
        resources.ApplyResources(Me.CboSteuerrelevanzKategorie, "CboSteuerrelevanzKategorie")
        Me.CboSteuerrelevanzKategorie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboSteuerrelevanzKategorie.ForeColor = System.Drawing.Color.Yellow
        Me.CboSteuerrelevanzKategorie.FormattingEnabled = True
        Me.CboSteuerrelevanzKategorie.Name = "CboSteuerrelevanzKategorie"
        Me.HelpProvider1.SetShowHelp(Me.CboSteuerrelevanzKategorie, CType(resources.GetObject("CboSteuerrelevanzKategorie.ShowHelp"), Boolean))
        '
        'ChkSteuerrelevanz
        '
        Me.ChkSteuerrelevanz.BackColor = System.Drawing.Color.Transparent
        Me.ChkSteuerrelevanz.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ChkSteuerrelevanz, "ChkSteuerrelevanz")
        Me.ChkSteuerrelevanz.Name = "ChkSteuerrelevanz"
        Me.HelpProvider1.SetShowHelp(Me.ChkSteuerrelevanz, CType(resources.GetObject("ChkSteuerrelevanz.ShowHelp"), Boolean))
        Me.ChkSteuerrelevanz.UseVisualStyleBackColor = False
        '
        'LblSollNr
        '
        resources.ApplyResources(Me.LblSollNr, "LblSollNr")
        Me.LblSollNr.Name = "LblSollNr"
        '
        'LblHabenNr
        '
        resources.ApplyResources(Me.LblHabenNr, "LblHabenNr")
        Me.LblHabenNr.Name = "LblHabenNr"
        '
        'LblArt
        '
        resources.ApplyResources(Me.LblArt, "LblArt")
        Me.LblArt.Name = "LblArt"
        '
        'LblTexte
        '
        resources.ApplyResources(Me.LblTexte, "LblTexte")
        Me.LblTexte.Name = "LblTexte"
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
        'TxtKontoSoll_Ausgleich
        '
        Me.TxtKontoSoll_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtKontoSoll_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKontoSoll_Ausgleich, "TxtKontoSoll_Ausgleich")
        Me.TxtKontoSoll_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKontoSoll_Ausgleich.Name = "TxtKontoSoll_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.TxtKontoSoll_Ausgleich, CType(resources.GetObject("TxtKontoSoll_Ausgleich.ShowHelp"), Boolean))
        '
        'TxtKontoHaben_Ausgleich
        '
        Me.TxtKontoHaben_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtKontoHaben_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKontoHaben_Ausgleich, "TxtKontoHaben_Ausgleich")
        Me.TxtKontoHaben_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKontoHaben_Ausgleich.Name = "TxtKontoHaben_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.TxtKontoHaben_Ausgleich, CType(resources.GetObject("TxtKontoHaben_Ausgleich.ShowHelp"), Boolean))
        '
        'LblKontoSoll_Ausgleich
        '
        Me.LblKontoSoll_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.LblKontoSoll_Ausgleich, "LblKontoSoll_Ausgleich")
        Me.LblKontoSoll_Ausgleich.ForeColor = System.Drawing.Color.White
        Me.LblKontoSoll_Ausgleich.Name = "LblKontoSoll_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoSoll_Ausgleich, CType(resources.GetObject("LblKontoSoll_Ausgleich.ShowHelp"), Boolean))
        '
        'LblKontoHaben_Ausgleich
        '
        Me.LblKontoHaben_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.LblKontoHaben_Ausgleich, "LblKontoHaben_Ausgleich")
        Me.LblKontoHaben_Ausgleich.ForeColor = System.Drawing.Color.White
        Me.LblKontoHaben_Ausgleich.Name = "LblKontoHaben_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoHaben_Ausgleich, CType(resources.GetObject("LblKontoHaben_Ausgleich.ShowHelp"), Boolean))
        '
        'BtnAdresse
        '
        Me.BtnAdresse.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAdresse, "BtnAdresse")
        Me.BtnAdresse.Name = "BtnAdresse"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresse, CType(resources.GetObject("BtnAdresse.ShowHelp"), Boolean))
        Me.BtnAdresse.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'TxtAdresseSchluessel
        '
        Me.TxtAdresseSchluessel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAdresseSchluessel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAdresseSchluessel, "TxtAdresseSchluessel")
        Me.TxtAdresseSchluessel.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAdresseSchluessel.Name = "TxtAdresseSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.TxtAdresseSchluessel, CType(resources.GetObject("TxtAdresseSchluessel.ShowHelp"), Boolean))
        '
        'picSplittingbuchung
        '
        Me.picSplittingbuchung.Image = My.Resources.Resources.grSchild2
        resources.ApplyResources(Me.picSplittingbuchung, "picSplittingbuchung")
        Me.picSplittingbuchung.Name = "picSplittingbuchung"
        Me.picSplittingbuchung.TabStop = False
        '
        'TxtText4
        '
        Me.TxtText4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtText4, "TxtText4")
        Me.TxtText4.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText4.Name = "TxtText4"
        Me.HelpProvider1.SetShowHelp(Me.TxtText4, CType(resources.GetObject("TxtText4.ShowHelp"), Boolean))
        '
        'TxtText5
        '
        Me.TxtText5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtText5, "TxtText5")
        Me.TxtText5.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText5.Name = "TxtText5"
        Me.HelpProvider1.SetShowHelp(Me.TxtText5, CType(resources.GetObject("TxtText5.ShowHelp"), Boolean))
        '
        'TxtText6
        '
        Me.TxtText6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtText6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtText6, "TxtText6")
        Me.TxtText6.ForeColor = System.Drawing.Color.Yellow
        Me.TxtText6.Name = "TxtText6"
        Me.HelpProvider1.SetShowHelp(Me.TxtText6, CType(resources.GetObject("TxtText6.ShowHelp"), Boolean))
        '
        'cboWaehrungEB
        '
        Me.cboWaehrungEB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrungEB, "cboWaehrungEB")
        Me.cboWaehrungEB.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungEB.FormattingEnabled = True
        Me.cboWaehrungEB.Name = "cboWaehrungEB"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungEB, CType(resources.GetObject("cboWaehrungEB.ShowHelp"), Boolean))
        '
        'rdbBuchungsart5
        '
        resources.ApplyResources(Me.rdbBuchungsart5, "rdbBuchungsart5")
        Me.rdbBuchungsart5.BackColor = System.Drawing.Color.Transparent
        Me.rdbBuchungsart5.ForeColor = System.Drawing.Color.White
        Me.rdbBuchungsart5.Name = "rdbBuchungsart5"
        Me.HelpProvider1.SetShowHelp(Me.rdbBuchungsart5, CType(resources.GetObject("rdbBuchungsart5.ShowHelp"), Boolean))
        Me.rdbBuchungsart5.TabStop = True
        Me.rdbBuchungsart5.UseVisualStyleBackColor = False
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Panels.Add(Me.RpHilfe)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnModul)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = CType(resources.GetObject("BtnModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.BtnAendern)
        Me.RibbonPanel2.Items.Add(Me.BtnStorno)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'BtnAendern
        '
        Me.BtnAendern.Image = My.Resources.Resources.btnAendern48
        Me.BtnAendern.SmallImage = CType(resources.GetObject("BtnAendern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnAendern, "BtnAendern")
        '
        'BtnStorno
        '
        Me.BtnStorno.Image = My.Resources.Resources.btnUndo48
        Me.BtnStorno.SmallImage = CType(resources.GetObject("BtnStorno.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnStorno, "BtnStorno")
        '
        'RpHilfe
        '
        Me.RpHilfe.Items.Add(Me.RbAssistent)
        resources.ApplyResources(Me.RpHilfe, "RpHilfe")
        '
        'RbAssistent
        '
        Me.RbAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.RbAssistent.SmallImage = My.Resources.Resources.i_Assistent32
        resources.ApplyResources(Me.RbAssistent, "RbAssistent")
        '
        'Aendern_Buchung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aendern_Buchung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picSplittingbuchung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bezeichnung1 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung2 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung3 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung4 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung9 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung5 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung6 As System.Windows.Forms.Label
    Friend WithEvents TxtBeleg As System.Windows.Forms.TextBox
    Friend WithEvents TxtDatum As System.Windows.Forms.TextBox
    Friend WithEvents TxtBetrag As System.Windows.Forms.TextBox
    Friend WithEvents TxtText1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtText2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtText3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtKontoSoll_Erstellung As System.Windows.Forms.TextBox
    Friend WithEvents TxtKontoHaben_Erstellung As System.Windows.Forms.TextBox
    Friend WithEvents LblKontoSoll_Erstellung As System.Windows.Forms.Label
    Friend WithEvents LbLKontoHaben_Erstellung As System.Windows.Forms.Label
    Friend WithEvents rdbBuchungsart1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbBuchungsart2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbBuchungsart3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbBuchungsart4 As System.Windows.Forms.RadioButton
    Friend WithEvents btnDatum As System.Windows.Forms.Button
    Friend WithEvents Bezeichnung18 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SSPanel2 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdbBuchungsart5 As System.Windows.Forms.RadioButton
    Friend WithEvents cboWaehrungEB As System.Windows.Forms.ComboBox
    Friend WithEvents TxtText4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtText5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtText6 As System.Windows.Forms.TextBox
    Friend WithEvents ttAendern As System.Windows.Forms.ToolTip
    Friend WithEvents picSplittingbuchung As System.Windows.Forms.PictureBox
    Friend WithEvents BtnAdresse As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAdresseSchluessel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblSollNr As System.Windows.Forms.Label
    Friend WithEvents LblHabenNr As System.Windows.Forms.Label
    Friend WithEvents LblArt As System.Windows.Forms.Label
    Friend WithEvents LblTexte As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtKontoSoll_Ausgleich As System.Windows.Forms.TextBox
    Friend WithEvents TxtKontoHaben_Ausgleich As System.Windows.Forms.TextBox
    Friend WithEvents LblKontoSoll_Ausgleich As System.Windows.Forms.Label
    Friend WithEvents LblKontoHaben_Ausgleich As System.Windows.Forms.Label
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonTab1 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnModul As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel2 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnAendern As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnStorno As System.Windows.Forms.RibbonButton
    Friend WithEvents CboSteuerrelevanzKategorie As ComboBox
    Friend WithEvents ChkSteuerrelevanz As CheckBox
    Friend WithEvents RpHilfe As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbAssistent As System.Windows.Forms.RibbonButton
End Class
