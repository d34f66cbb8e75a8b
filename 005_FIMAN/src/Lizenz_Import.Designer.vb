<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lizenz_Import
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.rdbDemo_Status2 = New System.Windows.Forms.RadioButton()
        Me.rdbDemo_Status1 = New System.Windows.Forms.RadioButton()
        Me.rdbDemo_Status0 = New System.Windows.Forms.RadioButton()
        Me.Option15 = New System.Windows.Forms.RadioButton()
        Me.Option14 = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Option13 = New System.Windows.Forms.RadioButton()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Option12 = New System.Windows.Forms.RadioButton()
        Me.Option11 = New System.Windows.Forms.RadioButton()
        Me.Option10 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LizenzInfo = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.btnAktivierungWeiter = New System.Windows.Forms.Button()
        Me.btnAktivierungZurueck = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnLizenzcodeWeiter = New System.Windows.Forms.Button()
        Me.btnLizenzcodeZurueck = New System.Windows.Forms.Button()
        Me.btnFertig = New System.Windows.Forms.Button()
        Me.btnEndeZurueck = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblMeldung_falsch = New System.Windows.Forms.Label()
        Me.lblMeldung_ok = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.LizenzInfo.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(852, 86)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.FIMAN_Logo_2011
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Location = New System.Drawing.Point(84, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(696, 62)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mit diesem Assistenten verwalten Sie die Lizenz für dieses Programm."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Controls.Add(Me.Option15)
        Me.Panel2.Controls.Add(Me.Option14)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Option13)
        Me.Panel2.Controls.Add(Me.Command1)
        Me.Panel2.Controls.Add(Me.Option12)
        Me.Panel2.Controls.Add(Me.Option11)
        Me.Panel2.Controls.Add(Me.Option10)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.LizenzInfo)
        Me.Panel2.Location = New System.Drawing.Point(0, 86)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(852, 535)
        Me.Panel2.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.rdbDemo_Status2)
        Me.Panel7.Controls.Add(Me.rdbDemo_Status1)
        Me.Panel7.Controls.Add(Me.rdbDemo_Status0)
        Me.Panel7.Enabled = False
        Me.Panel7.ForeColor = System.Drawing.Color.White
        Me.Panel7.Location = New System.Drawing.Point(0, 74)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(168, 98)
        Me.Panel7.TabIndex = 12
        '
        'rdbDemo_Status2
        '
        Me.rdbDemo_Status2.AutoSize = True
        Me.rdbDemo_Status2.Location = New System.Drawing.Point(0, 49)
        Me.rdbDemo_Status2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rdbDemo_Status2.Name = "rdbDemo_Status2"
        Me.rdbDemo_Status2.Size = New System.Drawing.Size(136, 24)
        Me.rdbDemo_Status2.TabIndex = 2
        Me.rdbDemo_Status2.TabStop = True
        Me.rdbDemo_Status2.Text = "Demo-Version"
        Me.rdbDemo_Status2.UseVisualStyleBackColor = True
        '
        'rdbDemo_Status1
        '
        Me.rdbDemo_Status1.AutoSize = True
        Me.rdbDemo_Status1.Location = New System.Drawing.Point(0, 25)
        Me.rdbDemo_Status1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rdbDemo_Status1.Name = "rdbDemo_Status1"
        Me.rdbDemo_Status1.Size = New System.Drawing.Size(152, 24)
        Me.rdbDemo_Status1.TabIndex = 1
        Me.rdbDemo_Status1.TabStop = True
        Me.rdbDemo_Status1.Text = "30-Tage-Version"
        Me.rdbDemo_Status1.UseVisualStyleBackColor = True
        '
        'rdbDemo_Status0
        '
        Me.rdbDemo_Status0.AutoSize = True
        Me.rdbDemo_Status0.Location = New System.Drawing.Point(0, 0)
        Me.rdbDemo_Status0.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rdbDemo_Status0.Name = "rdbDemo_Status0"
        Me.rdbDemo_Status0.Size = New System.Drawing.Size(110, 24)
        Me.rdbDemo_Status0.TabIndex = 0
        Me.rdbDemo_Status0.TabStop = True
        Me.rdbDemo_Status0.Text = "Vollversion"
        Me.rdbDemo_Status0.UseVisualStyleBackColor = True
        '
        'Option15
        '
        Me.Option15.AutoSize = True
        Me.Option15.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option15.ForeColor = System.Drawing.Color.White
        Me.Option15.Location = New System.Drawing.Point(225, 441)
        Me.Option15.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Option15.Name = "Option15"
        Me.Option15.Size = New System.Drawing.Size(274, 40)
        Me.Option15.TabIndex = 11
        Me.Option15.TabStop = True
        Me.Option15.Text = "FIMAN bestellen"
        Me.Option15.UseVisualStyleBackColor = True
        '
        'Option14
        '
        Me.Option14.AutoSize = True
        Me.Option14.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option14.ForeColor = System.Drawing.Color.White
        Me.Option14.Location = New System.Drawing.Point(225, 398)
        Me.Option14.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Option14.Name = "Option14"
        Me.Option14.Size = New System.Drawing.Size(307, 40)
        Me.Option14.TabIndex = 10
        Me.Option14.TabStop = True
        Me.Option14.Text = "FIMAN registrieren"
        Me.Option14.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Image = My.Resources.Resources.Vista_Abbrechen4
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(11, 456)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(196, 70)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Abbrechen"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "Abbrechen")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Option13
        '
        Me.Option13.AutoSize = True
        Me.Option13.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option13.ForeColor = System.Drawing.Color.White
        Me.Option13.Location = New System.Drawing.Point(225, 355)
        Me.Option13.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Option13.Name = "Option13"
        Me.Option13.Size = New System.Drawing.Size(320, 40)
        Me.Option13.TabIndex = 8
        Me.Option13.TabStop = True
        Me.Option13.Text = "Homepage aufrufen"
        Me.Option13.UseVisualStyleBackColor = True
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.Transparent
        Me.Command1.Enabled = False
        Me.Command1.Image = My.Resources.Resources.Vista_rechts
        Me.Command1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Command1.Location = New System.Drawing.Point(652, 456)
        Me.Command1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(196, 74)
        Me.Command1.TabIndex = 7
        Me.Command1.Text = "Weiter"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Command1, "Weiter")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Option12
        '
        Me.Option12.AutoSize = True
        Me.Option12.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option12.ForeColor = System.Drawing.Color.White
        Me.Option12.Location = New System.Drawing.Point(225, 484)
        Me.Option12.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Option12.Name = "Option12"
        Me.Option12.Size = New System.Drawing.Size(318, 40)
        Me.Option12.TabIndex = 6
        Me.Option12.TabStop = True
        Me.Option12.Text = "Programm beenden"
        Me.Option12.UseVisualStyleBackColor = True
        '
        'Option11
        '
        Me.Option11.AutoSize = True
        Me.Option11.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option11.ForeColor = System.Drawing.Color.White
        Me.Option11.Location = New System.Drawing.Point(225, 232)
        Me.Option11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Option11.Name = "Option11"
        Me.Option11.Size = New System.Drawing.Size(455, 40)
        Me.Option11.TabIndex = 5
        Me.Option11.TabStop = True
        Me.Option11.Text = "mit Testversion weiterarbeiten"
        Me.Option11.UseVisualStyleBackColor = True
        '
        'Option10
        '
        Me.Option10.AutoSize = True
        Me.Option10.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option10.ForeColor = System.Drawing.Color.White
        Me.Option10.Location = New System.Drawing.Point(186, 38)
        Me.Option10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Option10.Name = "Option10"
        Me.Option10.Size = New System.Drawing.Size(472, 40)
        Me.Option10.TabIndex = 4
        Me.Option10.TabStop = True
        Me.Option10.Text = "Lizenz eingeben und verwalten"
        Me.Option10.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(273, 318)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(427, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Einige Funktionen können nicht mehr durchgeführt werden."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(273, 281)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(536, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Im Abstand von ca. 10 Minuten kommt ein Registrier- und Copyrighthinweis"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 5)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(335, 27)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Wie möchten Sie weiterarbeiten ?"
        '
        'LizenzInfo
        '
        Me.LizenzInfo.Controls.Add(Me.Label5)
        Me.LizenzInfo.Controls.Add(Me.Label18)
        Me.LizenzInfo.Controls.Add(Me.CheckBox4)
        Me.LizenzInfo.Controls.Add(Me.CheckBox3)
        Me.LizenzInfo.Controls.Add(Me.CheckBox2)
        Me.LizenzInfo.Controls.Add(Me.CheckBox1)
        Me.LizenzInfo.Controls.Add(Me.Label15)
        Me.LizenzInfo.Controls.Add(Me.Label16)
        Me.LizenzInfo.Controls.Add(Me.Label17)
        Me.LizenzInfo.Controls.Add(Me.Label14)
        Me.LizenzInfo.Controls.Add(Me.Label13)
        Me.LizenzInfo.Controls.Add(Me.Label12)
        Me.LizenzInfo.Controls.Add(Me.Label7)
        Me.LizenzInfo.Enabled = False
        Me.LizenzInfo.ForeColor = System.Drawing.Color.White
        Me.LizenzInfo.Location = New System.Drawing.Point(180, 74)
        Me.LizenzInfo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LizenzInfo.Name = "LizenzInfo"
        Me.LizenzInfo.Size = New System.Drawing.Size(660, 160)
        Me.LizenzInfo.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(534, 123)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 20)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "31.12.2008"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(360, 123)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(143, 20)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Installationsdatum:"
        '
        'CheckBox4
        '
        Me.CheckBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CheckBox4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(444, 86)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(204, 25)
        Me.CheckBox4.TabIndex = 51
        Me.CheckBox4.Text = "Immobilienverwaltung "
        Me.ToolTip1.SetToolTip(Me.CheckBox4, "Das Modul Immobilienverwaltung wird de-/aktiviert")
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CheckBox3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(444, 12)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(204, 25)
        Me.CheckBox3.TabIndex = 50
        Me.CheckBox3.Text = "Haushaltsbuch"
        Me.ToolTip1.SetToolTip(Me.CheckBox3, "Das Modul Finanzverwaltung wird de-/aktiviert")
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(444, 37)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(204, 25)
        Me.CheckBox2.TabIndex = 49
        Me.CheckBox2.Text = "Börsenverwaltung"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, "Das Modul Börsenverwaltung wird de-/aktiviert")
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(444, 62)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(204, 25)
        Me.CheckBox1.TabIndex = 48
        Me.CheckBox1.Text = "Online-Banking"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Das Modul Online-Banking wird de-/aktiviert")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(144, 123)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 20)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "31.12.2008"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(144, 88)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 20)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Key123"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(144, 49)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 20)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Max Mustermann"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(0, 125)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(143, 20)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Lizenz abgelaufen:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(0, 89)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(124, 20)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Lizenz-Nummer:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(0, 51)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 20)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Name:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 12)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "aktuelle Lizenz für:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.RadioButton3)
        Me.Panel3.Controls.Add(Me.RadioButton4)
        Me.Panel3.Controls.Add(Me.btnAktivierungWeiter)
        Me.Panel3.Controls.Add(Me.btnAktivierungZurueck)
        Me.Panel3.Location = New System.Drawing.Point(0, 86)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(852, 535)
        Me.Panel3.TabIndex = 8
        Me.Panel3.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(12, 505)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(507, 19)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Sie werden vorher eine Anweisung vom Lizenzgeber hierzu erhalten."
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.Color.White
        Me.RadioButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton3.Location = New System.Drawing.Point(90, 198)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(649, 40)
        Me.RadioButton3.TabIndex = 21
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Aktivierungs-Kennung in Textform eingeben"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.ForeColor = System.Drawing.Color.White
        Me.RadioButton4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton4.Location = New System.Drawing.Point(90, 125)
        Me.RadioButton4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(604, 40)
        Me.RadioButton4.TabIndex = 20
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Aktivierungs-Kennung als Datei erhalten"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'btnAktivierungWeiter
        '
        Me.btnAktivierungWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnAktivierungWeiter.Enabled = False
        Me.btnAktivierungWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnAktivierungWeiter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAktivierungWeiter.Location = New System.Drawing.Point(696, 468)
        Me.btnAktivierungWeiter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAktivierungWeiter.Name = "btnAktivierungWeiter"
        Me.btnAktivierungWeiter.Size = New System.Drawing.Size(144, 62)
        Me.btnAktivierungWeiter.TabIndex = 9
        Me.btnAktivierungWeiter.Text = "Weiter"
        Me.btnAktivierungWeiter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAktivierungWeiter, "Weiter")
        Me.btnAktivierungWeiter.UseVisualStyleBackColor = False
        '
        'btnAktivierungZurueck
        '
        Me.btnAktivierungZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnAktivierungZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnAktivierungZurueck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAktivierungZurueck.Location = New System.Drawing.Point(543, 468)
        Me.btnAktivierungZurueck.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAktivierungZurueck.Name = "btnAktivierungZurueck"
        Me.btnAktivierungZurueck.Size = New System.Drawing.Size(144, 62)
        Me.btnAktivierungZurueck.TabIndex = 8
        Me.btnAktivierungZurueck.Text = "Zurück"
        Me.btnAktivierungZurueck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAktivierungZurueck, "Weiter")
        Me.btnAktivierungZurueck.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(54, 31)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Copyright by"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.Color.Blue
        Me.lblCopyright.Location = New System.Drawing.Point(180, 23)
        Me.lblCopyright.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(135, 29)
        Me.lblCopyright.TabIndex = 2
        Me.lblCopyright.Text = "Max Mustermann"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(516, 23)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 20)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Musterstraße 1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(516, 60)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(147, 20)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "12345 Musterstadt"
        '
        'btnLizenzcodeWeiter
        '
        Me.btnLizenzcodeWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnLizenzcodeWeiter.Enabled = False
        Me.btnLizenzcodeWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnLizenzcodeWeiter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLizenzcodeWeiter.Location = New System.Drawing.Point(696, 468)
        Me.btnLizenzcodeWeiter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnLizenzcodeWeiter.Name = "btnLizenzcodeWeiter"
        Me.btnLizenzcodeWeiter.Size = New System.Drawing.Size(144, 62)
        Me.btnLizenzcodeWeiter.TabIndex = 11
        Me.btnLizenzcodeWeiter.Text = "Weiter"
        Me.btnLizenzcodeWeiter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLizenzcodeWeiter, "Weiter")
        Me.btnLizenzcodeWeiter.UseVisualStyleBackColor = False
        '
        'btnLizenzcodeZurueck
        '
        Me.btnLizenzcodeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnLizenzcodeZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnLizenzcodeZurueck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLizenzcodeZurueck.Location = New System.Drawing.Point(543, 468)
        Me.btnLizenzcodeZurueck.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnLizenzcodeZurueck.Name = "btnLizenzcodeZurueck"
        Me.btnLizenzcodeZurueck.Size = New System.Drawing.Size(144, 62)
        Me.btnLizenzcodeZurueck.TabIndex = 10
        Me.btnLizenzcodeZurueck.Text = "Zurück"
        Me.btnLizenzcodeZurueck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLizenzcodeZurueck, "Weiter")
        Me.btnLizenzcodeZurueck.UseVisualStyleBackColor = False
        '
        'btnFertig
        '
        Me.btnFertig.BackColor = System.Drawing.Color.Transparent
        Me.btnFertig.Enabled = False
        Me.btnFertig.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnFertig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFertig.Location = New System.Drawing.Point(696, 468)
        Me.btnFertig.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFertig.Name = "btnFertig"
        Me.btnFertig.Size = New System.Drawing.Size(144, 62)
        Me.btnFertig.TabIndex = 11
        Me.btnFertig.Text = "Fertig"
        Me.btnFertig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFertig, "Fertig")
        Me.btnFertig.UseVisualStyleBackColor = False
        '
        'btnEndeZurueck
        '
        Me.btnEndeZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnEndeZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnEndeZurueck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEndeZurueck.Location = New System.Drawing.Point(543, 468)
        Me.btnEndeZurueck.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEndeZurueck.Name = "btnEndeZurueck"
        Me.btnEndeZurueck.Size = New System.Drawing.Size(144, 62)
        Me.btnEndeZurueck.TabIndex = 10
        Me.btnEndeZurueck.Text = "Zurück"
        Me.btnEndeZurueck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEndeZurueck, "Weiter")
        Me.btnEndeZurueck.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lblCopyright)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Location = New System.Drawing.Point(0, 622)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(864, 132)
        Me.Panel4.TabIndex = 8
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.TextBox1)
        Me.Panel5.Controls.Add(Me.btnLizenzcodeWeiter)
        Me.Panel5.Controls.Add(Me.btnLizenzcodeZurueck)
        Me.Panel5.Location = New System.Drawing.Point(0, 86)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(852, 535)
        Me.Panel5.TabIndex = 12
        Me.Panel5.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(18, 125)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(355, 27)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Geben Sie Ihren Lizenzcode ein"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Yellow
        Me.TextBox1.Location = New System.Drawing.Point(12, 163)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(827, 291)
        Me.TextBox1.TabIndex = 12
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.lblMeldung_falsch)
        Me.Panel6.Controls.Add(Me.lblMeldung_ok)
        Me.Panel6.Controls.Add(Me.btnFertig)
        Me.Panel6.Controls.Add(Me.btnEndeZurueck)
        Me.Panel6.Location = New System.Drawing.Point(0, 86)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(852, 535)
        Me.Panel6.TabIndex = 84
        Me.Panel6.Visible = False
        '
        'lblMeldung_falsch
        '
        Me.lblMeldung_falsch.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblMeldung_falsch.ForeColor = System.Drawing.Color.White
        Me.lblMeldung_falsch.Location = New System.Drawing.Point(120, 232)
        Me.lblMeldung_falsch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMeldung_falsch.Name = "lblMeldung_falsch"
        Me.lblMeldung_falsch.Size = New System.Drawing.Size(560, 103)
        Me.lblMeldung_falsch.TabIndex = 14
        Me.lblMeldung_falsch.Text = "Der Lizenzcode wurde leider falsch eingegeben. Bitte wiederholen Sie die Eingabe " &
    "oder arbeiten mit der Demo-Version weiter."
        Me.lblMeldung_falsch.Visible = False
        '
        'lblMeldung_ok
        '
        Me.lblMeldung_ok.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblMeldung_ok.ForeColor = System.Drawing.Color.White
        Me.lblMeldung_ok.Location = New System.Drawing.Point(120, 85)
        Me.lblMeldung_ok.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMeldung_ok.Name = "lblMeldung_ok"
        Me.lblMeldung_ok.Size = New System.Drawing.Size(560, 106)
        Me.lblMeldung_ok.TabIndex = 13
        Me.lblMeldung_ok.Text = "Der Lizenzcode wurde korrekt eingegeben. Bitte beenden Sie das Programm und start" &
    "en es erneut. Danach können Sie mit der Vollversion arbeiten."
        Me.lblMeldung_ok.Visible = False
        '
        'Lizenz_Import
        '
        Me.AcceptButton = Me.Command1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(850, 752)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Lizenz_Import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lizenz"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.LizenzInfo.ResumeLayout(False)
        Me.LizenzInfo.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Command1 As Button
    Friend WithEvents Option12 As RadioButton
    Friend WithEvents Option11 As RadioButton
    Friend WithEvents Option10 As RadioButton
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents lblCopyright As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnAktivierungWeiter As Button
    Friend WithEvents btnAktivierungZurueck As Button
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Option13 As RadioButton
    Friend WithEvents LizenzInfo As Panel
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Option15 As RadioButton
    Friend WithEvents Option14 As RadioButton
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents btnLizenzcodeWeiter As Button
    Friend WithEvents btnLizenzcodeZurueck As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lblMeldung_falsch As Label
    Friend WithEvents lblMeldung_ok As Label
    Friend WithEvents btnFertig As Button
    Friend WithEvents btnEndeZurueck As Button
    Friend WithEvents Panel7 As Panel
    Friend WithEvents rdbDemo_Status2 As RadioButton
    Friend WithEvents rdbDemo_Status1 As RadioButton
    Friend WithEvents rdbDemo_Status0 As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
End Class
