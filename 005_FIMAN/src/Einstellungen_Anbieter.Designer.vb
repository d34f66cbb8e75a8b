<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Anbieter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Anbieter))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.BtnOeffnungszeiten = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkFinanzenNet14 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkOnvistaDe13 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkArivaDe_Indexes12 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkCortalConsorsDe_Liste10 = New System.Windows.Forms.CheckBox()
        Me.chkAktienBoerseDe9 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkBoerseFrankfurtDe8 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label29a = New System.Windows.Forms.Label()
        Me.Label20a = New System.Windows.Forms.Label()
        Me.Label18a = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Option32 = New System.Windows.Forms.RadioButton()
        Me.Option31 = New System.Windows.Forms.RadioButton()
        Me.Option30 = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.ForeColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'btnUebernehmen
        '
        resources.ApplyResources(Me.btnUebernehmen, "btnUebernehmen")
        Me.btnUebernehmen.BackColor = System.Drawing.Color.Transparent
        Me.btnUebernehmen.ForeColor = System.Drawing.Color.Black
        Me.btnUebernehmen.Image = My.Resources.Resources.Vista_Diskette
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.HelpProvider1.SetShowHelp(Me.btnUebernehmen, CType(resources.GetObject("btnUebernehmen.ShowHelp"), Boolean))
        Me.btnUebernehmen.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox1, CType(resources.GetObject("CheckBox1.ShowHelp"), Boolean))
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.btnUebernehmen)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.BtnOeffnungszeiten)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.chkFinanzenNet14)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.chkOnvistaDe13)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.chkArivaDe_Indexes12)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.chkCortalConsorsDe_Liste10)
        Me.TabPage5.Controls.Add(Me.chkAktienBoerseDe9)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.chkBoerseFrankfurtDe8)
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.Label29a)
        Me.TabPage5.Controls.Add(Me.Label20a)
        Me.TabPage5.Controls.Add(Me.Label18a)
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.Label19)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label42)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.HelpProvider1.SetShowHelp(Me.TabPage5, CType(resources.GetObject("TabPage5.ShowHelp"), Boolean))
        '
        'BtnOeffnungszeiten
        '
        Me.BtnOeffnungszeiten.BackColor = System.Drawing.Color.Transparent
        Me.BtnOeffnungszeiten.ForeColor = System.Drawing.Color.Black
        Me.BtnOeffnungszeiten.Image = My.Resources.Resources.Uhr3
        resources.ApplyResources(Me.BtnOeffnungszeiten, "BtnOeffnungszeiten")
        Me.BtnOeffnungszeiten.Name = "BtnOeffnungszeiten"
        Me.HelpProvider1.SetShowHelp(Me.BtnOeffnungszeiten, CType(resources.GetObject("BtnOeffnungszeiten.ShowHelp"), Boolean))
        Me.BtnOeffnungszeiten.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'chkFinanzenNet14
        '
        resources.ApplyResources(Me.chkFinanzenNet14, "chkFinanzenNet14")
        Me.chkFinanzenNet14.Name = "chkFinanzenNet14"
        Me.HelpProvider1.SetShowHelp(Me.chkFinanzenNet14, CType(resources.GetObject("chkFinanzenNet14.ShowHelp"), Boolean))
        Me.chkFinanzenNet14.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'chkOnvistaDe13
        '
        resources.ApplyResources(Me.chkOnvistaDe13, "chkOnvistaDe13")
        Me.chkOnvistaDe13.Name = "chkOnvistaDe13"
        Me.HelpProvider1.SetShowHelp(Me.chkOnvistaDe13, CType(resources.GetObject("chkOnvistaDe13.ShowHelp"), Boolean))
        Me.chkOnvistaDe13.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'chkArivaDe_Indexes12
        '
        resources.ApplyResources(Me.chkArivaDe_Indexes12, "chkArivaDe_Indexes12")
        Me.chkArivaDe_Indexes12.Name = "chkArivaDe_Indexes12"
        Me.HelpProvider1.SetShowHelp(Me.chkArivaDe_Indexes12, CType(resources.GetObject("chkArivaDe_Indexes12.ShowHelp"), Boolean))
        Me.chkArivaDe_Indexes12.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'chkCortalConsorsDe_Liste10
        '
        resources.ApplyResources(Me.chkCortalConsorsDe_Liste10, "chkCortalConsorsDe_Liste10")
        Me.chkCortalConsorsDe_Liste10.Name = "chkCortalConsorsDe_Liste10"
        Me.HelpProvider1.SetShowHelp(Me.chkCortalConsorsDe_Liste10, CType(resources.GetObject("chkCortalConsorsDe_Liste10.ShowHelp"), Boolean))
        Me.chkCortalConsorsDe_Liste10.UseVisualStyleBackColor = True
        '
        'chkAktienBoerseDe9
        '
        resources.ApplyResources(Me.chkAktienBoerseDe9, "chkAktienBoerseDe9")
        Me.chkAktienBoerseDe9.Name = "chkAktienBoerseDe9"
        Me.HelpProvider1.SetShowHelp(Me.chkAktienBoerseDe9, CType(resources.GetObject("chkAktienBoerseDe9.ShowHelp"), Boolean))
        Me.chkAktienBoerseDe9.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'chkBoerseFrankfurtDe8
        '
        resources.ApplyResources(Me.chkBoerseFrankfurtDe8, "chkBoerseFrankfurtDe8")
        Me.chkBoerseFrankfurtDe8.Name = "chkBoerseFrankfurtDe8"
        Me.HelpProvider1.SetShowHelp(Me.chkBoerseFrankfurtDe8, CType(resources.GetObject("chkBoerseFrankfurtDe8.ShowHelp"), Boolean))
        Me.chkBoerseFrankfurtDe8.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label29a
        '
        Me.Label29a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label29a, "Label29a")
        Me.Label29a.Name = "Label29a"
        Me.HelpProvider1.SetShowHelp(Me.Label29a, CType(resources.GetObject("Label29a.ShowHelp"), Boolean))
        '
        'Label20a
        '
        Me.Label20a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label20a, "Label20a")
        Me.Label20a.Name = "Label20a"
        Me.HelpProvider1.SetShowHelp(Me.Label20a, CType(resources.GetObject("Label20a.ShowHelp"), Boolean))
        '
        'Label18a
        '
        Me.Label18a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label18a, "Label18a")
        Me.Label18a.Name = "Label18a"
        Me.HelpProvider1.SetShowHelp(Me.Label18a, CType(resources.GetObject("Label18a.ShowHelp"), Boolean))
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
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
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
        Me.Label42.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'Einstellungen_Anbieter
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen_Anbieter"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents btnUebernehmen As Button
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents BtnOeffnungszeiten As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents chkFinanzenNet14 As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents chkOnvistaDe13 As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents chkArivaDe_Indexes12 As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents chkCortalConsorsDe_Liste10 As CheckBox
    Friend WithEvents chkAktienBoerseDe9 As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents chkBoerseFrankfurtDe8 As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label29a As Label
    Friend WithEvents Label20a As Label
    Friend WithEvents Label18a As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Option32 As RadioButton
    Friend WithEvents Option31 As RadioButton
    Friend WithEvents Option30 As RadioButton
    Friend WithEvents Label21 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label42 As Label
End Class
