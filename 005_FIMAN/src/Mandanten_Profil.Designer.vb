<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mandanten_Profil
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mandanten_Profil))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.btnKleinunternehmen = New FIMAN.CommandLink()
        Me.btnPrivatAnwender = New FIMAN.CommandLink()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnWeiter = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3a = New System.Windows.Forms.Label()
        Me.Option11 = New System.Windows.Forms.RadioButton()
        Me.Option10 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.btnAdresseZurueck = New System.Windows.Forms.Button()
        Me.btnFertig = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text32 = New System.Windows.Forms.TextBox()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Picture1.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Picture1
        '
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Controls.Add(Me.btnKleinunternehmen)
        Me.Picture1.Controls.Add(Me.btnPrivatAnwender)
        Me.Picture1.Controls.Add(Me.Label14)
        Me.Picture1.Controls.Add(Me.Label13)
        Me.Picture1.Controls.Add(Me.btnWeiter)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Controls.Add(Me.Label3a)
        Me.Picture1.Controls.Add(Me.Option11)
        Me.Picture1.Controls.Add(Me.Option10)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Name = "Picture1"
        Me.HelpProvider1.SetShowHelp(Me.Picture1, CType(resources.GetObject("Picture1.ShowHelp"), Boolean))
        '
        'btnKleinunternehmen
        '
        Me.btnKleinunternehmen.DescriptionText = "Bei der gewerblichen Nutzung werden Buchhaltungskenntnisse vorausgesetzt. Weniger " & _
    "Assistenten machen die Benutzung flüssiger."
        resources.ApplyResources(Me.btnKleinunternehmen, "btnKleinunternehmen")
        Me.btnKleinunternehmen.ForeColor = System.Drawing.Color.Khaki
        Me.btnKleinunternehmen.HeaderText = "Kleinunternehmen"
        Me.btnKleinunternehmen.Image = My.Resources.Resources.Pfeil_rechts
        Me.btnKleinunternehmen.Name = "btnKleinunternehmen"
        Me.HelpProvider1.SetShowHelp(Me.btnKleinunternehmen, CType(resources.GetObject("btnKleinunternehmen.ShowHelp"), Boolean))
        '
        'btnPrivatAnwender
        '
        Me.btnPrivatAnwender.DescriptionText = "Zahlreiche Assistenten helfen Ihnen bei der Verwaltung Ihrer privaten Finanzen. B" & _
    "esondere Buchhaltungskenntnisse werden nicht benötigt. Dieses Programm wird Ihnen" & _
    " die wichtigsten Funktionen vorgeben."
        resources.ApplyResources(Me.btnPrivatAnwender, "btnPrivatAnwender")
        Me.btnPrivatAnwender.ForeColor = System.Drawing.Color.Khaki
        Me.btnPrivatAnwender.HeaderText = "Privat-Anwender "
        Me.btnPrivatAnwender.Image = My.Resources.Resources.Pfeil_rechts
        Me.btnPrivatAnwender.Name = "btnPrivatAnwender"
        Me.HelpProvider1.SetShowHelp(Me.btnPrivatAnwender, CType(resources.GetObject("btnPrivatAnwender.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Khaki
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Khaki
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'btnWeiter
        '
        resources.ApplyResources(Me.btnWeiter, "btnWeiter")
        Me.btnWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiter.Name = "btnWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnWeiter, CType(resources.GetObject("btnWeiter.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnWeiter, resources.GetString("btnWeiter.ToolTip"))
        Me.btnWeiter.UseVisualStyleBackColor = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label3a
        '
        resources.ApplyResources(Me.Label3a, "Label3a")
        Me.Label3a.Name = "Label3a"
        Me.HelpProvider1.SetShowHelp(Me.Label3a, CType(resources.GetObject("Label3a.ShowHelp"), Boolean))
        '
        'Option11
        '
        resources.ApplyResources(Me.Option11, "Option11")
        Me.Option11.Name = "Option11"
        Me.HelpProvider1.SetShowHelp(Me.Option11, CType(resources.GetObject("Option11.ShowHelp"), Boolean))
        Me.Option11.UseVisualStyleBackColor = True
        '
        'Option10
        '
        resources.ApplyResources(Me.Option10, "Option10")
        Me.Option10.Name = "Option10"
        Me.HelpProvider1.SetShowHelp(Me.Option10, CType(resources.GetObject("Option10.ShowHelp"), Boolean))
        Me.Option10.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Picture2
        '
        resources.ApplyResources(Me.Picture2, "Picture2")
        Me.Picture2.BackColor = System.Drawing.Color.Transparent
        Me.Picture2.Controls.Add(Me.btnAdresseZurueck)
        Me.Picture2.Controls.Add(Me.btnFertig)
        Me.Picture2.Controls.Add(Me.Label12)
        Me.Picture2.Controls.Add(Me.Label11)
        Me.Picture2.Controls.Add(Me.Label10)
        Me.Picture2.Controls.Add(Me.Label9)
        Me.Picture2.Controls.Add(Me.Label8)
        Me.Picture2.Controls.Add(Me.Text32)
        Me.Picture2.Controls.Add(Me.Text6)
        Me.Picture2.Controls.Add(Me.Text5)
        Me.Picture2.Controls.Add(Me.Text4)
        Me.Picture2.Controls.Add(Me.Text3)
        Me.Picture2.Controls.Add(Me.Text2)
        Me.Picture2.Controls.Add(Me.Text1)
        Me.Picture2.Controls.Add(Me.Label7)
        Me.Picture2.Controls.Add(Me.Label5)
        Me.Picture2.Name = "Picture2"
        Me.HelpProvider1.SetShowHelp(Me.Picture2, CType(resources.GetObject("Picture2.ShowHelp"), Boolean))
        '
        'btnAdresseZurueck
        '
        resources.ApplyResources(Me.btnAdresseZurueck, "btnAdresseZurueck")
        Me.btnAdresseZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresseZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnAdresseZurueck.Name = "btnAdresseZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnAdresseZurueck, CType(resources.GetObject("btnAdresseZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnAdresseZurueck, resources.GetString("btnAdresseZurueck.ToolTip"))
        Me.btnAdresseZurueck.UseVisualStyleBackColor = False
        '
        'btnFertig
        '
        resources.ApplyResources(Me.btnFertig, "btnFertig")
        Me.btnFertig.BackColor = System.Drawing.Color.Transparent
        Me.btnFertig.Image = My.Resources.Resources.Vista_rechts
        Me.btnFertig.Name = "btnFertig"
        Me.HelpProvider1.SetShowHelp(Me.btnFertig, CType(resources.GetObject("btnFertig.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnFertig, resources.GetString("btnFertig.ToolTip"))
        Me.btnFertig.UseVisualStyleBackColor = False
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
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Text32
        '
        Me.Text32.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text32, "Text32")
        Me.Text32.ForeColor = System.Drawing.Color.Yellow
        Me.Text32.Name = "Text32"
        Me.HelpProvider1.SetShowHelp(Me.Text32, CType(resources.GetObject("Text32.ShowHelp"), Boolean))
        '
        'Text6
        '
        Me.Text6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text6, "Text6")
        Me.Text6.ForeColor = System.Drawing.Color.Yellow
        Me.Text6.Name = "Text6"
        Me.HelpProvider1.SetShowHelp(Me.Text6, CType(resources.GetObject("Text6.ShowHelp"), Boolean))
        '
        'Text5
        '
        Me.Text5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text5, "Text5")
        Me.Text5.ForeColor = System.Drawing.Color.Yellow
        Me.Text5.Name = "Text5"
        Me.HelpProvider1.SetShowHelp(Me.Text5, CType(resources.GetObject("Text5.ShowHelp"), Boolean))
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text4, "Text4")
        Me.Text4.ForeColor = System.Drawing.Color.Yellow
        Me.Text4.Name = "Text4"
        Me.HelpProvider1.SetShowHelp(Me.Text4, CType(resources.GetObject("Text4.ShowHelp"), Boolean))
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text3, "Text3")
        Me.Text3.ForeColor = System.Drawing.Color.Yellow
        Me.Text3.Name = "Text3"
        Me.HelpProvider1.SetShowHelp(Me.Text3, CType(resources.GetObject("Text3.ShowHelp"), Boolean))
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text2, "Text2")
        Me.Text2.ForeColor = System.Drawing.Color.Yellow
        Me.Text2.Name = "Text2"
        Me.HelpProvider1.SetShowHelp(Me.Text2, CType(resources.GetObject("Text2.ShowHelp"), Boolean))
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.ForeColor = System.Drawing.Color.Yellow
        Me.Text1.Name = "Text1"
        Me.HelpProvider1.SetShowHelp(Me.Text1, CType(resources.GetObject("Text1.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Name = "Panel1"
        '
        'Mandanten_Profil
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Mandanten_Profil"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3a As System.Windows.Forms.Label
    Friend WithEvents Option11 As System.Windows.Forms.RadioButton
    Friend WithEvents Option10 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnWeiter As System.Windows.Forms.Button
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAdresseZurueck As System.Windows.Forms.Button
    Friend WithEvents btnFertig As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text32 As System.Windows.Forms.TextBox
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnKleinunternehmen As FIMAN.CommandLink
    Friend WithEvents btnPrivatAnwender As FIMAN.CommandLink
End Class
