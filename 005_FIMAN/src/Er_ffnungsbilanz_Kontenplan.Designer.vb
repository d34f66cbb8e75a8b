<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Eröffnungsbilanz_Kontenplan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Eröffnungsbilanz_Kontenplan))
        Me.Picture2 = New System.Windows.Forms.Panel()
        Me.btnSuchen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtVerzeichnis = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3a = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Datei_Suche_Info = New System.Windows.Forms.Label()
        Me.btnKontenplanWeiter = New System.Windows.Forms.Button()
        Me.btnKontenplanZurueck = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Befehl31 = New System.Windows.Forms.Button()
        Me.Befehl32 = New System.Windows.Forms.Button()
        Me.Befehl33 = New System.Windows.Forms.Button()
        Me.Befehl34 = New System.Windows.Forms.Button()
        Me.Befehl35 = New System.Windows.Forms.Button()
        Me.Befehl36 = New System.Windows.Forms.Button()
        Me.Befehl37 = New System.Windows.Forms.Button()
        Me.Befehl38 = New System.Windows.Forms.Button()
        Me.Befehl39 = New System.Windows.Forms.Button()
        Me.Befehl30 = New System.Windows.Forms.Button()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.btnWeiter = New System.Windows.Forms.Button()
        Me.btnZurueck = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.BtnDirectoryPath = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Picture2.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.Picture3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture2
        '
        resources.ApplyResources(Me.Picture2, "Picture2")
        Me.Picture2.BackColor = System.Drawing.Color.Transparent
        Me.Picture2.Controls.Add(Me.BtnDirectoryPath)
        Me.Picture2.Controls.Add(Me.btnSuchen)
        Me.Picture2.Controls.Add(Me.btnAbbrechen)
        Me.Picture2.Controls.Add(Me.Label21)
        Me.Picture2.Controls.Add(Me.TxtVerzeichnis)
        Me.Picture2.Controls.Add(Me.Label4)
        Me.Picture2.Controls.Add(Me.Label3a)
        Me.Picture2.Controls.Add(Me.Label2)
        Me.Picture2.ForeColor = System.Drawing.Color.White
        Me.Picture2.Name = "Picture2"
        Me.HelpProvider1.SetShowHelp(Me.Picture2, CType(resources.GetObject("Picture2.ShowHelp"), Boolean))
        '
        'btnSuchen
        '
        resources.ApplyResources(Me.btnSuchen, "btnSuchen")
        Me.btnSuchen.BackColor = System.Drawing.Color.Transparent
        Me.btnSuchen.ForeColor = System.Drawing.Color.Black
        Me.btnSuchen.Image = My.Resources.Resources.Vista_Suchen
        Me.btnSuchen.Name = "btnSuchen"
        Me.HelpProvider1.SetShowHelp(Me.btnSuchen, CType(resources.GetObject("btnSuchen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnSuchen, resources.GetString("btnSuchen.ToolTip"))
        Me.btnSuchen.UseVisualStyleBackColor = False
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.ForeColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnAbbrechen, resources.GetString("btnAbbrechen.ToolTip"))
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'TxtVerzeichnis
        '
        resources.ApplyResources(Me.TxtVerzeichnis, "TxtVerzeichnis")
        Me.TxtVerzeichnis.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtVerzeichnis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVerzeichnis.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerzeichnis.Name = "TxtVerzeichnis"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerzeichnis, CType(resources.GetObject("TxtVerzeichnis.ShowHelp"), Boolean))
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
        Me.Label3a.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label3a.Name = "Label3a"
        Me.HelpProvider1.SetShowHelp(Me.Label3a, CType(resources.GetObject("Label3a.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'Picture1
        '
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Controls.Add(Me.Datei_Suche_Info)
        Me.Picture1.Controls.Add(Me.btnKontenplanWeiter)
        Me.Picture1.Controls.Add(Me.btnKontenplanZurueck)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.List1)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Name = "Picture1"
        Me.HelpProvider1.SetShowHelp(Me.Picture1, CType(resources.GetObject("Picture1.ShowHelp"), Boolean))
        '
        'Datei_Suche_Info
        '
        resources.ApplyResources(Me.Datei_Suche_Info, "Datei_Suche_Info")
        Me.Datei_Suche_Info.Name = "Datei_Suche_Info"
        Me.HelpProvider1.SetShowHelp(Me.Datei_Suche_Info, CType(resources.GetObject("Datei_Suche_Info.ShowHelp"), Boolean))
        '
        'btnKontenplanWeiter
        '
        resources.ApplyResources(Me.btnKontenplanWeiter, "btnKontenplanWeiter")
        Me.btnKontenplanWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnKontenplanWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnKontenplanWeiter.Name = "btnKontenplanWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnKontenplanWeiter, CType(resources.GetObject("btnKontenplanWeiter.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnKontenplanWeiter, resources.GetString("btnKontenplanWeiter.ToolTip"))
        Me.btnKontenplanWeiter.UseVisualStyleBackColor = False
        '
        'btnKontenplanZurueck
        '
        resources.ApplyResources(Me.btnKontenplanZurueck, "btnKontenplanZurueck")
        Me.btnKontenplanZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnKontenplanZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnKontenplanZurueck.Name = "btnKontenplanZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnKontenplanZurueck, CType(resources.GetObject("btnKontenplanZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnKontenplanZurueck, resources.GetString("btnKontenplanZurueck.ToolTip"))
        Me.btnKontenplanZurueck.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'List1
        '
        resources.ApplyResources(Me.List1, "List1")
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.List1.ForeColor = System.Drawing.Color.Yellow
        Me.List1.FormattingEnabled = True
        Me.List1.Name = "List1"
        Me.HelpProvider1.SetShowHelp(Me.List1, CType(resources.GetObject("List1.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Picture3
        '
        resources.ApplyResources(Me.Picture3, "Picture3")
        Me.Picture3.BackColor = System.Drawing.Color.Transparent
        Me.Picture3.Controls.Add(Me.Label6)
        Me.Picture3.Controls.Add(Me.Befehl31)
        Me.Picture3.Controls.Add(Me.Befehl32)
        Me.Picture3.Controls.Add(Me.Befehl33)
        Me.Picture3.Controls.Add(Me.Befehl34)
        Me.Picture3.Controls.Add(Me.Befehl35)
        Me.Picture3.Controls.Add(Me.Befehl36)
        Me.Picture3.Controls.Add(Me.Befehl37)
        Me.Picture3.Controls.Add(Me.Befehl38)
        Me.Picture3.Controls.Add(Me.Befehl39)
        Me.Picture3.Controls.Add(Me.Befehl30)
        Me.Picture3.Controls.Add(Me.List3)
        Me.Picture3.Controls.Add(Me.btnWeiter)
        Me.Picture3.Controls.Add(Me.btnZurueck)
        Me.Picture3.Name = "Picture3"
        Me.HelpProvider1.SetShowHelp(Me.Picture3, CType(resources.GetObject("Picture3.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Befehl31
        '
        Me.Befehl31.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl31, "Befehl31")
        Me.Befehl31.Name = "Befehl31"
        Me.HelpProvider1.SetShowHelp(Me.Befehl31, CType(resources.GetObject("Befehl31.ShowHelp"), Boolean))
        Me.Befehl31.UseVisualStyleBackColor = False
        '
        'Befehl32
        '
        Me.Befehl32.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl32, "Befehl32")
        Me.Befehl32.Name = "Befehl32"
        Me.HelpProvider1.SetShowHelp(Me.Befehl32, CType(resources.GetObject("Befehl32.ShowHelp"), Boolean))
        Me.Befehl32.UseVisualStyleBackColor = False
        '
        'Befehl33
        '
        Me.Befehl33.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl33, "Befehl33")
        Me.Befehl33.Name = "Befehl33"
        Me.HelpProvider1.SetShowHelp(Me.Befehl33, CType(resources.GetObject("Befehl33.ShowHelp"), Boolean))
        Me.Befehl33.UseVisualStyleBackColor = False
        '
        'Befehl34
        '
        Me.Befehl34.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl34, "Befehl34")
        Me.Befehl34.Name = "Befehl34"
        Me.HelpProvider1.SetShowHelp(Me.Befehl34, CType(resources.GetObject("Befehl34.ShowHelp"), Boolean))
        Me.Befehl34.UseVisualStyleBackColor = False
        '
        'Befehl35
        '
        Me.Befehl35.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl35, "Befehl35")
        Me.Befehl35.Name = "Befehl35"
        Me.HelpProvider1.SetShowHelp(Me.Befehl35, CType(resources.GetObject("Befehl35.ShowHelp"), Boolean))
        Me.Befehl35.UseVisualStyleBackColor = False
        '
        'Befehl36
        '
        Me.Befehl36.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl36, "Befehl36")
        Me.Befehl36.Name = "Befehl36"
        Me.HelpProvider1.SetShowHelp(Me.Befehl36, CType(resources.GetObject("Befehl36.ShowHelp"), Boolean))
        Me.Befehl36.UseVisualStyleBackColor = False
        '
        'Befehl37
        '
        Me.Befehl37.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl37, "Befehl37")
        Me.Befehl37.Name = "Befehl37"
        Me.HelpProvider1.SetShowHelp(Me.Befehl37, CType(resources.GetObject("Befehl37.ShowHelp"), Boolean))
        Me.Befehl37.UseVisualStyleBackColor = False
        '
        'Befehl38
        '
        Me.Befehl38.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl38, "Befehl38")
        Me.Befehl38.Name = "Befehl38"
        Me.HelpProvider1.SetShowHelp(Me.Befehl38, CType(resources.GetObject("Befehl38.ShowHelp"), Boolean))
        Me.Befehl38.UseVisualStyleBackColor = False
        '
        'Befehl39
        '
        Me.Befehl39.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl39, "Befehl39")
        Me.Befehl39.Name = "Befehl39"
        Me.HelpProvider1.SetShowHelp(Me.Befehl39, CType(resources.GetObject("Befehl39.ShowHelp"), Boolean))
        Me.Befehl39.UseVisualStyleBackColor = False
        '
        'Befehl30
        '
        Me.Befehl30.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Befehl30, "Befehl30")
        Me.Befehl30.Name = "Befehl30"
        Me.HelpProvider1.SetShowHelp(Me.Befehl30, CType(resources.GetObject("Befehl30.ShowHelp"), Boolean))
        Me.Befehl30.UseVisualStyleBackColor = False
        '
        'List3
        '
        resources.ApplyResources(Me.List3, "List3")
        Me.List3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.List3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.List3.ForeColor = System.Drawing.Color.Yellow
        Me.List3.FormattingEnabled = True
        Me.List3.Name = "List3"
        Me.HelpProvider1.SetShowHelp(Me.List3, CType(resources.GetObject("List3.ShowHelp"), Boolean))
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
        'btnZurueck
        '
        resources.ApplyResources(Me.btnZurueck, "btnZurueck")
        Me.btnZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnZurueck.Name = "btnZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnZurueck, CType(resources.GetObject("btnZurueck.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnZurueck, resources.GetString("btnZurueck.ToolTip"))
        Me.btnZurueck.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'BtnDirectoryPath
        '
        resources.ApplyResources(Me.BtnDirectoryPath, "BtnDirectoryPath")
        Me.BtnDirectoryPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDirectoryPath.Name = "BtnDirectoryPath"
        Me.HelpProvider1.SetShowHelp(Me.BtnDirectoryPath, CType(resources.GetObject("BtnDirectoryPath.ShowHelp"), Boolean))
        Me.BtnDirectoryPath.UseVisualStyleBackColor = True
        '
        'Eröffnungsbilanz_Kontenplan
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Eröffnungsbilanz_Kontenplan"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Picture3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3a As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents btnSuchen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtVerzeichnis As System.Windows.Forms.TextBox
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents btnKontenplanWeiter As System.Windows.Forms.Button
    Friend WithEvents btnKontenplanZurueck As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Picture3 As System.Windows.Forms.Panel
    Friend WithEvents Befehl31 As System.Windows.Forms.Button
    Friend WithEvents Befehl32 As System.Windows.Forms.Button
    Friend WithEvents Befehl33 As System.Windows.Forms.Button
    Friend WithEvents Befehl34 As System.Windows.Forms.Button
    Friend WithEvents Befehl35 As System.Windows.Forms.Button
    Friend WithEvents Befehl36 As System.Windows.Forms.Button
    Friend WithEvents Befehl37 As System.Windows.Forms.Button
    Friend WithEvents Befehl38 As System.Windows.Forms.Button
    Friend WithEvents Befehl39 As System.Windows.Forms.Button
    Friend WithEvents Befehl30 As System.Windows.Forms.Button
    Friend WithEvents List3 As System.Windows.Forms.ListBox
    Friend WithEvents btnWeiter As System.Windows.Forms.Button
    Friend WithEvents btnZurueck As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Datei_Suche_Info As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnDirectoryPath As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
End Class
