<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SteuerSätze_festlegen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SteuerSätze_festlegen))
        Me.Menue_Leiste = New System.Windows.Forms.Panel()
        Me.BtnHilfe = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Bezeichnung1 = New System.Windows.Forms.Label()
        Me.Bezeichnung2 = New System.Windows.Forms.Label()
        Me.Bezeichnung3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Kombo10 = New System.Windows.Forms.ComboBox()
        Me.Panel10 = New System.Windows.Forms.Label()
        Me.Command40 = New System.Windows.Forms.Button()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Text20 = New System.Windows.Forms.TextBox()
        Me.MwSt_Kennung0 = New System.Windows.Forms.CheckBox()
        Me.MwSt_Kennung1 = New System.Windows.Forms.CheckBox()
        Me.Text21 = New System.Windows.Forms.TextBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Command41 = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Label()
        Me.Kombo11 = New System.Windows.Forms.ComboBox()
        Me.MwSt_Kennung2 = New System.Windows.Forms.CheckBox()
        Me.Text22 = New System.Windows.Forms.TextBox()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Command42 = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Label()
        Me.Kombo12 = New System.Windows.Forms.ComboBox()
        Me.MwSt_Kennung3 = New System.Windows.Forms.CheckBox()
        Me.Text23 = New System.Windows.Forms.TextBox()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.Command43 = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Label()
        Me.Kombo13 = New System.Windows.Forms.ComboBox()
        Me.MwSt_Kennung4 = New System.Windows.Forms.CheckBox()
        Me.Text24 = New System.Windows.Forms.TextBox()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.Command44 = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Label()
        Me.Kombo14 = New System.Windows.Forms.ComboBox()
        Me.MwSt_Kennung5 = New System.Windows.Forms.CheckBox()
        Me.Text25 = New System.Windows.Forms.TextBox()
        Me.Text15 = New System.Windows.Forms.TextBox()
        Me.Command45 = New System.Windows.Forms.Button()
        Me.Panel15 = New System.Windows.Forms.Label()
        Me.Kombo15 = New System.Windows.Forms.ComboBox()
        Me.MwSt_Kennung6 = New System.Windows.Forms.CheckBox()
        Me.Text26 = New System.Windows.Forms.TextBox()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.Command46 = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Label()
        Me.Kombo16 = New System.Windows.Forms.ComboBox()
        Me.MwSt_Kennung7 = New System.Windows.Forms.CheckBox()
        Me.Text27 = New System.Windows.Forms.TextBox()
        Me.Text17 = New System.Windows.Forms.TextBox()
        Me.Command47 = New System.Windows.Forms.Button()
        Me.Panel17 = New System.Windows.Forms.Label()
        Me.Kombo17 = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.Bezeichnung4 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnAssistent = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Menue_Leiste.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.SuspendLayout
        '
        'Menue_Leiste
        '
        Me.Menue_Leiste.BackColor = System.Drawing.Color.Transparent
        Me.Menue_Leiste.Controls.Add(Me.BtnHilfe)
        Me.Menue_Leiste.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Menue_Leiste, "Menue_Leiste")
        Me.Menue_Leiste.Name = "Menue_Leiste"
        Me.HelpProvider1.SetShowHelp(Me.Menue_Leiste, CType(resources.GetObject("Menue_Leiste.ShowHelp"),Boolean))
        '
        'BtnHilfe
        '
        Me.BtnHilfe.BackColor = System.Drawing.Color.Transparent
        Me.BtnHilfe.Image = My.Resources.Resources.grHilfe
        resources.ApplyResources(Me.BtnHilfe, "BtnHilfe")
        Me.BtnHilfe.Name = "BtnHilfe"
        Me.HelpProvider1.SetShowHelp(Me.BtnHilfe, CType(resources.GetObject("BtnHilfe.ShowHelp"),Boolean))
        Me.BtnHilfe.UseVisualStyleBackColor = false
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"),Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"),Boolean))
        '
        'Bezeichnung1
        '
        resources.ApplyResources(Me.Bezeichnung1, "Bezeichnung1")
        Me.Bezeichnung1.Name = "Bezeichnung1"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung1, CType(resources.GetObject("Bezeichnung1.ShowHelp"),Boolean))
        '
        'Bezeichnung2
        '
        resources.ApplyResources(Me.Bezeichnung2, "Bezeichnung2")
        Me.Bezeichnung2.Name = "Bezeichnung2"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung2, CType(resources.GetObject("Bezeichnung2.ShowHelp"),Boolean))
        '
        'Bezeichnung3
        '
        resources.ApplyResources(Me.Bezeichnung3, "Bezeichnung3")
        Me.Bezeichnung3.Name = "Bezeichnung3"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung3, CType(resources.GetObject("Bezeichnung3.ShowHelp"),Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"),Boolean))
        '
        'Kombo10
        '
        Me.Kombo10.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.Kombo10, "Kombo10")
        Me.Kombo10.ForeColor = System.Drawing.Color.Yellow
        Me.Kombo10.FormattingEnabled = true
        Me.Kombo10.Name = "Kombo10"
        Me.HelpProvider1.SetShowHelp(Me.Kombo10, CType(resources.GetObject("Kombo10.ShowHelp"),Boolean))
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.Name = "Panel10"
        Me.HelpProvider1.SetShowHelp(Me.Panel10, CType(resources.GetObject("Panel10.ShowHelp"),Boolean))
        '
        'Command40
        '
        Me.Command40.BackColor = System.Drawing.Color.Transparent
        Me.Command40.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command40, "Command40")
        Me.Command40.Name = "Command40"
        Me.HelpProvider1.SetShowHelp(Me.Command40, CType(resources.GetObject("Command40.ShowHelp"),Boolean))
        Me.Command40.UseVisualStyleBackColor = false
        '
        'Text10
        '
        Me.Text10.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text10, "Text10")
        Me.Text10.ForeColor = System.Drawing.Color.Yellow
        Me.Text10.Name = "Text10"
        Me.HelpProvider1.SetShowHelp(Me.Text10, CType(resources.GetObject("Text10.ShowHelp"),Boolean))
        '
        'Text20
        '
        Me.Text20.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text20, "Text20")
        Me.Text20.ForeColor = System.Drawing.Color.Yellow
        Me.Text20.Name = "Text20"
        Me.HelpProvider1.SetShowHelp(Me.Text20, CType(resources.GetObject("Text20.ShowHelp"),Boolean))
        '
        'MwSt_Kennung0
        '
        resources.ApplyResources(Me.MwSt_Kennung0, "MwSt_Kennung0")
        Me.MwSt_Kennung0.Name = "MwSt_Kennung0"
        Me.HelpProvider1.SetShowHelp(Me.MwSt_Kennung0, CType(resources.GetObject("MwSt_Kennung0.ShowHelp"),Boolean))
        Me.MwSt_Kennung0.UseVisualStyleBackColor = true
        '
        'MwSt_Kennung1
        '
        resources.ApplyResources(Me.MwSt_Kennung1, "MwSt_Kennung1")
        Me.MwSt_Kennung1.Name = "MwSt_Kennung1"
        Me.HelpProvider1.SetShowHelp(Me.MwSt_Kennung1, CType(resources.GetObject("MwSt_Kennung1.ShowHelp"),Boolean))
        Me.MwSt_Kennung1.UseVisualStyleBackColor = true
        '
        'Text21
        '
        Me.Text21.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text21, "Text21")
        Me.Text21.ForeColor = System.Drawing.Color.Yellow
        Me.Text21.Name = "Text21"
        Me.HelpProvider1.SetShowHelp(Me.Text21, CType(resources.GetObject("Text21.ShowHelp"),Boolean))
        '
        'Text11
        '
        Me.Text11.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text11, "Text11")
        Me.Text11.ForeColor = System.Drawing.Color.Yellow
        Me.Text11.Name = "Text11"
        Me.HelpProvider1.SetShowHelp(Me.Text11, CType(resources.GetObject("Text11.ShowHelp"),Boolean))
        '
        'Command41
        '
        Me.Command41.BackColor = System.Drawing.Color.Transparent
        Me.Command41.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command41, "Command41")
        Me.Command41.Name = "Command41"
        Me.HelpProvider1.SetShowHelp(Me.Command41, CType(resources.GetObject("Command41.ShowHelp"),Boolean))
        Me.Command41.UseVisualStyleBackColor = false
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Name = "Panel11"
        Me.HelpProvider1.SetShowHelp(Me.Panel11, CType(resources.GetObject("Panel11.ShowHelp"),Boolean))
        '
        'Kombo11
        '
        Me.Kombo11.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.Kombo11, "Kombo11")
        Me.Kombo11.ForeColor = System.Drawing.Color.Yellow
        Me.Kombo11.FormattingEnabled = true
        Me.Kombo11.Name = "Kombo11"
        Me.HelpProvider1.SetShowHelp(Me.Kombo11, CType(resources.GetObject("Kombo11.ShowHelp"),Boolean))
        '
        'MwSt_Kennung2
        '
        resources.ApplyResources(Me.MwSt_Kennung2, "MwSt_Kennung2")
        Me.MwSt_Kennung2.Name = "MwSt_Kennung2"
        Me.HelpProvider1.SetShowHelp(Me.MwSt_Kennung2, CType(resources.GetObject("MwSt_Kennung2.ShowHelp"),Boolean))
        Me.MwSt_Kennung2.UseVisualStyleBackColor = true
        '
        'Text22
        '
        Me.Text22.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text22, "Text22")
        Me.Text22.ForeColor = System.Drawing.Color.Yellow
        Me.Text22.Name = "Text22"
        Me.HelpProvider1.SetShowHelp(Me.Text22, CType(resources.GetObject("Text22.ShowHelp"),Boolean))
        '
        'Text12
        '
        Me.Text12.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text12, "Text12")
        Me.Text12.ForeColor = System.Drawing.Color.Yellow
        Me.Text12.Name = "Text12"
        Me.HelpProvider1.SetShowHelp(Me.Text12, CType(resources.GetObject("Text12.ShowHelp"),Boolean))
        '
        'Command42
        '
        Me.Command42.BackColor = System.Drawing.Color.Transparent
        Me.Command42.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command42, "Command42")
        Me.Command42.Name = "Command42"
        Me.HelpProvider1.SetShowHelp(Me.Command42, CType(resources.GetObject("Command42.ShowHelp"),Boolean))
        Me.Command42.UseVisualStyleBackColor = false
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Name = "Panel12"
        Me.HelpProvider1.SetShowHelp(Me.Panel12, CType(resources.GetObject("Panel12.ShowHelp"),Boolean))
        '
        'Kombo12
        '
        Me.Kombo12.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.Kombo12, "Kombo12")
        Me.Kombo12.ForeColor = System.Drawing.Color.Yellow
        Me.Kombo12.FormattingEnabled = true
        Me.Kombo12.Name = "Kombo12"
        Me.HelpProvider1.SetShowHelp(Me.Kombo12, CType(resources.GetObject("Kombo12.ShowHelp"),Boolean))
        '
        'MwSt_Kennung3
        '
        resources.ApplyResources(Me.MwSt_Kennung3, "MwSt_Kennung3")
        Me.MwSt_Kennung3.Name = "MwSt_Kennung3"
        Me.HelpProvider1.SetShowHelp(Me.MwSt_Kennung3, CType(resources.GetObject("MwSt_Kennung3.ShowHelp"),Boolean))
        Me.MwSt_Kennung3.UseVisualStyleBackColor = true
        '
        'Text23
        '
        Me.Text23.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text23, "Text23")
        Me.Text23.ForeColor = System.Drawing.Color.Yellow
        Me.Text23.Name = "Text23"
        Me.HelpProvider1.SetShowHelp(Me.Text23, CType(resources.GetObject("Text23.ShowHelp"),Boolean))
        '
        'Text13
        '
        Me.Text13.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text13, "Text13")
        Me.Text13.ForeColor = System.Drawing.Color.Yellow
        Me.Text13.Name = "Text13"
        Me.HelpProvider1.SetShowHelp(Me.Text13, CType(resources.GetObject("Text13.ShowHelp"),Boolean))
        '
        'Command43
        '
        Me.Command43.BackColor = System.Drawing.Color.Transparent
        Me.Command43.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command43, "Command43")
        Me.Command43.Name = "Command43"
        Me.HelpProvider1.SetShowHelp(Me.Command43, CType(resources.GetObject("Command43.ShowHelp"),Boolean))
        Me.Command43.UseVisualStyleBackColor = false
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        Me.HelpProvider1.SetShowHelp(Me.Panel13, CType(resources.GetObject("Panel13.ShowHelp"),Boolean))
        '
        'Kombo13
        '
        Me.Kombo13.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.Kombo13, "Kombo13")
        Me.Kombo13.ForeColor = System.Drawing.Color.Yellow
        Me.Kombo13.FormattingEnabled = true
        Me.Kombo13.Name = "Kombo13"
        Me.HelpProvider1.SetShowHelp(Me.Kombo13, CType(resources.GetObject("Kombo13.ShowHelp"),Boolean))
        '
        'MwSt_Kennung4
        '
        Me.MwSt_Kennung4.Checked = true
        Me.MwSt_Kennung4.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.MwSt_Kennung4, "MwSt_Kennung4")
        Me.MwSt_Kennung4.Name = "MwSt_Kennung4"
        Me.HelpProvider1.SetShowHelp(Me.MwSt_Kennung4, CType(resources.GetObject("MwSt_Kennung4.ShowHelp"),Boolean))
        Me.MwSt_Kennung4.UseVisualStyleBackColor = true
        '
        'Text24
        '
        Me.Text24.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text24, "Text24")
        Me.Text24.ForeColor = System.Drawing.Color.Yellow
        Me.Text24.Name = "Text24"
        Me.HelpProvider1.SetShowHelp(Me.Text24, CType(resources.GetObject("Text24.ShowHelp"),Boolean))
        '
        'Text14
        '
        Me.Text14.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text14, "Text14")
        Me.Text14.ForeColor = System.Drawing.Color.Yellow
        Me.Text14.Name = "Text14"
        Me.HelpProvider1.SetShowHelp(Me.Text14, CType(resources.GetObject("Text14.ShowHelp"),Boolean))
        '
        'Command44
        '
        Me.Command44.BackColor = System.Drawing.Color.Transparent
        Me.Command44.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command44, "Command44")
        Me.Command44.Name = "Command44"
        Me.HelpProvider1.SetShowHelp(Me.Command44, CType(resources.GetObject("Command44.ShowHelp"),Boolean))
        Me.Command44.UseVisualStyleBackColor = false
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.Name = "Panel14"
        Me.HelpProvider1.SetShowHelp(Me.Panel14, CType(resources.GetObject("Panel14.ShowHelp"),Boolean))
        '
        'Kombo14
        '
        Me.Kombo14.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.Kombo14, "Kombo14")
        Me.Kombo14.ForeColor = System.Drawing.Color.Yellow
        Me.Kombo14.FormattingEnabled = true
        Me.Kombo14.Name = "Kombo14"
        Me.HelpProvider1.SetShowHelp(Me.Kombo14, CType(resources.GetObject("Kombo14.ShowHelp"),Boolean))
        '
        'MwSt_Kennung5
        '
        Me.MwSt_Kennung5.Checked = true
        Me.MwSt_Kennung5.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.MwSt_Kennung5, "MwSt_Kennung5")
        Me.MwSt_Kennung5.Name = "MwSt_Kennung5"
        Me.HelpProvider1.SetShowHelp(Me.MwSt_Kennung5, CType(resources.GetObject("MwSt_Kennung5.ShowHelp"),Boolean))
        Me.MwSt_Kennung5.UseVisualStyleBackColor = true
        '
        'Text25
        '
        Me.Text25.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text25, "Text25")
        Me.Text25.ForeColor = System.Drawing.Color.Yellow
        Me.Text25.Name = "Text25"
        Me.HelpProvider1.SetShowHelp(Me.Text25, CType(resources.GetObject("Text25.ShowHelp"),Boolean))
        '
        'Text15
        '
        Me.Text15.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text15, "Text15")
        Me.Text15.ForeColor = System.Drawing.Color.Yellow
        Me.Text15.Name = "Text15"
        Me.HelpProvider1.SetShowHelp(Me.Text15, CType(resources.GetObject("Text15.ShowHelp"),Boolean))
        '
        'Command45
        '
        Me.Command45.BackColor = System.Drawing.Color.Transparent
        Me.Command45.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command45, "Command45")
        Me.Command45.Name = "Command45"
        Me.HelpProvider1.SetShowHelp(Me.Command45, CType(resources.GetObject("Command45.ShowHelp"),Boolean))
        Me.Command45.UseVisualStyleBackColor = false
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.Name = "Panel15"
        Me.HelpProvider1.SetShowHelp(Me.Panel15, CType(resources.GetObject("Panel15.ShowHelp"),Boolean))
        '
        'Kombo15
        '
        Me.Kombo15.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.Kombo15, "Kombo15")
        Me.Kombo15.ForeColor = System.Drawing.Color.Yellow
        Me.Kombo15.FormattingEnabled = true
        Me.Kombo15.Name = "Kombo15"
        Me.HelpProvider1.SetShowHelp(Me.Kombo15, CType(resources.GetObject("Kombo15.ShowHelp"),Boolean))
        '
        'MwSt_Kennung6
        '
        Me.MwSt_Kennung6.Checked = true
        Me.MwSt_Kennung6.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.MwSt_Kennung6, "MwSt_Kennung6")
        Me.MwSt_Kennung6.Name = "MwSt_Kennung6"
        Me.HelpProvider1.SetShowHelp(Me.MwSt_Kennung6, CType(resources.GetObject("MwSt_Kennung6.ShowHelp"),Boolean))
        Me.MwSt_Kennung6.UseVisualStyleBackColor = true
        '
        'Text26
        '
        Me.Text26.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text26, "Text26")
        Me.Text26.ForeColor = System.Drawing.Color.Yellow
        Me.Text26.Name = "Text26"
        Me.HelpProvider1.SetShowHelp(Me.Text26, CType(resources.GetObject("Text26.ShowHelp"),Boolean))
        '
        'Text16
        '
        Me.Text16.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text16, "Text16")
        Me.Text16.ForeColor = System.Drawing.Color.Yellow
        Me.Text16.Name = "Text16"
        Me.HelpProvider1.SetShowHelp(Me.Text16, CType(resources.GetObject("Text16.ShowHelp"),Boolean))
        '
        'Command46
        '
        Me.Command46.BackColor = System.Drawing.Color.Transparent
        Me.Command46.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command46, "Command46")
        Me.Command46.Name = "Command46"
        Me.HelpProvider1.SetShowHelp(Me.Command46, CType(resources.GetObject("Command46.ShowHelp"),Boolean))
        Me.Command46.UseVisualStyleBackColor = false
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel16, "Panel16")
        Me.Panel16.Name = "Panel16"
        Me.HelpProvider1.SetShowHelp(Me.Panel16, CType(resources.GetObject("Panel16.ShowHelp"),Boolean))
        '
        'Kombo16
        '
        Me.Kombo16.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.Kombo16, "Kombo16")
        Me.Kombo16.ForeColor = System.Drawing.Color.Yellow
        Me.Kombo16.FormattingEnabled = true
        Me.Kombo16.Name = "Kombo16"
        Me.HelpProvider1.SetShowHelp(Me.Kombo16, CType(resources.GetObject("Kombo16.ShowHelp"),Boolean))
        '
        'MwSt_Kennung7
        '
        Me.MwSt_Kennung7.Checked = true
        Me.MwSt_Kennung7.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.MwSt_Kennung7, "MwSt_Kennung7")
        Me.MwSt_Kennung7.Name = "MwSt_Kennung7"
        Me.HelpProvider1.SetShowHelp(Me.MwSt_Kennung7, CType(resources.GetObject("MwSt_Kennung7.ShowHelp"),Boolean))
        Me.MwSt_Kennung7.UseVisualStyleBackColor = true
        '
        'Text27
        '
        Me.Text27.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text27, "Text27")
        Me.Text27.ForeColor = System.Drawing.Color.Yellow
        Me.Text27.Name = "Text27"
        Me.HelpProvider1.SetShowHelp(Me.Text27, CType(resources.GetObject("Text27.ShowHelp"),Boolean))
        '
        'Text17
        '
        Me.Text17.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text17, "Text17")
        Me.Text17.ForeColor = System.Drawing.Color.Yellow
        Me.Text17.Name = "Text17"
        Me.HelpProvider1.SetShowHelp(Me.Text17, CType(resources.GetObject("Text17.ShowHelp"),Boolean))
        '
        'Command47
        '
        Me.Command47.BackColor = System.Drawing.Color.Transparent
        Me.Command47.Image = My.Resources.Resources._16help
        resources.ApplyResources(Me.Command47, "Command47")
        Me.Command47.Name = "Command47"
        Me.HelpProvider1.SetShowHelp(Me.Command47, CType(resources.GetObject("Command47.ShowHelp"),Boolean))
        Me.Command47.UseVisualStyleBackColor = false
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Panel17, "Panel17")
        Me.Panel17.Name = "Panel17"
        Me.HelpProvider1.SetShowHelp(Me.Panel17, CType(resources.GetObject("Panel17.ShowHelp"),Boolean))
        '
        'Kombo17
        '
        Me.Kombo17.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.Kombo17, "Kombo17")
        Me.Kombo17.ForeColor = System.Drawing.Color.Yellow
        Me.Kombo17.FormattingEnabled = true
        Me.Kombo17.Name = "Kombo17"
        Me.HelpProvider1.SetShowHelp(Me.Kombo17, CType(resources.GetObject("Kombo17.ShowHelp"),Boolean))
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"),Boolean))
        Me.btnOK.UseVisualStyleBackColor = false
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"),Boolean))
        Me.btnAbbrechen.UseVisualStyleBackColor = false
        '
        'btnUebernehmen
        '
        resources.ApplyResources(Me.btnUebernehmen, "btnUebernehmen")
        Me.btnUebernehmen.BackColor = System.Drawing.Color.Transparent
        Me.btnUebernehmen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUebernehmen.Image = My.Resources.Resources.Vista_Diskette
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.HelpProvider1.SetShowHelp(Me.btnUebernehmen, CType(resources.GetObject("btnUebernehmen.ShowHelp"),Boolean))
        Me.btnUebernehmen.UseVisualStyleBackColor = false
        '
        'Bezeichnung4
        '
        resources.ApplyResources(Me.Bezeichnung4, "Bezeichnung4")
        Me.Bezeichnung4.Name = "Bezeichnung4"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung4, CType(resources.GetObject("Bezeichnung4.ShowHelp"),Boolean))
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"),Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'btnAssistent
        '
        resources.ApplyResources(Me.btnAssistent, "btnAssistent")
        Me.btnAssistent.BackColor = System.Drawing.Color.Transparent
        Me.btnAssistent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAssistent.Image = My.Resources.Resources.btnAssistent48
        Me.btnAssistent.Name = "btnAssistent"
        Me.HelpProvider1.SetShowHelp(Me.btnAssistent, CType(resources.GetObject("btnAssistent.ShowHelp"),Boolean))
        Me.btnAssistent.UseVisualStyleBackColor = false
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.btnAssistent)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Bezeichnung1)
        Me.Panel2.Controls.Add(Me.Bezeichnung4)
        Me.Panel2.Controls.Add(Me.Bezeichnung2)
        Me.Panel2.Controls.Add(Me.btnOK)
        Me.Panel2.Controls.Add(Me.Bezeichnung3)
        Me.Panel2.Controls.Add(Me.btnAbbrechen)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.btnUebernehmen)
        Me.Panel2.Controls.Add(Me.Kombo10)
        Me.Panel2.Controls.Add(Me.MwSt_Kennung7)
        Me.Panel2.Controls.Add(Me.Panel10)
        Me.Panel2.Controls.Add(Me.Text27)
        Me.Panel2.Controls.Add(Me.Command40)
        Me.Panel2.Controls.Add(Me.Text17)
        Me.Panel2.Controls.Add(Me.Text10)
        Me.Panel2.Controls.Add(Me.Command47)
        Me.Panel2.Controls.Add(Me.Text20)
        Me.Panel2.Controls.Add(Me.Panel17)
        Me.Panel2.Controls.Add(Me.MwSt_Kennung0)
        Me.Panel2.Controls.Add(Me.Kombo17)
        Me.Panel2.Controls.Add(Me.Kombo11)
        Me.Panel2.Controls.Add(Me.MwSt_Kennung6)
        Me.Panel2.Controls.Add(Me.Panel11)
        Me.Panel2.Controls.Add(Me.Text26)
        Me.Panel2.Controls.Add(Me.Command41)
        Me.Panel2.Controls.Add(Me.Text16)
        Me.Panel2.Controls.Add(Me.Text11)
        Me.Panel2.Controls.Add(Me.Command46)
        Me.Panel2.Controls.Add(Me.Text21)
        Me.Panel2.Controls.Add(Me.Panel16)
        Me.Panel2.Controls.Add(Me.MwSt_Kennung1)
        Me.Panel2.Controls.Add(Me.Kombo16)
        Me.Panel2.Controls.Add(Me.Kombo12)
        Me.Panel2.Controls.Add(Me.MwSt_Kennung5)
        Me.Panel2.Controls.Add(Me.Panel12)
        Me.Panel2.Controls.Add(Me.Text25)
        Me.Panel2.Controls.Add(Me.Command42)
        Me.Panel2.Controls.Add(Me.Text15)
        Me.Panel2.Controls.Add(Me.Text12)
        Me.Panel2.Controls.Add(Me.Command45)
        Me.Panel2.Controls.Add(Me.Text22)
        Me.Panel2.Controls.Add(Me.Panel15)
        Me.Panel2.Controls.Add(Me.MwSt_Kennung2)
        Me.Panel2.Controls.Add(Me.Kombo15)
        Me.Panel2.Controls.Add(Me.Kombo13)
        Me.Panel2.Controls.Add(Me.MwSt_Kennung4)
        Me.Panel2.Controls.Add(Me.Panel13)
        Me.Panel2.Controls.Add(Me.Text24)
        Me.Panel2.Controls.Add(Me.Command43)
        Me.Panel2.Controls.Add(Me.Text14)
        Me.Panel2.Controls.Add(Me.Text13)
        Me.Panel2.Controls.Add(Me.Command44)
        Me.Panel2.Controls.Add(Me.Text23)
        Me.Panel2.Controls.Add(Me.Panel14)
        Me.Panel2.Controls.Add(Me.MwSt_Kennung3)
        Me.Panel2.Controls.Add(Me.Kombo14)
        Me.Panel2.Name = "Panel2"
        '
        'SteuerSätze_festlegen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Controls.Add(Me.Menue_Leiste)
        Me.Controls.Add(Me.Panel2)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "SteuerSätze_festlegen"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"),Boolean))
        Me.Menue_Leiste.ResumeLayout(false)
        Me.Menue_Leiste.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Menue_Leiste As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung1 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung2 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Kombo10 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel10 As System.Windows.Forms.Label
    Friend WithEvents Command40 As System.Windows.Forms.Button
    Friend WithEvents Text10 As System.Windows.Forms.TextBox
    Friend WithEvents Text20 As System.Windows.Forms.TextBox
    Friend WithEvents MwSt_Kennung0 As System.Windows.Forms.CheckBox
    Friend WithEvents MwSt_Kennung1 As System.Windows.Forms.CheckBox
    Friend WithEvents Text21 As System.Windows.Forms.TextBox
    Friend WithEvents Text11 As System.Windows.Forms.TextBox
    Friend WithEvents Command41 As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Label
    Friend WithEvents Kombo11 As System.Windows.Forms.ComboBox
    Friend WithEvents MwSt_Kennung2 As System.Windows.Forms.CheckBox
    Friend WithEvents Text22 As System.Windows.Forms.TextBox
    Friend WithEvents Text12 As System.Windows.Forms.TextBox
    Friend WithEvents Command42 As System.Windows.Forms.Button
    Friend WithEvents Panel12 As System.Windows.Forms.Label
    Friend WithEvents Kombo12 As System.Windows.Forms.ComboBox
    Friend WithEvents MwSt_Kennung3 As System.Windows.Forms.CheckBox
    Friend WithEvents Text23 As System.Windows.Forms.TextBox
    Friend WithEvents Text13 As System.Windows.Forms.TextBox
    Friend WithEvents Command43 As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Label
    Friend WithEvents Kombo13 As System.Windows.Forms.ComboBox
    Friend WithEvents MwSt_Kennung4 As System.Windows.Forms.CheckBox
    Friend WithEvents Text24 As System.Windows.Forms.TextBox
    Friend WithEvents Text14 As System.Windows.Forms.TextBox
    Friend WithEvents Command44 As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Label
    Friend WithEvents Kombo14 As System.Windows.Forms.ComboBox
    Friend WithEvents MwSt_Kennung5 As System.Windows.Forms.CheckBox
    Friend WithEvents Text25 As System.Windows.Forms.TextBox
    Friend WithEvents Text15 As System.Windows.Forms.TextBox
    Friend WithEvents Command45 As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Label
    Friend WithEvents Kombo15 As System.Windows.Forms.ComboBox
    Friend WithEvents MwSt_Kennung6 As System.Windows.Forms.CheckBox
    Friend WithEvents Text26 As System.Windows.Forms.TextBox
    Friend WithEvents Text16 As System.Windows.Forms.TextBox
    Friend WithEvents Command46 As System.Windows.Forms.Button
    Friend WithEvents Panel16 As System.Windows.Forms.Label
    Friend WithEvents Kombo16 As System.Windows.Forms.ComboBox
    Friend WithEvents MwSt_Kennung7 As System.Windows.Forms.CheckBox
    Friend WithEvents Text27 As System.Windows.Forms.TextBox
    Friend WithEvents Text17 As System.Windows.Forms.TextBox
    Friend WithEvents Command47 As System.Windows.Forms.Button
    Friend WithEvents Panel17 As System.Windows.Forms.Label
    Friend WithEvents Kombo17 As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents Bezeichnung4 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnHilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnAssistent As System.Windows.Forms.Button
End Class
