<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Oberfläche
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Oberfläche))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.BtnTopWerte = New System.Windows.Forms.Button()
        Me.BtnTopChart = New System.Windows.Forms.Button()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lbModulaktualisierungen = New System.Windows.Forms.Label()
        Me.lbAllgemein = New System.Windows.Forms.Label()
        Me.lbAufEinenBlick = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.panAufEinenBlick = New System.Windows.Forms.Panel()
        Me.CbAufEinenBlickTermine = New System.Windows.Forms.CheckBox()
        Me.CbAufEinenBlickFTP = New System.Windows.Forms.CheckBox()
        Me.CbAufEinenBlickTopChart = New System.Windows.Forms.CheckBox()
        Me.CbAufEinenBlickTopWerte = New System.Windows.Forms.CheckBox()
        Me.CbAufEinenBlickAufgaben = New System.Windows.Forms.CheckBox()
        Me.CbAufEinenBlickBuchungen = New System.Windows.Forms.CheckBox()
        Me.CbAufEinenBlickUeberweisungen = New System.Windows.Forms.CheckBox()
        Me.CbAufEinenBlickAktienvermoegen = New System.Windows.Forms.CheckBox()
        Me.CbAufEinenBlickKalender = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.panAllgemein = New System.Windows.Forms.Panel()
        Me.CbObereWerkzeugleisteAnzeigen = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CbRibbonKursvergleich = New System.Windows.Forms.CheckBox()
        Me.CbRibbonKursfavoriten = New System.Windows.Forms.CheckBox()
        Me.CbRibbonDepotverwaltung = New System.Windows.Forms.CheckBox()
        Me.CbRibbonKursverwaltung = New System.Windows.Forms.CheckBox()
        Me.CbRibbonBoerseHeute = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.panModulaktualisierungen = New System.Windows.Forms.Panel()
        Me.CbAktualisierenOnlinebanking = New System.Windows.Forms.CheckBox()
        Me.CbAktualisierenInternet = New System.Windows.Forms.CheckBox()
        Me.CbAktualisierenVermoegensspiegel = New System.Windows.Forms.CheckBox()
        Me.CbAktualisierenDepotverwaltung = New System.Windows.Forms.CheckBox()
        Me.CbAktualisierenMonatsabschluss = New System.Windows.Forms.CheckBox()
        Me.CbAktualisierenSaldenliste = New System.Windows.Forms.CheckBox()
        Me.CbAktualisierenJournal = New System.Windows.Forms.CheckBox()
        Me.CbAktualisierenBudgetuebersicht = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panAufEinenBlick.SuspendLayout()
        Me.panAllgemein.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.panModulaktualisierungen.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'BtnTopWerte
        '
        Me.BtnTopWerte.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnTopWerte, "BtnTopWerte")
        Me.BtnTopWerte.Name = "BtnTopWerte"
        Me.BtnTopWerte.UseVisualStyleBackColor = False
        '
        'BtnTopChart
        '
        Me.BtnTopChart.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnTopChart, "BtnTopChart")
        Me.BtnTopChart.Name = "BtnTopChart"
        Me.BtnTopChart.UseVisualStyleBackColor = False
        '
        'Combo1
        '
        resources.ApplyResources(Me.Combo1, "Combo1")
        Me.Combo1.FormattingEnabled = True
        Me.Combo1.Name = "Combo1"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnUebernehmen)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.lbModulaktualisierungen)
        Me.Panel1.Controls.Add(Me.lbAllgemein)
        Me.Panel1.Controls.Add(Me.lbAufEinenBlick)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.panAufEinenBlick)
        Me.Panel1.Controls.Add(Me.panAllgemein)
        Me.Panel1.Controls.Add(Me.panModulaktualisierungen)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.DimGray
        Me.Panel1.Name = "Panel1"
        '
        'btnUebernehmen
        '
        resources.ApplyResources(Me.btnUebernehmen, "btnUebernehmen")
        Me.btnUebernehmen.Image = My.Resources.Resources.Vista_Diskette
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lbModulaktualisierungen
        '
        resources.ApplyResources(Me.lbModulaktualisierungen, "lbModulaktualisierungen")
        Me.lbModulaktualisierungen.Name = "lbModulaktualisierungen"
        '
        'lbAllgemein
        '
        resources.ApplyResources(Me.lbAllgemein, "lbAllgemein")
        Me.lbAllgemein.Name = "lbAllgemein"
        '
        'lbAufEinenBlick
        '
        resources.ApplyResources(Me.lbAufEinenBlick, "lbAufEinenBlick")
        Me.lbAufEinenBlick.Name = "lbAufEinenBlick"
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblTitel.Name = "lblTitel"
        '
        'panAufEinenBlick
        '
        resources.ApplyResources(Me.panAufEinenBlick, "panAufEinenBlick")
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickTermine)
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickFTP)
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickTopChart)
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickTopWerte)
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickAufgaben)
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickBuchungen)
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickUeberweisungen)
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickAktienvermoegen)
        Me.panAufEinenBlick.Controls.Add(Me.CbAufEinenBlickKalender)
        Me.panAufEinenBlick.Controls.Add(Me.Label36)
        Me.panAufEinenBlick.Controls.Add(Me.Label35)
        Me.panAufEinenBlick.Controls.Add(Me.Label4)
        Me.panAufEinenBlick.Controls.Add(Me.Label32)
        Me.panAufEinenBlick.Controls.Add(Me.Label33)
        Me.panAufEinenBlick.Controls.Add(Me.Label31)
        Me.panAufEinenBlick.Controls.Add(Me.Label24)
        Me.panAufEinenBlick.Controls.Add(Me.Label22)
        Me.panAufEinenBlick.Controls.Add(Me.Label21)
        Me.panAufEinenBlick.Controls.Add(Me.BtnTopWerte)
        Me.panAufEinenBlick.Controls.Add(Me.Label1)
        Me.panAufEinenBlick.Controls.Add(Me.BtnTopChart)
        Me.panAufEinenBlick.Controls.Add(Me.Label2)
        Me.panAufEinenBlick.Controls.Add(Me.Combo1)
        Me.panAufEinenBlick.Controls.Add(Me.Label3)
        Me.panAufEinenBlick.Controls.Add(Me.Label5)
        Me.panAufEinenBlick.Name = "panAufEinenBlick"
        '
        'CbAufEinenBlickTermine
        '
        resources.ApplyResources(Me.CbAufEinenBlickTermine, "CbAufEinenBlickTermine")
        Me.CbAufEinenBlickTermine.Name = "CbAufEinenBlickTermine"
        Me.CbAufEinenBlickTermine.UseVisualStyleBackColor = True
        '
        'CbAufEinenBlickFTP
        '
        resources.ApplyResources(Me.CbAufEinenBlickFTP, "CbAufEinenBlickFTP")
        Me.CbAufEinenBlickFTP.Name = "CbAufEinenBlickFTP"
        Me.CbAufEinenBlickFTP.UseVisualStyleBackColor = True
        '
        'CbAufEinenBlickTopChart
        '
        resources.ApplyResources(Me.CbAufEinenBlickTopChart, "CbAufEinenBlickTopChart")
        Me.CbAufEinenBlickTopChart.Name = "CbAufEinenBlickTopChart"
        Me.CbAufEinenBlickTopChart.UseVisualStyleBackColor = True
        '
        'CbAufEinenBlickTopWerte
        '
        resources.ApplyResources(Me.CbAufEinenBlickTopWerte, "CbAufEinenBlickTopWerte")
        Me.CbAufEinenBlickTopWerte.Name = "CbAufEinenBlickTopWerte"
        Me.CbAufEinenBlickTopWerte.UseVisualStyleBackColor = True
        '
        'CbAufEinenBlickAufgaben
        '
        resources.ApplyResources(Me.CbAufEinenBlickAufgaben, "CbAufEinenBlickAufgaben")
        Me.CbAufEinenBlickAufgaben.Name = "CbAufEinenBlickAufgaben"
        Me.CbAufEinenBlickAufgaben.UseVisualStyleBackColor = True
        '
        'CbAufEinenBlickBuchungen
        '
        resources.ApplyResources(Me.CbAufEinenBlickBuchungen, "CbAufEinenBlickBuchungen")
        Me.CbAufEinenBlickBuchungen.Name = "CbAufEinenBlickBuchungen"
        Me.CbAufEinenBlickBuchungen.UseVisualStyleBackColor = True
        '
        'CbAufEinenBlickUeberweisungen
        '
        resources.ApplyResources(Me.CbAufEinenBlickUeberweisungen, "CbAufEinenBlickUeberweisungen")
        Me.CbAufEinenBlickUeberweisungen.Name = "CbAufEinenBlickUeberweisungen"
        Me.CbAufEinenBlickUeberweisungen.UseVisualStyleBackColor = True
        '
        'CbAufEinenBlickAktienvermoegen
        '
        resources.ApplyResources(Me.CbAufEinenBlickAktienvermoegen, "CbAufEinenBlickAktienvermoegen")
        Me.CbAufEinenBlickAktienvermoegen.Name = "CbAufEinenBlickAktienvermoegen"
        Me.CbAufEinenBlickAktienvermoegen.UseVisualStyleBackColor = True
        '
        'CbAufEinenBlickKalender
        '
        resources.ApplyResources(Me.CbAufEinenBlickKalender, "CbAufEinenBlickKalender")
        Me.CbAufEinenBlickKalender.Name = "CbAufEinenBlickKalender"
        Me.CbAufEinenBlickKalender.UseVisualStyleBackColor = True
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Gray
        Me.Label36.Name = "Label36"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.Gray
        Me.Label35.Name = "Label35"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Gray
        Me.Label32.Name = "Label32"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Name = "Label33"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Name = "Label31"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Name = "Label24"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Name = "Label22"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Name = "Label21"
        '
        'panAllgemein
        '
        resources.ApplyResources(Me.panAllgemein, "panAllgemein")
        Me.panAllgemein.Controls.Add(Me.CbObereWerkzeugleisteAnzeigen)
        Me.panAllgemein.Controls.Add(Me.GroupBox2)
        Me.panAllgemein.Controls.Add(Me.Label15)
        Me.panAllgemein.Controls.Add(Me.GroupBox1)
        Me.panAllgemein.Name = "panAllgemein"
        '
        'CbObereWerkzeugleisteAnzeigen
        '
        resources.ApplyResources(Me.CbObereWerkzeugleisteAnzeigen, "CbObereWerkzeugleisteAnzeigen")
        Me.CbObereWerkzeugleisteAnzeigen.Name = "CbObereWerkzeugleisteAnzeigen"
        Me.CbObereWerkzeugleisteAnzeigen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CbRibbonKursvergleich)
        Me.GroupBox2.Controls.Add(Me.CbRibbonKursfavoriten)
        Me.GroupBox2.Controls.Add(Me.CbRibbonDepotverwaltung)
        Me.GroupBox2.Controls.Add(Me.CbRibbonKursverwaltung)
        Me.GroupBox2.Controls.Add(Me.CbRibbonBoerseHeute)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label42)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'CbRibbonKursvergleich
        '
        resources.ApplyResources(Me.CbRibbonKursvergleich, "CbRibbonKursvergleich")
        Me.CbRibbonKursvergleich.Name = "CbRibbonKursvergleich"
        Me.CbRibbonKursvergleich.UseVisualStyleBackColor = True
        '
        'CbRibbonKursfavoriten
        '
        resources.ApplyResources(Me.CbRibbonKursfavoriten, "CbRibbonKursfavoriten")
        Me.CbRibbonKursfavoriten.Name = "CbRibbonKursfavoriten"
        Me.CbRibbonKursfavoriten.UseVisualStyleBackColor = True
        '
        'CbRibbonDepotverwaltung
        '
        resources.ApplyResources(Me.CbRibbonDepotverwaltung, "CbRibbonDepotverwaltung")
        Me.CbRibbonDepotverwaltung.Name = "CbRibbonDepotverwaltung"
        Me.CbRibbonDepotverwaltung.UseVisualStyleBackColor = True
        '
        'CbRibbonKursverwaltung
        '
        resources.ApplyResources(Me.CbRibbonKursverwaltung, "CbRibbonKursverwaltung")
        Me.CbRibbonKursverwaltung.Name = "CbRibbonKursverwaltung"
        Me.CbRibbonKursverwaltung.UseVisualStyleBackColor = True
        '
        'CbRibbonBoerseHeute
        '
        resources.ApplyResources(Me.CbRibbonBoerseHeute, "CbRibbonBoerseHeute")
        Me.CbRibbonBoerseHeute.Name = "CbRibbonBoerseHeute"
        Me.CbRibbonBoerseHeute.UseVisualStyleBackColor = True
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.Gray
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Name = "Label25"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Name = "Label23"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.Gray
        Me.Label38.Name = "Label38"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Gray
        Me.Label37.Name = "Label37"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Name = "Label15"
        '
        'panModulaktualisierungen
        '
        resources.ApplyResources(Me.panModulaktualisierungen, "panModulaktualisierungen")
        Me.panModulaktualisierungen.Controls.Add(Me.CbAktualisierenOnlinebanking)
        Me.panModulaktualisierungen.Controls.Add(Me.CbAktualisierenInternet)
        Me.panModulaktualisierungen.Controls.Add(Me.CbAktualisierenVermoegensspiegel)
        Me.panModulaktualisierungen.Controls.Add(Me.CbAktualisierenDepotverwaltung)
        Me.panModulaktualisierungen.Controls.Add(Me.CbAktualisierenMonatsabschluss)
        Me.panModulaktualisierungen.Controls.Add(Me.CbAktualisierenSaldenliste)
        Me.panModulaktualisierungen.Controls.Add(Me.CbAktualisierenJournal)
        Me.panModulaktualisierungen.Controls.Add(Me.CbAktualisierenBudgetuebersicht)
        Me.panModulaktualisierungen.Controls.Add(Me.Label20)
        Me.panModulaktualisierungen.Controls.Add(Me.Label19)
        Me.panModulaktualisierungen.Controls.Add(Me.Label18)
        Me.panModulaktualisierungen.Controls.Add(Me.Label17)
        Me.panModulaktualisierungen.Controls.Add(Me.Label16)
        Me.panModulaktualisierungen.Controls.Add(Me.Label14)
        Me.panModulaktualisierungen.Controls.Add(Me.Label13)
        Me.panModulaktualisierungen.Controls.Add(Me.Label6)
        Me.panModulaktualisierungen.Controls.Add(Me.TextBox1)
        Me.panModulaktualisierungen.Controls.Add(Me.Label7)
        Me.panModulaktualisierungen.Controls.Add(Me.Label12)
        Me.panModulaktualisierungen.Controls.Add(Me.Label11)
        Me.panModulaktualisierungen.Controls.Add(Me.Label10)
        Me.panModulaktualisierungen.Controls.Add(Me.Label9)
        Me.panModulaktualisierungen.Controls.Add(Me.Label8)
        Me.panModulaktualisierungen.Name = "panModulaktualisierungen"
        '
        'CbAktualisierenOnlinebanking
        '
        resources.ApplyResources(Me.CbAktualisierenOnlinebanking, "CbAktualisierenOnlinebanking")
        Me.CbAktualisierenOnlinebanking.Name = "CbAktualisierenOnlinebanking"
        Me.CbAktualisierenOnlinebanking.UseVisualStyleBackColor = True
        '
        'CbAktualisierenInternet
        '
        resources.ApplyResources(Me.CbAktualisierenInternet, "CbAktualisierenInternet")
        Me.CbAktualisierenInternet.Name = "CbAktualisierenInternet"
        Me.CbAktualisierenInternet.UseVisualStyleBackColor = True
        '
        'CbAktualisierenVermoegensspiegel
        '
        resources.ApplyResources(Me.CbAktualisierenVermoegensspiegel, "CbAktualisierenVermoegensspiegel")
        Me.CbAktualisierenVermoegensspiegel.Name = "CbAktualisierenVermoegensspiegel"
        Me.CbAktualisierenVermoegensspiegel.UseVisualStyleBackColor = True
        '
        'CbAktualisierenDepotverwaltung
        '
        resources.ApplyResources(Me.CbAktualisierenDepotverwaltung, "CbAktualisierenDepotverwaltung")
        Me.CbAktualisierenDepotverwaltung.Name = "CbAktualisierenDepotverwaltung"
        Me.CbAktualisierenDepotverwaltung.UseVisualStyleBackColor = True
        '
        'CbAktualisierenMonatsabschluss
        '
        resources.ApplyResources(Me.CbAktualisierenMonatsabschluss, "CbAktualisierenMonatsabschluss")
        Me.CbAktualisierenMonatsabschluss.Name = "CbAktualisierenMonatsabschluss"
        Me.CbAktualisierenMonatsabschluss.UseVisualStyleBackColor = True
        '
        'CbAktualisierenSaldenliste
        '
        resources.ApplyResources(Me.CbAktualisierenSaldenliste, "CbAktualisierenSaldenliste")
        Me.CbAktualisierenSaldenliste.Name = "CbAktualisierenSaldenliste"
        Me.CbAktualisierenSaldenliste.UseVisualStyleBackColor = True
        '
        'CbAktualisierenJournal
        '
        resources.ApplyResources(Me.CbAktualisierenJournal, "CbAktualisierenJournal")
        Me.CbAktualisierenJournal.Name = "CbAktualisierenJournal"
        Me.CbAktualisierenJournal.UseVisualStyleBackColor = True
        '
        'CbAktualisierenBudgetuebersicht
        '
        resources.ApplyResources(Me.CbAktualisierenBudgetuebersicht, "CbAktualisierenBudgetuebersicht")
        Me.CbAktualisierenBudgetuebersicht.Name = "CbAktualisierenBudgetuebersicht"
        Me.CbAktualisierenBudgetuebersicht.UseVisualStyleBackColor = True
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Name = "Label16"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'Einstellungen_Oberfläche
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Einstellungen_Oberfläche"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panAufEinenBlick.ResumeLayout(False)
        Me.panAufEinenBlick.PerformLayout()
        Me.panAllgemein.ResumeLayout(False)
        Me.panAllgemein.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.panModulaktualisierungen.ResumeLayout(False)
        Me.panModulaktualisierungen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnTopWerte As System.Windows.Forms.Button
    Friend WithEvents BtnTopChart As System.Windows.Forms.Button
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents lbModulaktualisierungen As System.Windows.Forms.Label
    Friend WithEvents lbAllgemein As System.Windows.Forms.Label
    Friend WithEvents lbAufEinenBlick As System.Windows.Forms.Label
    Friend WithEvents panAllgemein As System.Windows.Forms.Panel
    Friend WithEvents panModulaktualisierungen As System.Windows.Forms.Panel
    Friend WithEvents panAufEinenBlick As System.Windows.Forms.Panel
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label32 As System.Windows.Forms.Label
    Private WithEvents Label33 As System.Windows.Forms.Label
    Private WithEvents Label31 As System.Windows.Forms.Label
    Private WithEvents Label35 As System.Windows.Forms.Label
    Private WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Private WithEvents Label38 As System.Windows.Forms.Label
    Private WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Private WithEvents Label26 As System.Windows.Forms.Label
    Private WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CbObereWerkzeugleisteAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents CbRibbonKursvergleich As System.Windows.Forms.CheckBox
    Friend WithEvents CbRibbonKursfavoriten As System.Windows.Forms.CheckBox
    Friend WithEvents CbRibbonDepotverwaltung As System.Windows.Forms.CheckBox
    Friend WithEvents CbRibbonKursverwaltung As System.Windows.Forms.CheckBox
    Friend WithEvents CbRibbonBoerseHeute As System.Windows.Forms.CheckBox
    Friend WithEvents CbAktualisierenOnlinebanking As System.Windows.Forms.CheckBox
    Friend WithEvents CbAktualisierenInternet As System.Windows.Forms.CheckBox
    Friend WithEvents CbAktualisierenVermoegensspiegel As System.Windows.Forms.CheckBox
    Friend WithEvents CbAktualisierenDepotverwaltung As System.Windows.Forms.CheckBox
    Friend WithEvents CbAktualisierenMonatsabschluss As System.Windows.Forms.CheckBox
    Friend WithEvents CbAktualisierenSaldenliste As System.Windows.Forms.CheckBox
    Friend WithEvents CbAktualisierenJournal As System.Windows.Forms.CheckBox
    Friend WithEvents CbAktualisierenBudgetuebersicht As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickTermine As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickFTP As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickTopChart As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickTopWerte As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickAufgaben As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickBuchungen As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickUeberweisungen As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickAktienvermoegen As System.Windows.Forms.CheckBox
    Friend WithEvents CbAufEinenBlickKalender As System.Windows.Forms.CheckBox
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
