<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Demo_Laden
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Demo_Laden))
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtPfad = New System.Windows.Forms.TextBox()
        Me.Datei_Suche_Info = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnPfadSuchen = New System.Windows.Forms.Button()
        Me.btnPFadZurueck = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.btnJahreKopieren = New System.Windows.Forms.Button()
        Me.btnJahreZurueck = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.TextBox()
        Me.lbJahre = New System.Windows.Forms.ListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.btnFertig = New System.Windows.Forms.Button()
        Me.btnProtokollZurueck = New System.Windows.Forms.Button()
        Me.DiskInhalt = New System.Windows.Forms.ListBox()
        Me.ListProtokoll = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBenutzerAnlegen = New System.Windows.Forms.Button()
        Me.btnJahrFestlegen = New System.Windows.Forms.Button()
        Me.btnBenutzerZurueck2 = New System.Windows.Forms.Button()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PfadInfo2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.btnHeute = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Picture0 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnWeiter = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Picture5 = New System.Windows.Forms.Panel()
        Me.btnBenutzerWeiter = New System.Windows.Forms.Button()
        Me.btnBenutzerZurueck = New System.Windows.Forms.Button()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.BtnDirectoryPath = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Picture1.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Picture4.SuspendLayout()
        Me.Picture3.SuspendLayout()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture0.SuspendLayout()
        Me.Picture5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Controls.Add(Me.BtnDirectoryPath)
        Me.Picture1.Controls.Add(Me.Label26)
        Me.Picture1.Controls.Add(Me.txtPfad)
        Me.Picture1.Controls.Add(Me.Datei_Suche_Info)
        Me.Picture1.Controls.Add(Me.Label7)
        Me.Picture1.Controls.Add(Me.btnPfadSuchen)
        Me.Picture1.Controls.Add(Me.btnPFadZurueck)
        Me.Picture1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.Name = "Picture1"
        Me.HelpProvider1.SetShowHelp(Me.Picture1, CType(resources.GetObject("Picture1.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'txtPfad
        '
        resources.ApplyResources(Me.txtPfad, "txtPfad")
        Me.txtPfad.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.txtPfad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPfad.ForeColor = System.Drawing.Color.Yellow
        Me.txtPfad.Name = "txtPfad"
        Me.HelpProvider1.SetShowHelp(Me.txtPfad, CType(resources.GetObject("txtPfad.ShowHelp"), Boolean))
        '
        'Datei_Suche_Info
        '
        resources.ApplyResources(Me.Datei_Suche_Info, "Datei_Suche_Info")
        Me.Datei_Suche_Info.ForeColor = System.Drawing.Color.White
        Me.Datei_Suche_Info.Name = "Datei_Suche_Info"
        Me.HelpProvider1.SetShowHelp(Me.Datei_Suche_Info, CType(resources.GetObject("Datei_Suche_Info.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'btnPfadSuchen
        '
        Me.btnPfadSuchen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnPfadSuchen, "btnPfadSuchen")
        Me.btnPfadSuchen.Image = My.Resources.Resources.Vista_Suchen
        Me.btnPfadSuchen.Name = "btnPfadSuchen"
        Me.HelpProvider1.SetShowHelp(Me.btnPfadSuchen, CType(resources.GetObject("btnPfadSuchen.ShowHelp"), Boolean))
        Me.btnPfadSuchen.UseVisualStyleBackColor = False
        '
        'btnPFadZurueck
        '
        Me.btnPFadZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnPFadZurueck.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnPFadZurueck, "btnPFadZurueck")
        Me.btnPFadZurueck.Name = "btnPFadZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnPFadZurueck, CType(resources.GetObject("btnPFadZurueck.ShowHelp"), Boolean))
        Me.btnPFadZurueck.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.Transparent
        Me.Picture2.Controls.Add(Me.btnJahreKopieren)
        Me.Picture2.Controls.Add(Me.btnJahreZurueck)
        Me.Picture2.Controls.Add(Me.Label14)
        Me.Picture2.Controls.Add(Me.Label13)
        Me.Picture2.Controls.Add(Me.Label12)
        Me.Picture2.Controls.Add(Me.lbJahre)
        Me.Picture2.Controls.Add(Me.Label11)
        Me.Picture2.Controls.Add(Me.Label10)
        Me.Picture2.Controls.Add(Me.Label9)
        Me.Picture2.Controls.Add(Me.Label8)
        Me.Picture2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Picture2, "Picture2")
        Me.Picture2.Name = "Picture2"
        Me.HelpProvider1.SetShowHelp(Me.Picture2, CType(resources.GetObject("Picture2.ShowHelp"), Boolean))
        '
        'btnJahreKopieren
        '
        Me.btnJahreKopieren.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJahreKopieren, "btnJahreKopieren")
        Me.btnJahreKopieren.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnJahreKopieren.Image = My.Resources.Resources.Vista_rechts
        Me.btnJahreKopieren.Name = "btnJahreKopieren"
        Me.HelpProvider1.SetShowHelp(Me.btnJahreKopieren, CType(resources.GetObject("btnJahreKopieren.ShowHelp"), Boolean))
        Me.btnJahreKopieren.UseVisualStyleBackColor = False
        '
        'btnJahreZurueck
        '
        Me.btnJahreZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnJahreZurueck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnJahreZurueck.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnJahreZurueck, "btnJahreZurueck")
        Me.btnJahreZurueck.Name = "btnJahreZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnJahreZurueck, CType(resources.GetObject("btnJahreZurueck.ShowHelp"), Boolean))
        Me.btnJahreZurueck.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Yellow
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Yellow
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Yellow
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'lbJahre
        '
        Me.lbJahre.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lbJahre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lbJahre, "lbJahre")
        Me.lbJahre.ForeColor = System.Drawing.Color.Yellow
        Me.lbJahre.FormattingEnabled = True
        Me.lbJahre.Name = "lbJahre"
        Me.HelpProvider1.SetShowHelp(Me.lbJahre, CType(resources.GetObject("lbJahre.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.Color.Transparent
        Me.Picture4.Controls.Add(Me.btnFertig)
        Me.Picture4.Controls.Add(Me.btnProtokollZurueck)
        Me.Picture4.Controls.Add(Me.DiskInhalt)
        Me.Picture4.Controls.Add(Me.ListProtokoll)
        Me.Picture4.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.Picture4, "Picture4")
        Me.Picture4.Name = "Picture4"
        Me.HelpProvider1.SetShowHelp(Me.Picture4, CType(resources.GetObject("Picture4.ShowHelp"), Boolean))
        '
        'btnFertig
        '
        Me.btnFertig.BackColor = System.Drawing.Color.Transparent
        Me.btnFertig.Image = My.Resources.Resources.Vista_Oeffnen2
        resources.ApplyResources(Me.btnFertig, "btnFertig")
        Me.btnFertig.Name = "btnFertig"
        Me.HelpProvider1.SetShowHelp(Me.btnFertig, CType(resources.GetObject("btnFertig.ShowHelp"), Boolean))
        Me.btnFertig.UseVisualStyleBackColor = False
        '
        'btnProtokollZurueck
        '
        Me.btnProtokollZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnProtokollZurueck.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnProtokollZurueck, "btnProtokollZurueck")
        Me.btnProtokollZurueck.Name = "btnProtokollZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnProtokollZurueck, CType(resources.GetObject("btnProtokollZurueck.ShowHelp"), Boolean))
        Me.btnProtokollZurueck.UseVisualStyleBackColor = False
        '
        'DiskInhalt
        '
        Me.DiskInhalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DiskInhalt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.DiskInhalt, "DiskInhalt")
        Me.DiskInhalt.ForeColor = System.Drawing.Color.White
        Me.DiskInhalt.FormattingEnabled = True
        Me.DiskInhalt.Name = "DiskInhalt"
        Me.HelpProvider1.SetShowHelp(Me.DiskInhalt, CType(resources.GetObject("DiskInhalt.ShowHelp"), Boolean))
        '
        'ListProtokoll
        '
        Me.ListProtokoll.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ListProtokoll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ListProtokoll, "ListProtokoll")
        Me.ListProtokoll.ForeColor = System.Drawing.Color.Yellow
        Me.ListProtokoll.FormattingEnabled = True
        Me.ListProtokoll.Name = "ListProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.ListProtokoll, CType(resources.GetObject("ListProtokoll.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.Color.Transparent
        Me.Picture3.Controls.Add(Me.ListBox1)
        Me.Picture3.Controls.Add(Me.Label2)
        Me.Picture3.Controls.Add(Me.btnBenutzerAnlegen)
        Me.Picture3.Controls.Add(Me.btnJahrFestlegen)
        Me.Picture3.Controls.Add(Me.btnBenutzerZurueck2)
        Me.Picture3.Controls.Add(Me.Text3)
        Me.Picture3.Controls.Add(Me.Text2)
        Me.Picture3.Controls.Add(Me.Text1)
        Me.Picture3.Controls.Add(Me.Label6)
        Me.Picture3.Controls.Add(Me.Label15)
        Me.Picture3.Controls.Add(Me.Label16)
        Me.Picture3.Controls.Add(Me.Label17)
        resources.ApplyResources(Me.Picture3, "Picture3")
        Me.Picture3.Name = "Picture3"
        Me.HelpProvider1.SetShowHelp(Me.Picture3, CType(resources.GetObject("Picture3.ShowHelp"), Boolean))
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.ForeColor = System.Drawing.Color.Yellow
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        Me.HelpProvider1.SetShowHelp(Me.ListBox1, CType(resources.GetObject("ListBox1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        Me.Label2.UseCompatibleTextRendering = True
        '
        'btnBenutzerAnlegen
        '
        Me.btnBenutzerAnlegen.BackColor = System.Drawing.Color.Transparent
        Me.btnBenutzerAnlegen.Image = My.Resources.Resources.BtnPersonAdd48
        resources.ApplyResources(Me.btnBenutzerAnlegen, "btnBenutzerAnlegen")
        Me.btnBenutzerAnlegen.Name = "btnBenutzerAnlegen"
        Me.HelpProvider1.SetShowHelp(Me.btnBenutzerAnlegen, CType(resources.GetObject("btnBenutzerAnlegen.ShowHelp"), Boolean))
        Me.btnBenutzerAnlegen.UseVisualStyleBackColor = False
        '
        'btnJahrFestlegen
        '
        Me.btnJahrFestlegen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnJahrFestlegen, "btnJahrFestlegen")
        Me.btnJahrFestlegen.Image = My.Resources.Resources.Vista_rechts
        Me.btnJahrFestlegen.Name = "btnJahrFestlegen"
        Me.HelpProvider1.SetShowHelp(Me.btnJahrFestlegen, CType(resources.GetObject("btnJahrFestlegen.ShowHelp"), Boolean))
        Me.btnJahrFestlegen.UseVisualStyleBackColor = False
        '
        'btnBenutzerZurueck2
        '
        Me.btnBenutzerZurueck2.BackColor = System.Drawing.Color.Transparent
        Me.btnBenutzerZurueck2.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnBenutzerZurueck2, "btnBenutzerZurueck2")
        Me.btnBenutzerZurueck2.Name = "btnBenutzerZurueck2"
        Me.HelpProvider1.SetShowHelp(Me.btnBenutzerZurueck2, CType(resources.GetObject("btnBenutzerZurueck2.ShowHelp"), Boolean))
        Me.btnBenutzerZurueck2.UseVisualStyleBackColor = False
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text3, "Text3")
        Me.Text3.ForeColor = System.Drawing.Color.Yellow
        Me.Text3.Name = "Text3"
        Me.HelpProvider1.SetShowHelp(Me.Text3, CType(resources.GetObject("Text3.ShowHelp"), Boolean))
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text2, "Text2")
        Me.Text2.ForeColor = System.Drawing.Color.Yellow
        Me.Text2.Name = "Text2"
        Me.HelpProvider1.SetShowHelp(Me.Text2, CType(resources.GetObject("Text2.ShowHelp"), Boolean))
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.ForeColor = System.Drawing.Color.Yellow
        Me.Text1.Name = "Text1"
        Me.HelpProvider1.SetShowHelp(Me.Text1, CType(resources.GetObject("Text1.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'PfadInfo2
        '
        Me.PfadInfo2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PfadInfo2.ForeColor = System.Drawing.Color.Yellow
        Me.PfadInfo2.Image = My.Resources.Resources._16info
        resources.ApplyResources(Me.PfadInfo2, "PfadInfo2")
        Me.PfadInfo2.Name = "PfadInfo2"
        Me.HelpProvider1.SetShowHelp(Me.PfadInfo2, CType(resources.GetObject("PfadInfo2.ShowHelp"), Boolean))
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text5, "Text5")
        Me.Text5.ForeColor = System.Drawing.Color.Yellow
        Me.Text5.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.Text5.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.Text5.Name = "Text5"
        Me.HelpProvider1.SetShowHelp(Me.Text5, CType(resources.GetObject("Text5.ShowHelp"), Boolean))
        Me.Text5.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        Me.Label23.UseCompatibleTextRendering = True
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.List2, "List2")
        Me.List2.ForeColor = System.Drawing.Color.Yellow
        Me.List2.FormattingEnabled = True
        Me.List2.Name = "List2"
        Me.HelpProvider1.SetShowHelp(Me.List2, CType(resources.GetObject("List2.ShowHelp"), Boolean))
        '
        'btnHeute
        '
        Me.btnHeute.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHeute, "btnHeute")
        Me.btnHeute.Name = "btnHeute"
        Me.HelpProvider1.SetShowHelp(Me.btnHeute, CType(resources.GetObject("btnHeute.ShowHelp"), Boolean))
        Me.btnHeute.UseVisualStyleBackColor = False
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        Me.Label24.UseCompatibleTextRendering = True
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        Me.Label25.UseCompatibleTextRendering = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.I_Info2
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox2, CType(resources.GetObject("PictureBox2.ShowHelp"), Boolean))
        Me.PictureBox2.TabStop = False
        '
        'Picture0
        '
        Me.Picture0.BackColor = System.Drawing.Color.Transparent
        Me.Picture0.Controls.Add(Me.PictureBox2)
        Me.Picture0.Controls.Add(Me.Label27)
        Me.Picture0.Controls.Add(Me.Label22)
        Me.Picture0.Controls.Add(Me.Label21)
        Me.Picture0.Controls.Add(Me.Label20)
        Me.Picture0.Controls.Add(Me.Label19)
        Me.Picture0.Controls.Add(Me.Label5)
        Me.Picture0.Controls.Add(Me.btnWeiter)
        Me.Picture0.Controls.Add(Me.btnAbbrechen)
        Me.Picture0.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.Picture0, "Picture0")
        Me.Picture0.Name = "Picture0"
        Me.HelpProvider1.SetShowHelp(Me.Picture0, CType(resources.GetObject("Picture0.ShowHelp"), Boolean))
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'btnWeiter
        '
        Me.btnWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnWeiter.Image = My.Resources.Resources.Vista_rechts
        resources.ApplyResources(Me.btnWeiter, "btnWeiter")
        Me.btnWeiter.Name = "btnWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiter, CType(resources.GetObject("btnWeiter.ShowHelp"), Boolean))
        Me.btnWeiter.UseVisualStyleBackColor = False
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Picture5
        '
        Me.Picture5.BackColor = System.Drawing.Color.Transparent
        Me.Picture5.Controls.Add(Me.PfadInfo2)
        Me.Picture5.Controls.Add(Me.Label4)
        Me.Picture5.Controls.Add(Me.Text5)
        Me.Picture5.Controls.Add(Me.Label23)
        Me.Picture5.Controls.Add(Me.List2)
        Me.Picture5.Controls.Add(Me.btnHeute)
        Me.Picture5.Controls.Add(Me.Label24)
        Me.Picture5.Controls.Add(Me.Label25)
        Me.Picture5.Controls.Add(Me.btnBenutzerWeiter)
        Me.Picture5.Controls.Add(Me.btnBenutzerZurueck)
        resources.ApplyResources(Me.Picture5, "Picture5")
        Me.Picture5.Name = "Picture5"
        Me.HelpProvider1.SetShowHelp(Me.Picture5, CType(resources.GetObject("Picture5.ShowHelp"), Boolean))
        '
        'btnBenutzerWeiter
        '
        Me.btnBenutzerWeiter.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnBenutzerWeiter, "btnBenutzerWeiter")
        Me.btnBenutzerWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnBenutzerWeiter.Name = "btnBenutzerWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnBenutzerWeiter, CType(resources.GetObject("btnBenutzerWeiter.ShowHelp"), Boolean))
        Me.btnBenutzerWeiter.UseVisualStyleBackColor = False
        '
        'btnBenutzerZurueck
        '
        Me.btnBenutzerZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnBenutzerZurueck.Image = My.Resources.Resources.Vista_links
        resources.ApplyResources(Me.btnBenutzerZurueck, "btnBenutzerZurueck")
        Me.btnBenutzerZurueck.Name = "btnBenutzerZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnBenutzerZurueck, CType(resources.GetObject("btnBenutzerZurueck.ShowHelp"), Boolean))
        Me.btnBenutzerZurueck.UseVisualStyleBackColor = False
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.Name = "lblTitel"
        '
        'BtnDirectoryPath
        '
        resources.ApplyResources(Me.BtnDirectoryPath, "BtnDirectoryPath")
        Me.BtnDirectoryPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDirectoryPath.Name = "BtnDirectoryPath"
        Me.HelpProvider1.SetShowHelp(Me.BtnDirectoryPath, CType(resources.GetObject("BtnDirectoryPath.ShowHelp"), Boolean))
        Me.BtnDirectoryPath.UseVisualStyleBackColor = True
        '
        'Demo_Laden
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Picture0)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Picture5)
        Me.Controls.Add(Me.Picture2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Demo_Laden"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Picture4.ResumeLayout(False)
        Me.Picture4.PerformLayout()
        Me.Picture3.ResumeLayout(False)
        Me.Picture3.PerformLayout()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture0.ResumeLayout(False)
        Me.Picture0.PerformLayout()
        Me.Picture5.ResumeLayout(False)
        Me.Picture5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents btnPfadSuchen As Button
    Friend WithEvents btnPFadZurueck As Button
    Friend WithEvents Picture2 As Panel
    Friend WithEvents lbJahre As ListBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label14 As TextBox
    Friend WithEvents Label13 As TextBox
    Friend WithEvents Label12 As TextBox
    Friend WithEvents btnJahreKopieren As Button
    Friend WithEvents btnJahreZurueck As Button
    Friend WithEvents Picture4 As Panel
    Friend WithEvents btnFertig As Button
    Friend WithEvents btnProtokollZurueck As Button
    Friend WithEvents DiskInhalt As ListBox
    Friend WithEvents ListProtokoll As ListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Picture3 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Text3 As TextBox
    Friend WithEvents Text2 As TextBox
    Friend WithEvents Text1 As TextBox
    Friend WithEvents btnJahrFestlegen As Button
    Friend WithEvents btnBenutzerZurueck2 As Button
    Friend WithEvents Datei_Suche_Info As Label
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Picture0 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents btnWeiter As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnBenutzerAnlegen As Button
    Friend WithEvents Picture5 As Panel
    Friend WithEvents btnBenutzerWeiter As Button
    Friend WithEvents btnBenutzerZurueck As Button
    Friend WithEvents PfadInfo2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Text5 As NumericUpDown
    Friend WithEvents Label23 As Label
    Friend WithEvents List2 As ListBox
    Friend WithEvents btnHeute As Button
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txtPfad As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lblTitel As Label
    Friend WithEvents BtnDirectoryPath As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
End Class
