<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BilanzKennZahlen_auflisten
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BilanzKennZahlen_auflisten))
        Me.Picture2 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.bezeichnung13 = New System.Windows.Forms.Label
        Me.bezeichnung11 = New System.Windows.Forms.Label
        Me.bezeichnung10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Picture3 = New System.Windows.Forms.Panel
        Me.Bild1 = New System.Windows.Forms.PictureBox
        Me.Linie6 = New System.Windows.Forms.Label
        Me.Linie5 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Panel20 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel19 = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Label
        Me.Panel17 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Picture4 = New System.Windows.Forms.Panel
        Me.Linie9 = New System.Windows.Forms.Label
        Me.Linie8 = New System.Windows.Forms.Label
        Me.Linie7 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Picture5 = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.bezeichnung19 = New System.Windows.Forms.Label
        Me.bezeichnung17 = New System.Windows.Forms.Label
        Me.bezeichnung16 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Picture6 = New System.Windows.Forms.Panel
        Me.Linie4 = New System.Windows.Forms.Label
        Me.Linie3 = New System.Windows.Forms.Label
        Me.Linie2 = New System.Windows.Forms.Label
        Me.Linie1 = New System.Windows.Forms.Label
        Me.Panel29 = New System.Windows.Forms.Label
        Me.Panel28 = New System.Windows.Forms.Label
        Me.Panel27 = New System.Windows.Forms.Label
        Me.Panel31 = New System.Windows.Forms.Label
        Me.Panel26 = New System.Windows.Forms.Label
        Me.Panel25 = New System.Windows.Forms.Label
        Me.Panel30 = New System.Windows.Forms.Label
        Me.Panel24 = New System.Windows.Forms.Label
        Me.Panel23 = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Label
        Me.Panel21 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Picture7 = New System.Windows.Forms.Panel
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.befehl4 = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.bezeichnung12 = New System.Windows.Forms.Label
        Me.bezeichnung6 = New System.Windows.Forms.Label
        Me.bezeichnung9 = New System.Windows.Forms.Label
        Me.bezeichnung8 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.cboBuchungsJahre = New System.Windows.Forms.ComboBox
        Me.btnMonat12 = New FIMAN.CommandLink
        Me.btnMonat11 = New FIMAN.CommandLink
        Me.btnMonat10 = New FIMAN.CommandLink
        Me.btnMonat9 = New FIMAN.CommandLink
        Me.btnMonat8 = New FIMAN.CommandLink
        Me.btnMonat7 = New FIMAN.CommandLink
        Me.btnJahr = New FIMAN.CommandLink
        Me.btnMonat6 = New FIMAN.CommandLink
        Me.btnMonat5 = New FIMAN.CommandLink
        Me.btnMonat4 = New FIMAN.CommandLink
        Me.btnMonat3 = New FIMAN.CommandLink
        Me.btnMonat2 = New FIMAN.CommandLink
        Me.btnMonat1 = New FIMAN.CommandLink
        Me.Picture2.SuspendLayout()
        Me.Picture3.SuspendLayout()
        CType(Me.Bild1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture4.SuspendLayout()
        Me.Picture5.SuspendLayout()
        Me.Picture6.SuspendLayout()
        Me.Picture7.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture2
        '
        resources.ApplyResources(Me.Picture2, "Picture2")
        Me.Picture2.BackColor = System.Drawing.Color.Transparent
        Me.Picture2.Controls.Add(Me.Label10)
        Me.Picture2.Controls.Add(Me.bezeichnung13)
        Me.Picture2.Controls.Add(Me.bezeichnung11)
        Me.Picture2.Controls.Add(Me.bezeichnung10)
        Me.Picture2.Controls.Add(Me.Label9)
        Me.Picture2.Controls.Add(Me.Label3)
        Me.Picture2.Name = "Picture2"
        Me.HelpProvider1.SetShowHelp(Me.Picture2, CType(resources.GetObject("Picture2.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'bezeichnung13
        '
        Me.bezeichnung13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bezeichnung13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.bezeichnung13, "bezeichnung13")
        Me.bezeichnung13.Name = "bezeichnung13"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung13, CType(resources.GetObject("bezeichnung13.ShowHelp"), Boolean))
        '
        'bezeichnung11
        '
        Me.bezeichnung11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.bezeichnung11, "bezeichnung11")
        Me.bezeichnung11.Name = "bezeichnung11"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung11, CType(resources.GetObject("bezeichnung11.ShowHelp"), Boolean))
        '
        'bezeichnung10
        '
        Me.bezeichnung10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.bezeichnung10, "bezeichnung10")
        Me.bezeichnung10.Name = "bezeichnung10"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung10, CType(resources.GetObject("bezeichnung10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Picture3
        '
        resources.ApplyResources(Me.Picture3, "Picture3")
        Me.Picture3.BackColor = System.Drawing.Color.Transparent
        Me.Picture3.Controls.Add(Me.Bild1)
        Me.Picture3.Controls.Add(Me.Linie6)
        Me.Picture3.Controls.Add(Me.Linie5)
        Me.Picture3.Controls.Add(Me.Label53)
        Me.Picture3.Controls.Add(Me.Panel20)
        Me.Picture3.Controls.Add(Me.Label52)
        Me.Picture3.Controls.Add(Me.Label22)
        Me.Picture3.Controls.Add(Me.Label7)
        Me.Picture3.Controls.Add(Me.Label8)
        Me.Picture3.Controls.Add(Me.Label6)
        Me.Picture3.Controls.Add(Me.Label11)
        Me.Picture3.Controls.Add(Me.Panel19)
        Me.Picture3.Controls.Add(Me.Panel18)
        Me.Picture3.Controls.Add(Me.Panel17)
        Me.Picture3.Controls.Add(Me.Panel16)
        Me.Picture3.Controls.Add(Me.Label12)
        Me.Picture3.Controls.Add(Me.Label21)
        Me.Picture3.Controls.Add(Me.Label20)
        Me.Picture3.Controls.Add(Me.Label19)
        Me.Picture3.Controls.Add(Me.Panel15)
        Me.Picture3.Controls.Add(Me.Panel14)
        Me.Picture3.Controls.Add(Me.Panel13)
        Me.Picture3.Controls.Add(Me.Panel12)
        Me.Picture3.Controls.Add(Me.Panel11)
        Me.Picture3.Controls.Add(Me.Label18)
        Me.Picture3.Controls.Add(Me.Label17)
        Me.Picture3.Controls.Add(Me.Label16)
        Me.Picture3.Controls.Add(Me.Label15)
        Me.Picture3.Controls.Add(Me.Label14)
        Me.Picture3.ForeColor = System.Drawing.Color.White
        Me.Picture3.Name = "Picture3"
        Me.HelpProvider1.SetShowHelp(Me.Picture3, CType(resources.GetObject("Picture3.ShowHelp"), Boolean))
        '
        'Bild1
        '
        resources.ApplyResources(Me.Bild1, "Bild1")
        Me.Bild1.Name = "Bild1"
        Me.HelpProvider1.SetShowHelp(Me.Bild1, CType(resources.GetObject("Bild1.ShowHelp"), Boolean))
        Me.Bild1.TabStop = False
        '
        'Linie6
        '
        Me.Linie6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Linie6.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie6, "Linie6")
        Me.Linie6.Name = "Linie6"
        Me.HelpProvider1.SetShowHelp(Me.Linie6, CType(resources.GetObject("Linie6.ShowHelp"), Boolean))
        '
        'Linie5
        '
        Me.Linie5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Linie5.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie5, "Linie5")
        Me.Linie5.Name = "Linie5"
        Me.HelpProvider1.SetShowHelp(Me.Linie5, CType(resources.GetObject("Linie5.ShowHelp"), Boolean))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel20, "Panel20")
        Me.Panel20.Name = "Panel20"
        Me.HelpProvider1.SetShowHelp(Me.Panel20, CType(resources.GetObject("Panel20.ShowHelp"), Boolean))
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"), Boolean))
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel19, "Panel19")
        Me.Panel19.Name = "Panel19"
        Me.HelpProvider1.SetShowHelp(Me.Panel19, CType(resources.GetObject("Panel19.ShowHelp"), Boolean))
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel18, "Panel18")
        Me.Panel18.Name = "Panel18"
        Me.HelpProvider1.SetShowHelp(Me.Panel18, CType(resources.GetObject("Panel18.ShowHelp"), Boolean))
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel17, "Panel17")
        Me.Panel17.Name = "Panel17"
        Me.HelpProvider1.SetShowHelp(Me.Panel17, CType(resources.GetObject("Panel17.ShowHelp"), Boolean))
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel16, "Panel16")
        Me.Panel16.Name = "Panel16"
        Me.HelpProvider1.SetShowHelp(Me.Panel16, CType(resources.GetObject("Panel16.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.Name = "Panel15"
        Me.HelpProvider1.SetShowHelp(Me.Panel15, CType(resources.GetObject("Panel15.ShowHelp"), Boolean))
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.Name = "Panel14"
        Me.HelpProvider1.SetShowHelp(Me.Panel14, CType(resources.GetObject("Panel14.ShowHelp"), Boolean))
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        Me.HelpProvider1.SetShowHelp(Me.Panel13, CType(resources.GetObject("Panel13.ShowHelp"), Boolean))
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Name = "Panel12"
        Me.HelpProvider1.SetShowHelp(Me.Panel12, CType(resources.GetObject("Panel12.ShowHelp"), Boolean))
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Name = "Panel11"
        Me.HelpProvider1.SetShowHelp(Me.Panel11, CType(resources.GetObject("Panel11.ShowHelp"), Boolean))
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
        'Picture4
        '
        resources.ApplyResources(Me.Picture4, "Picture4")
        Me.Picture4.BackColor = System.Drawing.Color.Transparent
        Me.Picture4.Controls.Add(Me.Linie9)
        Me.Picture4.Controls.Add(Me.Linie8)
        Me.Picture4.Controls.Add(Me.Linie7)
        Me.Picture4.Controls.Add(Me.Panel3)
        Me.Picture4.Controls.Add(Me.Panel2)
        Me.Picture4.Controls.Add(Me.Panel1)
        Me.Picture4.Controls.Add(Me.Label24)
        Me.Picture4.Controls.Add(Me.Label23)
        Me.Picture4.Controls.Add(Me.Label13)
        Me.Picture4.Name = "Picture4"
        Me.HelpProvider1.SetShowHelp(Me.Picture4, CType(resources.GetObject("Picture4.ShowHelp"), Boolean))
        '
        'Linie9
        '
        Me.Linie9.BackColor = System.Drawing.Color.Transparent
        Me.Linie9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Linie9.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie9, "Linie9")
        Me.Linie9.Name = "Linie9"
        Me.HelpProvider1.SetShowHelp(Me.Linie9, CType(resources.GetObject("Linie9.ShowHelp"), Boolean))
        '
        'Linie8
        '
        Me.Linie8.BackColor = System.Drawing.Color.Transparent
        Me.Linie8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Linie8.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie8, "Linie8")
        Me.Linie8.Name = "Linie8"
        Me.HelpProvider1.SetShowHelp(Me.Linie8, CType(resources.GetObject("Linie8.ShowHelp"), Boolean))
        '
        'Linie7
        '
        Me.Linie7.BackColor = System.Drawing.Color.Transparent
        Me.Linie7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Linie7.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie7, "Linie7")
        Me.Linie7.Name = "Linie7"
        Me.HelpProvider1.SetShowHelp(Me.Linie7, CType(resources.GetObject("Linie7.ShowHelp"), Boolean))
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.ForeColor = System.Drawing.Color.Yellow
        Me.Panel3.Name = "Panel3"
        Me.HelpProvider1.SetShowHelp(Me.Panel3, CType(resources.GetObject("Panel3.ShowHelp"), Boolean))
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.ForeColor = System.Drawing.Color.Yellow
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.Yellow
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Picture5
        '
        resources.ApplyResources(Me.Picture5, "Picture5")
        Me.Picture5.BackColor = System.Drawing.Color.Transparent
        Me.Picture5.Controls.Add(Me.Label25)
        Me.Picture5.Controls.Add(Me.bezeichnung19)
        Me.Picture5.Controls.Add(Me.bezeichnung17)
        Me.Picture5.Controls.Add(Me.bezeichnung16)
        Me.Picture5.Controls.Add(Me.Label26)
        Me.Picture5.Controls.Add(Me.Label27)
        Me.Picture5.Name = "Picture5"
        Me.HelpProvider1.SetShowHelp(Me.Picture5, CType(resources.GetObject("Picture5.ShowHelp"), Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'bezeichnung19
        '
        Me.bezeichnung19.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bezeichnung19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.bezeichnung19, "bezeichnung19")
        Me.bezeichnung19.ForeColor = System.Drawing.Color.Yellow
        Me.bezeichnung19.Name = "bezeichnung19"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung19, CType(resources.GetObject("bezeichnung19.ShowHelp"), Boolean))
        '
        'bezeichnung17
        '
        Me.bezeichnung17.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bezeichnung17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.bezeichnung17, "bezeichnung17")
        Me.bezeichnung17.ForeColor = System.Drawing.Color.Yellow
        Me.bezeichnung17.Name = "bezeichnung17"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung17, CType(resources.GetObject("bezeichnung17.ShowHelp"), Boolean))
        '
        'bezeichnung16
        '
        Me.bezeichnung16.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bezeichnung16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.bezeichnung16, "bezeichnung16")
        Me.bezeichnung16.ForeColor = System.Drawing.Color.Yellow
        Me.bezeichnung16.Name = "bezeichnung16"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung16, CType(resources.GetObject("bezeichnung16.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'Picture6
        '
        resources.ApplyResources(Me.Picture6, "Picture6")
        Me.Picture6.BackColor = System.Drawing.Color.Transparent
        Me.Picture6.Controls.Add(Me.Linie4)
        Me.Picture6.Controls.Add(Me.Linie3)
        Me.Picture6.Controls.Add(Me.Linie2)
        Me.Picture6.Controls.Add(Me.Linie1)
        Me.Picture6.Controls.Add(Me.Panel29)
        Me.Picture6.Controls.Add(Me.Panel28)
        Me.Picture6.Controls.Add(Me.Panel27)
        Me.Picture6.Controls.Add(Me.Panel31)
        Me.Picture6.Controls.Add(Me.Panel26)
        Me.Picture6.Controls.Add(Me.Panel25)
        Me.Picture6.Controls.Add(Me.Panel30)
        Me.Picture6.Controls.Add(Me.Panel24)
        Me.Picture6.Controls.Add(Me.Panel23)
        Me.Picture6.Controls.Add(Me.Panel22)
        Me.Picture6.Controls.Add(Me.Panel21)
        Me.Picture6.Controls.Add(Me.Label36)
        Me.Picture6.Controls.Add(Me.Label35)
        Me.Picture6.Controls.Add(Me.Label34)
        Me.Picture6.Controls.Add(Me.Label33)
        Me.Picture6.Controls.Add(Me.Label32)
        Me.Picture6.Controls.Add(Me.Label31)
        Me.Picture6.Controls.Add(Me.Label30)
        Me.Picture6.Controls.Add(Me.Label29)
        Me.Picture6.Controls.Add(Me.Label28)
        Me.Picture6.Name = "Picture6"
        Me.HelpProvider1.SetShowHelp(Me.Picture6, CType(resources.GetObject("Picture6.ShowHelp"), Boolean))
        '
        'Linie4
        '
        Me.Linie4.BackColor = System.Drawing.Color.Transparent
        Me.Linie4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Linie4.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie4, "Linie4")
        Me.Linie4.Name = "Linie4"
        Me.HelpProvider1.SetShowHelp(Me.Linie4, CType(resources.GetObject("Linie4.ShowHelp"), Boolean))
        '
        'Linie3
        '
        Me.Linie3.BackColor = System.Drawing.Color.Transparent
        Me.Linie3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Linie3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie3, "Linie3")
        Me.Linie3.Name = "Linie3"
        Me.HelpProvider1.SetShowHelp(Me.Linie3, CType(resources.GetObject("Linie3.ShowHelp"), Boolean))
        '
        'Linie2
        '
        Me.Linie2.BackColor = System.Drawing.Color.Transparent
        Me.Linie2.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie2, "Linie2")
        Me.Linie2.Name = "Linie2"
        Me.HelpProvider1.SetShowHelp(Me.Linie2, CType(resources.GetObject("Linie2.ShowHelp"), Boolean))
        '
        'Linie1
        '
        Me.Linie1.BackColor = System.Drawing.Color.Transparent
        Me.Linie1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Linie1, "Linie1")
        Me.Linie1.Name = "Linie1"
        Me.HelpProvider1.SetShowHelp(Me.Linie1, CType(resources.GetObject("Linie1.ShowHelp"), Boolean))
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel29, "Panel29")
        Me.Panel29.Name = "Panel29"
        Me.HelpProvider1.SetShowHelp(Me.Panel29, CType(resources.GetObject("Panel29.ShowHelp"), Boolean))
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel28, "Panel28")
        Me.Panel28.Name = "Panel28"
        Me.HelpProvider1.SetShowHelp(Me.Panel28, CType(resources.GetObject("Panel28.ShowHelp"), Boolean))
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel27.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel27, "Panel27")
        Me.Panel27.Name = "Panel27"
        Me.HelpProvider1.SetShowHelp(Me.Panel27, CType(resources.GetObject("Panel27.ShowHelp"), Boolean))
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel31, "Panel31")
        Me.Panel31.Name = "Panel31"
        Me.HelpProvider1.SetShowHelp(Me.Panel31, CType(resources.GetObject("Panel31.ShowHelp"), Boolean))
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel26, "Panel26")
        Me.Panel26.Name = "Panel26"
        Me.HelpProvider1.SetShowHelp(Me.Panel26, CType(resources.GetObject("Panel26.ShowHelp"), Boolean))
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel25, "Panel25")
        Me.Panel25.Name = "Panel25"
        Me.HelpProvider1.SetShowHelp(Me.Panel25, CType(resources.GetObject("Panel25.ShowHelp"), Boolean))
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel30, "Panel30")
        Me.Panel30.Name = "Panel30"
        Me.HelpProvider1.SetShowHelp(Me.Panel30, CType(resources.GetObject("Panel30.ShowHelp"), Boolean))
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel24, "Panel24")
        Me.Panel24.Name = "Panel24"
        Me.HelpProvider1.SetShowHelp(Me.Panel24, CType(resources.GetObject("Panel24.ShowHelp"), Boolean))
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel23, "Panel23")
        Me.Panel23.Name = "Panel23"
        Me.HelpProvider1.SetShowHelp(Me.Panel23, CType(resources.GetObject("Panel23.ShowHelp"), Boolean))
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel22, "Panel22")
        Me.Panel22.Name = "Panel22"
        Me.HelpProvider1.SetShowHelp(Me.Panel22, CType(resources.GetObject("Panel22.ShowHelp"), Boolean))
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Panel21, "Panel21")
        Me.Panel21.Name = "Panel21"
        Me.HelpProvider1.SetShowHelp(Me.Panel21, CType(resources.GetObject("Panel21.ShowHelp"), Boolean))
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        '
        'Picture7
        '
        resources.ApplyResources(Me.Picture7, "Picture7")
        Me.Picture7.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label45)
        Me.Picture7.Controls.Add(Me.Label44)
        Me.Picture7.Controls.Add(Me.Label43)
        Me.Picture7.Controls.Add(Me.Label42)
        Me.Picture7.Controls.Add(Me.Label41)
        Me.Picture7.Controls.Add(Me.Label40)
        Me.Picture7.Controls.Add(Me.Label39)
        Me.Picture7.Controls.Add(Me.Label37)
        Me.Picture7.Name = "Picture7"
        Me.HelpProvider1.SetShowHelp(Me.Picture7, CType(resources.GetObject("Picture7.ShowHelp"), Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'Picture1
        '
        resources.ApplyResources(Me.Picture1, "Picture1")
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Controls.Add(Me.Text1)
        Me.Picture1.Controls.Add(Me.befehl4)
        Me.Picture1.Controls.Add(Me.Label51)
        Me.Picture1.Controls.Add(Me.Label50)
        Me.Picture1.Controls.Add(Me.Label49)
        Me.Picture1.Controls.Add(Me.bezeichnung12)
        Me.Picture1.Controls.Add(Me.bezeichnung6)
        Me.Picture1.Controls.Add(Me.bezeichnung9)
        Me.Picture1.Controls.Add(Me.bezeichnung8)
        Me.Picture1.Controls.Add(Me.Label48)
        Me.Picture1.Controls.Add(Me.Label47)
        Me.Picture1.Controls.Add(Me.Label46)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.ForeColor = System.Drawing.Color.White
        Me.Picture1.Name = "Picture1"
        Me.HelpProvider1.SetShowHelp(Me.Picture1, CType(resources.GetObject("Picture1.ShowHelp"), Boolean))
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.Name = "Text1"
        Me.HelpProvider1.SetShowHelp(Me.Text1, CType(resources.GetObject("Text1.ShowHelp"), Boolean))
        '
        'befehl4
        '
        Me.befehl4.BackColor = System.Drawing.Color.Transparent
        Me.befehl4.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.befehl4, "befehl4")
        Me.befehl4.Name = "befehl4"
        Me.HelpProvider1.SetShowHelp(Me.befehl4, CType(resources.GetObject("befehl4.ShowHelp"), Boolean))
        Me.befehl4.UseVisualStyleBackColor = False
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"), Boolean))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
        '
        'bezeichnung12
        '
        Me.bezeichnung12.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bezeichnung12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.bezeichnung12, "bezeichnung12")
        Me.bezeichnung12.Name = "bezeichnung12"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung12, CType(resources.GetObject("bezeichnung12.ShowHelp"), Boolean))
        '
        'bezeichnung6
        '
        Me.bezeichnung6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bezeichnung6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.bezeichnung6, "bezeichnung6")
        Me.bezeichnung6.Name = "bezeichnung6"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung6, CType(resources.GetObject("bezeichnung6.ShowHelp"), Boolean))
        '
        'bezeichnung9
        '
        Me.bezeichnung9.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bezeichnung9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.bezeichnung9, "bezeichnung9")
        Me.bezeichnung9.Name = "bezeichnung9"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung9, CType(resources.GetObject("bezeichnung9.ShowHelp"), Boolean))
        '
        'bezeichnung8
        '
        Me.bezeichnung8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bezeichnung8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.bezeichnung8, "bezeichnung8")
        Me.bezeichnung8.Name = "bezeichnung8"
        Me.HelpProvider1.SetShowHelp(Me.bezeichnung8, CType(resources.GetObject("bezeichnung8.ShowHelp"), Boolean))
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'cboBuchungsJahre
        '
        Me.cboBuchungsJahre.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboBuchungsJahre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboBuchungsJahre, "cboBuchungsJahre")
        Me.cboBuchungsJahre.ForeColor = System.Drawing.Color.White
        Me.cboBuchungsJahre.FormattingEnabled = True
        Me.cboBuchungsJahre.Name = "cboBuchungsJahre"
        Me.HelpProvider1.SetShowHelp(Me.cboBuchungsJahre, CType(resources.GetObject("cboBuchungsJahre.ShowHelp"), Boolean))
        '
        'btnMonat12
        '
        Me.btnMonat12.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat12, "btnMonat12")
        Me.btnMonat12.DescriptionText = " "
        Me.btnMonat12.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat12.HeaderText = "Dezember"
        Me.btnMonat12.Image = Nothing
        Me.btnMonat12.Name = "btnMonat12"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat12, CType(resources.GetObject("btnMonat12.ShowHelp"), Boolean))
        '
        'btnMonat11
        '
        Me.btnMonat11.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat11, "btnMonat11")
        Me.btnMonat11.DescriptionText = " "
        Me.btnMonat11.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat11.HeaderText = "November"
        Me.btnMonat11.Image = Nothing
        Me.btnMonat11.Name = "btnMonat11"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat11, CType(resources.GetObject("btnMonat11.ShowHelp"), Boolean))
        '
        'btnMonat10
        '
        Me.btnMonat10.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat10, "btnMonat10")
        Me.btnMonat10.DescriptionText = " "
        Me.btnMonat10.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat10.HeaderText = "Oktober"
        Me.btnMonat10.Image = Nothing
        Me.btnMonat10.Name = "btnMonat10"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat10, CType(resources.GetObject("btnMonat10.ShowHelp"), Boolean))
        '
        'btnMonat9
        '
        Me.btnMonat9.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat9, "btnMonat9")
        Me.btnMonat9.DescriptionText = " "
        Me.btnMonat9.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat9.HeaderText = "September"
        Me.btnMonat9.Image = Nothing
        Me.btnMonat9.Name = "btnMonat9"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat9, CType(resources.GetObject("btnMonat9.ShowHelp"), Boolean))
        '
        'btnMonat8
        '
        Me.btnMonat8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat8, "btnMonat8")
        Me.btnMonat8.DescriptionText = " "
        Me.btnMonat8.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat8.HeaderText = "August"
        Me.btnMonat8.Image = Nothing
        Me.btnMonat8.Name = "btnMonat8"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat8, CType(resources.GetObject("btnMonat8.ShowHelp"), Boolean))
        '
        'btnMonat7
        '
        Me.btnMonat7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat7, "btnMonat7")
        Me.btnMonat7.DescriptionText = " "
        Me.btnMonat7.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat7.HeaderText = "Juli"
        Me.btnMonat7.Image = Nothing
        Me.btnMonat7.Name = "btnMonat7"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat7, CType(resources.GetObject("btnMonat7.ShowHelp"), Boolean))
        '
        'btnJahr
        '
        Me.btnJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnJahr, "btnJahr")
        Me.btnJahr.DescriptionText = " "
        Me.btnJahr.ForeColor = System.Drawing.Color.Yellow
        Me.btnJahr.HeaderText = "Jahr"
        Me.btnJahr.Image = Nothing
        Me.btnJahr.Name = "btnJahr"
        Me.HelpProvider1.SetShowHelp(Me.btnJahr, CType(resources.GetObject("btnJahr.ShowHelp"), Boolean))
        '
        'btnMonat6
        '
        Me.btnMonat6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat6, "btnMonat6")
        Me.btnMonat6.DescriptionText = " "
        Me.btnMonat6.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat6.HeaderText = "Juni"
        Me.btnMonat6.Image = Nothing
        Me.btnMonat6.Name = "btnMonat6"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat6, CType(resources.GetObject("btnMonat6.ShowHelp"), Boolean))
        '
        'btnMonat5
        '
        Me.btnMonat5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat5, "btnMonat5")
        Me.btnMonat5.DescriptionText = " "
        Me.btnMonat5.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat5.HeaderText = "Mai"
        Me.btnMonat5.Image = Nothing
        Me.btnMonat5.Name = "btnMonat5"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat5, CType(resources.GetObject("btnMonat5.ShowHelp"), Boolean))
        '
        'btnMonat4
        '
        Me.btnMonat4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat4, "btnMonat4")
        Me.btnMonat4.DescriptionText = " "
        Me.btnMonat4.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat4.HeaderText = "April"
        Me.btnMonat4.Image = Nothing
        Me.btnMonat4.Name = "btnMonat4"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat4, CType(resources.GetObject("btnMonat4.ShowHelp"), Boolean))
        '
        'btnMonat3
        '
        Me.btnMonat3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat3, "btnMonat3")
        Me.btnMonat3.DescriptionText = " "
        Me.btnMonat3.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat3.HeaderText = "März"
        Me.btnMonat3.Image = Nothing
        Me.btnMonat3.Name = "btnMonat3"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat3, CType(resources.GetObject("btnMonat3.ShowHelp"), Boolean))
        '
        'btnMonat2
        '
        Me.btnMonat2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat2, "btnMonat2")
        Me.btnMonat2.DescriptionText = " "
        Me.btnMonat2.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat2.HeaderText = "Februar"
        Me.btnMonat2.Image = Nothing
        Me.btnMonat2.Name = "btnMonat2"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat2, CType(resources.GetObject("btnMonat2.ShowHelp"), Boolean))
        '
        'btnMonat1
        '
        Me.btnMonat1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnMonat1, "btnMonat1")
        Me.btnMonat1.DescriptionText = " "
        Me.btnMonat1.ForeColor = System.Drawing.Color.Yellow
        Me.btnMonat1.HeaderText = "Januar"
        Me.btnMonat1.Image = Nothing
        Me.btnMonat1.Name = "btnMonat1"
        Me.HelpProvider1.SetShowHelp(Me.btnMonat1, CType(resources.GetObject("btnMonat1.ShowHelp"), Boolean))
        '
        'BilanzKennZahlen_auflisten
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.btnMonat12)
        Me.Controls.Add(Me.btnMonat11)
        Me.Controls.Add(Me.btnMonat10)
        Me.Controls.Add(Me.btnMonat9)
        Me.Controls.Add(Me.btnMonat8)
        Me.Controls.Add(Me.btnMonat7)
        Me.Controls.Add(Me.btnJahr)
        Me.Controls.Add(Me.btnMonat6)
        Me.Controls.Add(Me.btnMonat5)
        Me.Controls.Add(Me.btnMonat4)
        Me.Controls.Add(Me.btnMonat3)
        Me.Controls.Add(Me.btnMonat2)
        Me.Controls.Add(Me.btnMonat1)
        Me.Controls.Add(Me.cboBuchungsJahre)
        Me.Controls.Add(Me.Picture6)
        Me.Controls.Add(Me.Picture7)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Picture5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "BilanzKennZahlen_auflisten"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Picture3.ResumeLayout(False)
        Me.Picture3.PerformLayout()
        CType(Me.Bild1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture4.ResumeLayout(False)
        Me.Picture4.PerformLayout()
        Me.Picture5.ResumeLayout(False)
        Me.Picture5.PerformLayout()
        Me.Picture6.ResumeLayout(False)
        Me.Picture6.PerformLayout()
        Me.Picture7.ResumeLayout(False)
        Me.Picture7.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung13 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung11 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Picture3 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel19 As System.Windows.Forms.Label
    Friend WithEvents Panel18 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Label
    Friend WithEvents Picture4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Picture5 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung19 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung17 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung16 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Picture6 As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel29 As System.Windows.Forms.Label
    Friend WithEvents Panel28 As System.Windows.Forms.Label
    Friend WithEvents Panel27 As System.Windows.Forms.Label
    Friend WithEvents Panel31 As System.Windows.Forms.Label
    Friend WithEvents Panel26 As System.Windows.Forms.Label
    Friend WithEvents Panel25 As System.Windows.Forms.Label
    Friend WithEvents Panel30 As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Label
    Friend WithEvents Panel23 As System.Windows.Forms.Label
    Friend WithEvents Panel22 As System.Windows.Forms.Label
    Friend WithEvents Panel21 As System.Windows.Forms.Label
    Friend WithEvents Picture7 As System.Windows.Forms.Panel
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.Panel
    Friend WithEvents befehl4 As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung12 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung6 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung9 As System.Windows.Forms.Label
    Friend WithEvents bezeichnung8 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Linie5 As System.Windows.Forms.Label
    Friend WithEvents Linie4 As System.Windows.Forms.Label
    Friend WithEvents Linie3 As System.Windows.Forms.Label
    Friend WithEvents Linie2 As System.Windows.Forms.Label
    Friend WithEvents Linie1 As System.Windows.Forms.Label
    Friend WithEvents Linie6 As System.Windows.Forms.Label
    Friend WithEvents Linie9 As System.Windows.Forms.Label
    Friend WithEvents Linie8 As System.Windows.Forms.Label
    Friend WithEvents Linie7 As System.Windows.Forms.Label
    Friend WithEvents Bild1 As System.Windows.Forms.PictureBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cboBuchungsJahre As System.Windows.Forms.ComboBox
    Friend WithEvents btnMonat1 As FIMAN.CommandLink
    Friend WithEvents btnMonat2 As FIMAN.CommandLink
    Friend WithEvents btnMonat3 As FIMAN.CommandLink
    Friend WithEvents btnMonat4 As FIMAN.CommandLink
    Friend WithEvents btnMonat5 As FIMAN.CommandLink
    Friend WithEvents btnMonat6 As FIMAN.CommandLink
    Friend WithEvents btnJahr As FIMAN.CommandLink
    Friend WithEvents btnMonat12 As FIMAN.CommandLink
    Friend WithEvents btnMonat11 As FIMAN.CommandLink
    Friend WithEvents btnMonat10 As FIMAN.CommandLink
    Friend WithEvents btnMonat9 As FIMAN.CommandLink
    Friend WithEvents btnMonat8 As FIMAN.CommandLink
    Friend WithEvents btnMonat7 As FIMAN.CommandLink
End Class
