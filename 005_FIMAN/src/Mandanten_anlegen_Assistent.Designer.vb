<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mandanten_anlegen_Assistent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mandanten_anlegen_Assistent))
        Me.PanAssistentStart = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.PanBenutzerFestlegen = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PanPfad = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PfadInfo = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        Me.PanBenutzerInformationen = New System.Windows.Forms.Panel()
        Me.TxtMailKennwort = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TxtMail = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TxtVorname = New System.Windows.Forms.TextBox()
        Me.TxtNachname = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.PanBuchungsjahr = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.NumericUpDown()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.PanAnlegenFertig = New System.Windows.Forms.Panel()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PanKopf = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.VerzeichnisseAuflisten1 = New FIMAN.VerzeichnisseAuflisten()
        Me.PanAssistentStart.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanBenutzerFestlegen.SuspendLayout()
        Me.PanPfad.SuspendLayout()
        Me.PanBenutzerInformationen.SuspendLayout()
        Me.PanBuchungsjahr.SuspendLayout()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanAnlegenFertig.SuspendLayout()
        Me.PanKopf.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanAssistentStart
        '
        Me.PanAssistentStart.BackColor = System.Drawing.Color.Transparent
        Me.PanAssistentStart.Controls.Add(Me.PictureBox4)
        Me.PanAssistentStart.Controls.Add(Me.Label1)
        Me.PanAssistentStart.Controls.Add(Me.Button4)
        Me.PanAssistentStart.Controls.Add(Me.Button1)
        Me.PanAssistentStart.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.PanAssistentStart, "PanAssistentStart")
        Me.PanAssistentStart.Name = "PanAssistentStart"
        Me.HelpProvider1.SetShowHelp(Me.PanAssistentStart, CType(resources.GetObject("PanAssistentStart.ShowHelp"), Boolean))
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.FIMAN.My.Resources.Resources.i_nadel
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox4, CType(resources.GetObject("PictureBox4.ShowHelp"), Boolean))
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Image = Global.FIMAN.My.Resources.Resources.btnAbbrechen48
        Me.Button4.Name = "Button4"
        Me.HelpProvider1.SetShowHelp(Me.Button4, CType(resources.GetObject("Button4.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button4, resources.GetString("Button4.ToolTip"))
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Image = Global.FIMAN.My.Resources.Resources.Vista_rechts
        Me.Button1.Name = "Button1"
        Me.HelpProvider1.SetShowHelp(Me.Button1, CType(resources.GetObject("Button1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button1, resources.GetString("Button1.ToolTip"))
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Transparent
        Me.Button15.Image = Global.FIMAN.My.Resources.Resources.grHilfe
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.Name = "Button15"
        Me.HelpProvider1.SetShowHelp(Me.Button15, CType(resources.GetObject("Button15.ShowHelp"), Boolean))
        Me.Button15.UseVisualStyleBackColor = False
        '
        'PanBenutzerFestlegen
        '
        Me.PanBenutzerFestlegen.BackColor = System.Drawing.Color.Transparent
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label2)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Button3)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Button2)
        Me.PanBenutzerFestlegen.Controls.Add(Me.TextBox2)
        Me.PanBenutzerFestlegen.Controls.Add(Me.TextBox1)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label19)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label18)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label17)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label16)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label15)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label14)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label13)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label12)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label11)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label10)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label9)
        Me.PanBenutzerFestlegen.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.PanBenutzerFestlegen, "PanBenutzerFestlegen")
        Me.PanBenutzerFestlegen.Name = "PanBenutzerFestlegen"
        Me.HelpProvider1.SetShowHelp(Me.PanBenutzerFestlegen, CType(resources.GetObject("PanBenutzerFestlegen.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Image = Global.FIMAN.My.Resources.Resources.Vista_links
        Me.Button3.Name = "Button3"
        Me.HelpProvider1.SetShowHelp(Me.Button3, CType(resources.GetObject("Button3.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button3, resources.GetString("Button3.ToolTip"))
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Image = Global.FIMAN.My.Resources.Resources.Vista_rechts
        Me.Button2.Name = "Button2"
        Me.HelpProvider1.SetShowHelp(Me.Button2, CType(resources.GetObject("Button2.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button2, resources.GetString("Button2.ToolTip"))
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.HelpProvider1.SetShowHelp(Me.TextBox2, CType(resources.GetObject("TextBox2.ShowHelp"), Boolean))
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.HelpProvider1.SetShowHelp(Me.TextBox1, CType(resources.GetObject("TextBox1.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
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
        Me.Label10.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'PanPfad
        '
        Me.PanPfad.BackColor = System.Drawing.Color.Transparent
        Me.PanPfad.Controls.Add(Me.VerzeichnisseAuflisten1)
        Me.PanPfad.Controls.Add(Me.Label5)
        Me.PanPfad.Controls.Add(Me.PfadInfo)
        Me.PanPfad.Controls.Add(Me.Label20)
        Me.PanPfad.Controls.Add(Me.Button5)
        Me.PanPfad.Controls.Add(Me.Button6)
        resources.ApplyResources(Me.PanPfad, "PanPfad")
        Me.PanPfad.Name = "PanPfad"
        Me.HelpProvider1.SetShowHelp(Me.PanPfad, CType(resources.GetObject("PanPfad.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'PfadInfo
        '
        Me.PfadInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PfadInfo.ForeColor = System.Drawing.Color.Yellow
        Me.PfadInfo.Image = Global.FIMAN.My.Resources.Resources._16info
        resources.ApplyResources(Me.PfadInfo, "PfadInfo")
        Me.PfadInfo.Name = "PfadInfo"
        Me.HelpProvider1.SetShowHelp(Me.PfadInfo, CType(resources.GetObject("PfadInfo.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Image = Global.FIMAN.My.Resources.Resources.Vista_links
        Me.Button5.Name = "Button5"
        Me.HelpProvider1.SetShowHelp(Me.Button5, CType(resources.GetObject("Button5.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button5, resources.GetString("Button5.ToolTip"))
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Image = Global.FIMAN.My.Resources.Resources.Vista_rechts
        Me.Button6.Name = "Button6"
        Me.HelpProvider1.SetShowHelp(Me.Button6, CType(resources.GetObject("Button6.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button6, resources.GetString("Button6.ToolTip"))
        Me.Button6.UseVisualStyleBackColor = False
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'PanBenutzerInformationen
        '
        Me.PanBenutzerInformationen.BackColor = System.Drawing.Color.Transparent
        Me.PanBenutzerInformationen.Controls.Add(Me.TxtMailKennwort)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label6)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label4)
        Me.PanBenutzerInformationen.Controls.Add(Me.DateTimePicker1)
        Me.PanBenutzerInformationen.Controls.Add(Me.TxtMail)
        Me.PanBenutzerInformationen.Controls.Add(Me.TextBox10)
        Me.PanBenutzerInformationen.Controls.Add(Me.TextBox9)
        Me.PanBenutzerInformationen.Controls.Add(Me.TextBox8)
        Me.PanBenutzerInformationen.Controls.Add(Me.TextBox7)
        Me.PanBenutzerInformationen.Controls.Add(Me.TextBox6)
        Me.PanBenutzerInformationen.Controls.Add(Me.TxtVorname)
        Me.PanBenutzerInformationen.Controls.Add(Me.TxtNachname)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label30)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label29)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label28)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label27)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label26)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label25)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label24)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label23)
        Me.PanBenutzerInformationen.Controls.Add(Me.Label22)
        Me.PanBenutzerInformationen.Controls.Add(Me.Button7)
        Me.PanBenutzerInformationen.Controls.Add(Me.Button8)
        resources.ApplyResources(Me.PanBenutzerInformationen, "PanBenutzerInformationen")
        Me.PanBenutzerInformationen.Name = "PanBenutzerInformationen"
        Me.HelpProvider1.SetShowHelp(Me.PanBenutzerInformationen, CType(resources.GetObject("PanBenutzerInformationen.ShowHelp"), Boolean))
        '
        'TxtMailKennwort
        '
        Me.TxtMailKennwort.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtMailKennwort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMailKennwort.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtMailKennwort, "TxtMailKennwort")
        Me.TxtMailKennwort.Name = "TxtMailKennwort"
        Me.HelpProvider1.SetShowHelp(Me.TxtMailKennwort, CType(resources.GetObject("TxtMailKennwort.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.HelpProvider1.SetShowHelp(Me.DateTimePicker1, CType(resources.GetObject("DateTimePicker1.ShowHelp"), Boolean))
        '
        'TxtMail
        '
        Me.TxtMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMail.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtMail, "TxtMail")
        Me.TxtMail.Name = "TxtMail"
        Me.HelpProvider1.SetShowHelp(Me.TxtMail, CType(resources.GetObject("TxtMail.ShowHelp"), Boolean))
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.HelpProvider1.SetShowHelp(Me.TextBox10, CType(resources.GetObject("TextBox10.ShowHelp"), Boolean))
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.HelpProvider1.SetShowHelp(Me.TextBox9, CType(resources.GetObject("TextBox9.ShowHelp"), Boolean))
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.HelpProvider1.SetShowHelp(Me.TextBox8, CType(resources.GetObject("TextBox8.ShowHelp"), Boolean))
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.HelpProvider1.SetShowHelp(Me.TextBox7, CType(resources.GetObject("TextBox7.ShowHelp"), Boolean))
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.HelpProvider1.SetShowHelp(Me.TextBox6, CType(resources.GetObject("TextBox6.ShowHelp"), Boolean))
        '
        'TxtVorname
        '
        Me.TxtVorname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtVorname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVorname.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtVorname, "TxtVorname")
        Me.TxtVorname.Name = "TxtVorname"
        Me.HelpProvider1.SetShowHelp(Me.TxtVorname, CType(resources.GetObject("TxtVorname.ShowHelp"), Boolean))
        '
        'TxtNachname
        '
        Me.TxtNachname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtNachname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNachname.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtNachname, "TxtNachname")
        Me.TxtNachname.Name = "TxtNachname"
        Me.HelpProvider1.SetShowHelp(Me.TxtNachname, CType(resources.GetObject("TxtNachname.ShowHelp"), Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Image = Global.FIMAN.My.Resources.Resources.Vista_links
        Me.Button7.Name = "Button7"
        Me.HelpProvider1.SetShowHelp(Me.Button7, CType(resources.GetObject("Button7.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button7, resources.GetString("Button7.ToolTip"))
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Image = Global.FIMAN.My.Resources.Resources.Vista_rechts
        Me.Button8.Name = "Button8"
        Me.HelpProvider1.SetShowHelp(Me.Button8, CType(resources.GetObject("Button8.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button8, resources.GetString("Button8.ToolTip"))
        Me.Button8.UseVisualStyleBackColor = False
        '
        'PanBuchungsjahr
        '
        Me.PanBuchungsjahr.BackColor = System.Drawing.Color.Transparent
        Me.PanBuchungsjahr.Controls.Add(Me.Label3)
        Me.PanBuchungsjahr.Controls.Add(Me.Text5)
        Me.PanBuchungsjahr.Controls.Add(Me.List2)
        Me.PanBuchungsjahr.Controls.Add(Me.Button11)
        Me.PanBuchungsjahr.Controls.Add(Me.Label32)
        Me.PanBuchungsjahr.Controls.Add(Me.Label31)
        Me.PanBuchungsjahr.Controls.Add(Me.Button9)
        Me.PanBuchungsjahr.Controls.Add(Me.Button10)
        Me.PanBuchungsjahr.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanBuchungsjahr, "PanBuchungsjahr")
        Me.PanBuchungsjahr.Name = "PanBuchungsjahr"
        Me.HelpProvider1.SetShowHelp(Me.PanBuchungsjahr, CType(resources.GetObject("PanBuchungsjahr.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text5, "Text5")
        Me.Text5.ForeColor = System.Drawing.Color.Yellow
        Me.Text5.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.Text5.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.Text5.Name = "Text5"
        Me.HelpProvider1.SetShowHelp(Me.Text5, CType(resources.GetObject("Text5.ShowHelp"), Boolean))
        Me.Text5.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.List2, "List2")
        Me.List2.ForeColor = System.Drawing.Color.White
        Me.List2.FormattingEnabled = True
        Me.List2.Name = "List2"
        Me.HelpProvider1.SetShowHelp(Me.List2, CType(resources.GetObject("List2.ShowHelp"), Boolean))
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Transparent
        Me.Button11.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.Name = "Button11"
        Me.HelpProvider1.SetShowHelp(Me.Button11, CType(resources.GetObject("Button11.ShowHelp"), Boolean))
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        Me.Label32.UseCompatibleTextRendering = True
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button9.Image = Global.FIMAN.My.Resources.Resources.Vista_links
        Me.Button9.Name = "Button9"
        Me.HelpProvider1.SetShowHelp(Me.Button9, CType(resources.GetObject("Button9.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button9, resources.GetString("Button9.ToolTip"))
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button10.Image = Global.FIMAN.My.Resources.Resources.Vista_Oeffnen2
        Me.Button10.Name = "Button10"
        Me.HelpProvider1.SetShowHelp(Me.Button10, CType(resources.GetObject("Button10.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button10, resources.GetString("Button10.ToolTip"))
        Me.Button10.UseVisualStyleBackColor = False
        '
        'PanAnlegenFertig
        '
        Me.PanAnlegenFertig.BackColor = System.Drawing.Color.Transparent
        Me.PanAnlegenFertig.Controls.Add(Me.Button14)
        Me.PanAnlegenFertig.Controls.Add(Me.Button12)
        Me.PanAnlegenFertig.Controls.Add(Me.Button13)
        Me.PanAnlegenFertig.Controls.Add(Me.Label33)
        resources.ApplyResources(Me.PanAnlegenFertig, "PanAnlegenFertig")
        Me.PanAnlegenFertig.Name = "PanAnlegenFertig"
        Me.HelpProvider1.SetShowHelp(Me.PanAnlegenFertig, CType(resources.GetObject("PanAnlegenFertig.ShowHelp"), Boolean))
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.Image = Global.FIMAN.My.Resources.Resources.Vista_links
        Me.Button14.Name = "Button14"
        Me.HelpProvider1.SetShowHelp(Me.Button14, CType(resources.GetObject("Button14.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button14, resources.GetString("Button14.ToolTip"))
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Image = Global.FIMAN.My.Resources.Resources.Vista_Telefon
        Me.Button12.Name = "Button12"
        Me.HelpProvider1.SetShowHelp(Me.Button12, CType(resources.GetObject("Button12.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button12, resources.GetString("Button12.ToolTip"))
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.Image = Global.FIMAN.My.Resources.Resources.Vista_Oeffnen2
        Me.Button13.Name = "Button13"
        Me.HelpProvider1.SetShowHelp(Me.Button13, CType(resources.GetObject("Button13.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Button13, resources.GetString("Button13.ToolTip"))
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'PanKopf
        '
        Me.PanKopf.BackColor = System.Drawing.Color.Transparent
        Me.PanKopf.Controls.Add(Me.Button15)
        Me.PanKopf.Controls.Add(Me.PictureBox1)
        Me.PanKopf.Controls.Add(Me.lblTitel)
        Me.PanKopf.ForeColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PanKopf, "PanKopf")
        Me.PanKopf.Name = "PanKopf"
        Me.HelpProvider1.SetShowHelp(Me.PanKopf, CType(resources.GetObject("PanKopf.ShowHelp"), Boolean))
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.FIMAN.My.Resources.Resources.Vista_Personen1
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'VerzeichnisseAuflisten1
        '
        Me.VerzeichnisseAuflisten1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.VerzeichnisseAuflisten1, "VerzeichnisseAuflisten1")
        Me.VerzeichnisseAuflisten1.Name = "VerzeichnisseAuflisten1"
        Me.HelpProvider1.SetShowHelp(Me.VerzeichnisseAuflisten1, CType(resources.GetObject("VerzeichnisseAuflisten1.ShowHelp"), Boolean))
        Me.VerzeichnisseAuflisten1.Verzeichnis = "c:\"
        '
        'Mandanten_anlegen_Assistent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.PanKopf)
        Me.Controls.Add(Me.PanPfad)
        Me.Controls.Add(Me.PanBenutzerFestlegen)
        Me.Controls.Add(Me.PanAnlegenFertig)
        Me.Controls.Add(Me.PanAssistentStart)
        Me.Controls.Add(Me.PanBuchungsjahr)
        Me.Controls.Add(Me.PanBenutzerInformationen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Mandanten_anlegen_Assistent"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.PanAssistentStart.ResumeLayout(False)
        Me.PanAssistentStart.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanBenutzerFestlegen.ResumeLayout(False)
        Me.PanBenutzerFestlegen.PerformLayout()
        Me.PanPfad.ResumeLayout(False)
        Me.PanPfad.PerformLayout()
        Me.PanBenutzerInformationen.ResumeLayout(False)
        Me.PanBenutzerInformationen.PerformLayout()
        Me.PanBuchungsjahr.ResumeLayout(False)
        Me.PanBuchungsjahr.PerformLayout()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanAnlegenFertig.ResumeLayout(False)
        Me.PanAnlegenFertig.PerformLayout()
        Me.PanKopf.ResumeLayout(False)
        Me.PanKopf.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanAssistentStart As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanBenutzerFestlegen As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PanPfad As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents DirectorySearcher1 As System.DirectoryServices.DirectorySearcher
    Friend WithEvents PanBenutzerInformationen As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtMail As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVorname As System.Windows.Forms.TextBox
    Friend WithEvents TxtNachname As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PanBuchungsjahr As System.Windows.Forms.Panel
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PanAnlegenFertig As System.Windows.Forms.Panel
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Text5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PfadInfo As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PanKopf As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMailKennwort As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents VerzeichnisseAuflisten1 As FIMAN.VerzeichnisseAuflisten

End Class
