<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_AktienIntraday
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_AktienIntraday))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CbChartAutomAktualisieren = New System.Windows.Forms.CheckBox()
        Me.CbDarstellungenAutomAktualisieren = New System.Windows.Forms.CheckBox()
        Me.CbKurslistenAutomAktualisieren = New System.Windows.Forms.CheckBox()
        Me.CbNachrichtenAutomAktualisieren = New System.Windows.Forms.CheckBox()
        Me.chkDepotverwaltungAktualisieren = New System.Windows.Forms.CheckBox()
        Me.chkNachrichtenAktualisieren = New System.Windows.Forms.CheckBox()
        Me.chkChartsAktualisieren = New System.Windows.Forms.CheckBox()
        Me.chkDarstellungenAutomAktualisieren = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbChartAutomAktualisieren = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboAktualisierungszeitraumMinuten = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboNachrichtenTage = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnUebernehmen)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.DimGray
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'btnUebernehmen
        '
        resources.ApplyResources(Me.btnUebernehmen, "btnUebernehmen")
        Me.btnUebernehmen.Image = My.Resources.Resources.Vista_Diskette
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.HelpProvider1.SetShowHelp(Me.btnUebernehmen, CType(resources.GetObject("btnUebernehmen.ShowHelp"), Boolean))
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblTitel.Name = "lblTitel"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.CbChartAutomAktualisieren)
        Me.Panel2.Controls.Add(Me.CbDarstellungenAutomAktualisieren)
        Me.Panel2.Controls.Add(Me.CbKurslistenAutomAktualisieren)
        Me.Panel2.Controls.Add(Me.CbNachrichtenAutomAktualisieren)
        Me.Panel2.Controls.Add(Me.chkDepotverwaltungAktualisieren)
        Me.Panel2.Controls.Add(Me.chkNachrichtenAktualisieren)
        Me.Panel2.Controls.Add(Me.chkChartsAktualisieren)
        Me.Panel2.Controls.Add(Me.chkDarstellungenAutomAktualisieren)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.lbChartAutomAktualisieren)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.cboAktualisierungszeitraumMinuten)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.cboNachrichtenTage)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Name = "Panel2"
        '
        'CbChartAutomAktualisieren
        '
        resources.ApplyResources(Me.CbChartAutomAktualisieren, "CbChartAutomAktualisieren")
        Me.CbChartAutomAktualisieren.Name = "CbChartAutomAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.CbChartAutomAktualisieren, CType(resources.GetObject("CbChartAutomAktualisieren.ShowHelp"), Boolean))
        Me.CbChartAutomAktualisieren.UseVisualStyleBackColor = True
        '
        'CbDarstellungenAutomAktualisieren
        '
        resources.ApplyResources(Me.CbDarstellungenAutomAktualisieren, "CbDarstellungenAutomAktualisieren")
        Me.CbDarstellungenAutomAktualisieren.Name = "CbDarstellungenAutomAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.CbDarstellungenAutomAktualisieren, CType(resources.GetObject("CbDarstellungenAutomAktualisieren.ShowHelp"), Boolean))
        Me.CbDarstellungenAutomAktualisieren.UseVisualStyleBackColor = True
        '
        'CbKurslistenAutomAktualisieren
        '
        resources.ApplyResources(Me.CbKurslistenAutomAktualisieren, "CbKurslistenAutomAktualisieren")
        Me.CbKurslistenAutomAktualisieren.Name = "CbKurslistenAutomAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.CbKurslistenAutomAktualisieren, CType(resources.GetObject("CbKurslistenAutomAktualisieren.ShowHelp"), Boolean))
        Me.CbKurslistenAutomAktualisieren.UseVisualStyleBackColor = True
        '
        'CbNachrichtenAutomAktualisieren
        '
        resources.ApplyResources(Me.CbNachrichtenAutomAktualisieren, "CbNachrichtenAutomAktualisieren")
        Me.CbNachrichtenAutomAktualisieren.Name = "CbNachrichtenAutomAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.CbNachrichtenAutomAktualisieren, CType(resources.GetObject("CbNachrichtenAutomAktualisieren.ShowHelp"), Boolean))
        Me.CbNachrichtenAutomAktualisieren.UseVisualStyleBackColor = True
        '
        'chkDepotverwaltungAktualisieren
        '
        resources.ApplyResources(Me.chkDepotverwaltungAktualisieren, "chkDepotverwaltungAktualisieren")
        Me.chkDepotverwaltungAktualisieren.Name = "chkDepotverwaltungAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.chkDepotverwaltungAktualisieren, CType(resources.GetObject("chkDepotverwaltungAktualisieren.ShowHelp"), Boolean))
        Me.chkDepotverwaltungAktualisieren.UseVisualStyleBackColor = True
        '
        'chkNachrichtenAktualisieren
        '
        resources.ApplyResources(Me.chkNachrichtenAktualisieren, "chkNachrichtenAktualisieren")
        Me.chkNachrichtenAktualisieren.Name = "chkNachrichtenAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.chkNachrichtenAktualisieren, CType(resources.GetObject("chkNachrichtenAktualisieren.ShowHelp"), Boolean))
        Me.chkNachrichtenAktualisieren.UseVisualStyleBackColor = True
        '
        'chkChartsAktualisieren
        '
        resources.ApplyResources(Me.chkChartsAktualisieren, "chkChartsAktualisieren")
        Me.chkChartsAktualisieren.Name = "chkChartsAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.chkChartsAktualisieren, CType(resources.GetObject("chkChartsAktualisieren.ShowHelp"), Boolean))
        Me.chkChartsAktualisieren.UseVisualStyleBackColor = True
        '
        'chkDarstellungenAutomAktualisieren
        '
        resources.ApplyResources(Me.chkDarstellungenAutomAktualisieren, "chkDarstellungenAutomAktualisieren")
        Me.chkDarstellungenAutomAktualisieren.Name = "chkDarstellungenAutomAktualisieren"
        Me.chkDarstellungenAutomAktualisieren.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'lbChartAutomAktualisieren
        '
        resources.ApplyResources(Me.lbChartAutomAktualisieren, "lbChartAutomAktualisieren")
        Me.lbChartAutomAktualisieren.ForeColor = System.Drawing.Color.Gray
        Me.lbChartAutomAktualisieren.Name = "lbChartAutomAktualisieren"
        Me.HelpProvider1.SetShowHelp(Me.lbChartAutomAktualisieren, CType(resources.GetObject("lbChartAutomAktualisieren.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'cboAktualisierungszeitraumMinuten
        '
        resources.ApplyResources(Me.cboAktualisierungszeitraumMinuten, "cboAktualisierungszeitraumMinuten")
        Me.cboAktualisierungszeitraumMinuten.FormattingEnabled = True
        Me.cboAktualisierungszeitraumMinuten.Name = "cboAktualisierungszeitraumMinuten"
        Me.HelpProvider1.SetShowHelp(Me.cboAktualisierungszeitraumMinuten, CType(resources.GetObject("cboAktualisierungszeitraumMinuten.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'cboNachrichtenTage
        '
        resources.ApplyResources(Me.cboNachrichtenTage, "cboNachrichtenTage")
        Me.cboNachrichtenTage.FormattingEnabled = True
        Me.cboNachrichtenTage.Name = "cboNachrichtenTage"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Einstellungen_AktienIntraday
        '
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "Einstellungen_AktienIntraday"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        resources.ApplyResources(Me, "$this")
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTitel As Label
    Private WithEvents Label9 As Label
    Private WithEvents Label7 As Label
    Private WithEvents Label1 As Label
    Private WithEvents Label6 As Label
    Private WithEvents Label8 As Label
    Friend WithEvents cboNachrichtenTage As ComboBox
    Friend WithEvents cboAktualisierungszeitraumMinuten As ComboBox
    Private WithEvents lbChartAutomAktualisieren As Label
    Private WithEvents Label11 As Label
    Private WithEvents Label12 As Label
    Private WithEvents Label13 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents chkDepotverwaltungAktualisieren As CheckBox
    Friend WithEvents chkNachrichtenAktualisieren As CheckBox
    Friend WithEvents chkChartsAktualisieren As CheckBox
    Friend WithEvents chkDarstellungenAutomAktualisieren As CheckBox
    Friend WithEvents CbChartAutomAktualisieren As CheckBox
    Friend WithEvents CbDarstellungenAutomAktualisieren As CheckBox
    Friend WithEvents CbKurslistenAutomAktualisieren As CheckBox
    Friend WithEvents CbNachrichtenAutomAktualisieren As CheckBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents btnUebernehmen As Button
End Class
