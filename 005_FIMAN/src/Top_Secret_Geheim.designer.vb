<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Top_Secret_Geheim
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Top_Secret_Geheim))
        Me.PanAllgemein = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SSCheck3 = New System.Windows.Forms.CheckBox()
        Me.SSCheck2 = New System.Windows.Forms.CheckBox()
        Me.PanVerzeichniswahl = New System.Windows.Forms.Panel()
        Me.btnLizenzSichern = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtVerzeichnis = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnLizenzKeyErstellen = New System.Windows.Forms.Button()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PanLizenzeingabe = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.RbModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RbAllgemein = New System.Windows.Forms.RibbonButton()
        Me.RbFehlerkorrektur = New System.Windows.Forms.RibbonButton()
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator()
        Me.RbLizenzFileErstellen = New System.Windows.Forms.RibbonButton()
        Me.RbLizenzkeyErstellen = New System.Windows.Forms.RibbonButton()
        Me.BtnDirectoryPath = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PanAllgemein.SuspendLayout()
        Me.PanVerzeichniswahl.SuspendLayout()
        Me.PanLizenzeingabe.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanAllgemein
        '
        resources.ApplyResources(Me.PanAllgemein, "PanAllgemein")
        Me.PanAllgemein.BackColor = System.Drawing.Color.Transparent
        Me.PanAllgemein.Controls.Add(Me.Label2)
        Me.PanAllgemein.Controls.Add(Me.Text1)
        Me.PanAllgemein.Controls.Add(Me.Label1)
        Me.PanAllgemein.Controls.Add(Me.SSCheck3)
        Me.PanAllgemein.Controls.Add(Me.SSCheck2)
        Me.PanAllgemein.ForeColor = System.Drawing.Color.White
        Me.PanAllgemein.Name = "PanAllgemein"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.Name = "Text1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'SSCheck3
        '
        resources.ApplyResources(Me.SSCheck3, "SSCheck3")
        Me.SSCheck3.ForeColor = System.Drawing.Color.White
        Me.SSCheck3.Name = "SSCheck3"
        Me.SSCheck3.UseVisualStyleBackColor = True
        '
        'SSCheck2
        '
        resources.ApplyResources(Me.SSCheck2, "SSCheck2")
        Me.SSCheck2.ForeColor = System.Drawing.Color.White
        Me.SSCheck2.Name = "SSCheck2"
        Me.SSCheck2.UseVisualStyleBackColor = True
        '
        'PanVerzeichniswahl
        '
        resources.ApplyResources(Me.PanVerzeichniswahl, "PanVerzeichniswahl")
        Me.PanVerzeichniswahl.BackColor = System.Drawing.Color.Transparent
        Me.PanVerzeichniswahl.Controls.Add(Me.BtnDirectoryPath)
        Me.PanVerzeichniswahl.Controls.Add(Me.btnLizenzSichern)
        Me.PanVerzeichniswahl.Controls.Add(Me.Label4)
        Me.PanVerzeichniswahl.Controls.Add(Me.TxtVerzeichnis)
        Me.PanVerzeichniswahl.Controls.Add(Me.DateTimePicker1)
        Me.PanVerzeichniswahl.Controls.Add(Me.Label3)
        Me.PanVerzeichniswahl.Name = "PanVerzeichniswahl"
        '
        'btnLizenzSichern
        '
        resources.ApplyResources(Me.btnLizenzSichern, "btnLizenzSichern")
        Me.btnLizenzSichern.BackColor = System.Drawing.Color.Transparent
        Me.btnLizenzSichern.Image = My.Resources.Resources.Vista_Diskette
        Me.btnLizenzSichern.Name = "btnLizenzSichern"
        Me.ToolTip1.SetToolTip(Me.btnLizenzSichern, resources.GetString("btnLizenzSichern.ToolTip"))
        Me.btnLizenzSichern.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'TxtVerzeichnis
        '
        resources.ApplyResources(Me.TxtVerzeichnis, "TxtVerzeichnis")
        Me.TxtVerzeichnis.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtVerzeichnis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVerzeichnis.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerzeichnis.Name = "TxtVerzeichnis"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Top-Secret"
        '
        'btnLizenzKeyErstellen
        '
        resources.ApplyResources(Me.btnLizenzKeyErstellen, "btnLizenzKeyErstellen")
        Me.btnLizenzKeyErstellen.BackColor = System.Drawing.Color.Transparent
        Me.btnLizenzKeyErstellen.Image = My.Resources.Resources.Vista_Diskette
        Me.btnLizenzKeyErstellen.Name = "btnLizenzKeyErstellen"
        Me.ToolTip1.SetToolTip(Me.btnLizenzKeyErstellen, resources.GetString("btnLizenzKeyErstellen.ToolTip"))
        Me.btnLizenzKeyErstellen.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.ForeColor = System.Drawing.Color.White
        Me.CheckBox4.Name = "CheckBox4"
        Me.ToolTip1.SetToolTip(Me.CheckBox4, resources.GetString("CheckBox4.ToolTip"))
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Name = "CheckBox3"
        Me.ToolTip1.SetToolTip(Me.CheckBox3, resources.GetString("CheckBox3.ToolTip"))
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Name = "CheckBox2"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, resources.GetString("CheckBox2.ToolTip"))
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Name = "CheckBox1"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'PanLizenzeingabe
        '
        resources.ApplyResources(Me.PanLizenzeingabe, "PanLizenzeingabe")
        Me.PanLizenzeingabe.BackColor = System.Drawing.Color.Transparent
        Me.PanLizenzeingabe.Controls.Add(Me.Label8)
        Me.PanLizenzeingabe.Controls.Add(Me.CheckBox4)
        Me.PanLizenzeingabe.Controls.Add(Me.CheckBox3)
        Me.PanLizenzeingabe.Controls.Add(Me.CheckBox2)
        Me.PanLizenzeingabe.Controls.Add(Me.CheckBox1)
        Me.PanLizenzeingabe.Controls.Add(Me.TextBox2)
        Me.PanLizenzeingabe.Controls.Add(Me.TextBox4)
        Me.PanLizenzeingabe.Controls.Add(Me.Label7)
        Me.PanLizenzeingabe.Controls.Add(Me.TextBox3)
        Me.PanLizenzeingabe.Controls.Add(Me.btnLizenzKeyErstellen)
        Me.PanLizenzeingabe.Controls.Add(Me.Label5)
        Me.PanLizenzeingabe.Controls.Add(Me.DateTimePicker2)
        Me.PanLizenzeingabe.Controls.Add(Me.Label6)
        Me.PanLizenzeingabe.Name = "PanLizenzeingabe"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.ForeColor = System.Drawing.Color.Yellow
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Name = "DateTimePicker2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        '
        'Ribbon1
        '
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.Ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RbModul)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'RbModul
        '
        Me.RbModul.Image = My.Resources.Resources.btnZurueck48
        Me.RbModul.SmallImage = CType(resources.GetObject("RbModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbModul, "RbModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RbAllgemein)
        Me.RibbonPanel2.Items.Add(Me.RbFehlerkorrektur)
        Me.RibbonPanel2.Items.Add(Me.RibbonSeparator1)
        Me.RibbonPanel2.Items.Add(Me.RbLizenzFileErstellen)
        Me.RibbonPanel2.Items.Add(Me.RbLizenzkeyErstellen)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'RbAllgemein
        '
        Me.RbAllgemein.Image = CType(resources.GetObject("RbAllgemein.Image"), System.Drawing.Image)
        Me.RbAllgemein.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbAllgemein.SmallImage = CType(resources.GetObject("RbAllgemein.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAllgemein, "RbAllgemein")
        '
        'RbFehlerkorrektur
        '
        Me.RbFehlerkorrektur.Image = CType(resources.GetObject("RbFehlerkorrektur.Image"), System.Drawing.Image)
        Me.RbFehlerkorrektur.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbFehlerkorrektur.SmallImage = CType(resources.GetObject("RbFehlerkorrektur.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbFehlerkorrektur, "RbFehlerkorrektur")
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        '
        'RbLizenzFileErstellen
        '
        Me.RbLizenzFileErstellen.Image = CType(resources.GetObject("RbLizenzFileErstellen.Image"), System.Drawing.Image)
        Me.RbLizenzFileErstellen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbLizenzFileErstellen.SmallImage = CType(resources.GetObject("RbLizenzFileErstellen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbLizenzFileErstellen, "RbLizenzFileErstellen")
        '
        'RbLizenzkeyErstellen
        '
        Me.RbLizenzkeyErstellen.Image = CType(resources.GetObject("RbLizenzkeyErstellen.Image"), System.Drawing.Image)
        Me.RbLizenzkeyErstellen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RbLizenzkeyErstellen.SmallImage = CType(resources.GetObject("RbLizenzkeyErstellen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbLizenzkeyErstellen, "RbLizenzkeyErstellen")
        '
        'BtnDirectoryPath
        '
        resources.ApplyResources(Me.BtnDirectoryPath, "BtnDirectoryPath")
        Me.BtnDirectoryPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDirectoryPath.Name = "BtnDirectoryPath"
        Me.BtnDirectoryPath.UseVisualStyleBackColor = True
        '
        'Top_Secret_Geheim
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanVerzeichniswahl)
        Me.Controls.Add(Me.PanAllgemein)
        Me.Controls.Add(Me.PanLizenzeingabe)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Top_Secret_Geheim"
        Me.PanAllgemein.ResumeLayout(False)
        Me.PanAllgemein.PerformLayout()
        Me.PanVerzeichniswahl.ResumeLayout(False)
        Me.PanVerzeichniswahl.PerformLayout()
        Me.PanLizenzeingabe.ResumeLayout(False)
        Me.PanLizenzeingabe.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanAllgemein As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Text1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents SSCheck3 As CheckBox
    Friend WithEvents SSCheck2 As CheckBox
    Friend WithEvents PanVerzeichniswahl As Panel
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents btnLizenzSichern As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtVerzeichnis As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents PanLizenzeingabe As Panel
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents btnLizenzKeyErstellen As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents RbModul As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents RbAllgemein As RibbonButton
    Friend WithEvents RbFehlerkorrektur As RibbonButton
    Friend WithEvents RibbonSeparator1 As RibbonSeparator
    Friend WithEvents RbLizenzFileErstellen As RibbonButton
    Friend WithEvents RbLizenzkeyErstellen As RibbonButton
    Friend WithEvents BtnDirectoryPath As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
End Class
