<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Datenbanken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Datenbanken))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdbAccess97 = New System.Windows.Forms.RadioButton()
        Me.rdbSQLExpress = New System.Windows.Forms.RadioButton()
        Me.rdbSQLServer = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnServerSuchen = New System.Windows.Forms.Button()
        Me.PanEinstellungen = New System.Windows.Forms.Panel()
        Me.rdbSQLCompact = New System.Windows.Forms.RadioButton()
        Me.lblInfoProvider = New System.Windows.Forms.Label()
        Me.rdbAccess2007 = New System.Windows.Forms.RadioButton()
        Me.panPfad = New System.Windows.Forms.Panel()
        Me.txtDateiname = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnPfad = New System.Windows.Forms.Button()
        Me.txtPfad = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panServer = New System.Windows.Forms.Panel()
        Me.chkDatenbankIntegrierteSicherheit = New System.Windows.Forms.CheckBox()
        Me.txtDatenbankServer = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDatenbankName = New System.Windows.Forms.TextBox()
        Me.txtDatenbankKennwort = New System.Windows.Forms.TextBox()
        Me.txtDatenbankAnwender = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanEinstellungen.SuspendLayout()
        Me.panPfad.SuspendLayout()
        Me.panServer.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'rdbAccess97
        '
        resources.ApplyResources(Me.rdbAccess97, "rdbAccess97")
        Me.rdbAccess97.Name = "rdbAccess97"
        Me.HelpProvider1.SetShowHelp(Me.rdbAccess97, CType(resources.GetObject("rdbAccess97.ShowHelp"), Boolean))
        Me.rdbAccess97.UseVisualStyleBackColor = True
        '
        'rdbSQLExpress
        '
        resources.ApplyResources(Me.rdbSQLExpress, "rdbSQLExpress")
        Me.rdbSQLExpress.Name = "rdbSQLExpress"
        Me.HelpProvider1.SetShowHelp(Me.rdbSQLExpress, CType(resources.GetObject("rdbSQLExpress.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.rdbSQLExpress, resources.GetString("rdbSQLExpress.ToolTip"))
        Me.rdbSQLExpress.UseVisualStyleBackColor = True
        '
        'rdbSQLServer
        '
        resources.ApplyResources(Me.rdbSQLServer, "rdbSQLServer")
        Me.rdbSQLServer.Name = "rdbSQLServer"
        Me.HelpProvider1.SetShowHelp(Me.rdbSQLServer, CType(resources.GetObject("rdbSQLServer.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.rdbSQLServer, resources.GetString("rdbSQLServer.ToolTip"))
        Me.rdbSQLServer.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Image = My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btnAbbrechen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.btnAbbrechen, CType(resources.GetObject("btnAbbrechen.ShowHelp"), Boolean))
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'btnServerSuchen
        '
        Me.btnServerSuchen.BackColor = System.Drawing.Color.Transparent
        Me.btnServerSuchen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnServerSuchen.Image = My.Resources.Resources.btnServer48
        resources.ApplyResources(Me.btnServerSuchen, "btnServerSuchen")
        Me.btnServerSuchen.Name = "btnServerSuchen"
        Me.HelpProvider1.SetShowHelp(Me.btnServerSuchen, CType(resources.GetObject("btnServerSuchen.ShowHelp"), Boolean))
        Me.btnServerSuchen.UseVisualStyleBackColor = False
        '
        'PanEinstellungen
        '
        Me.PanEinstellungen.BackColor = System.Drawing.Color.Transparent
        Me.PanEinstellungen.Controls.Add(Me.rdbSQLCompact)
        Me.PanEinstellungen.Controls.Add(Me.lblInfoProvider)
        Me.PanEinstellungen.Controls.Add(Me.rdbAccess2007)
        Me.PanEinstellungen.Controls.Add(Me.Label1)
        Me.PanEinstellungen.Controls.Add(Me.rdbAccess97)
        Me.PanEinstellungen.Controls.Add(Me.btnOK)
        Me.PanEinstellungen.Controls.Add(Me.btnServerSuchen)
        Me.PanEinstellungen.Controls.Add(Me.btnAbbrechen)
        Me.PanEinstellungen.Controls.Add(Me.rdbSQLExpress)
        Me.PanEinstellungen.Controls.Add(Me.rdbSQLServer)
        Me.PanEinstellungen.Controls.Add(Me.panPfad)
        Me.PanEinstellungen.Controls.Add(Me.panServer)
        resources.ApplyResources(Me.PanEinstellungen, "PanEinstellungen")
        Me.PanEinstellungen.ForeColor = System.Drawing.Color.White
        Me.PanEinstellungen.Name = "PanEinstellungen"
        Me.HelpProvider1.SetShowHelp(Me.PanEinstellungen, CType(resources.GetObject("PanEinstellungen.ShowHelp"), Boolean))
        '
        'rdbSQLCompact
        '
        resources.ApplyResources(Me.rdbSQLCompact, "rdbSQLCompact")
        Me.rdbSQLCompact.Name = "rdbSQLCompact"
        Me.HelpProvider1.SetShowHelp(Me.rdbSQLCompact, CType(resources.GetObject("rdbSQLCompact.ShowHelp"), Boolean))
        Me.rdbSQLCompact.UseVisualStyleBackColor = True
        '
        'lblInfoProvider
        '
        Me.lblInfoProvider.BackColor = System.Drawing.Color.Yellow
        Me.lblInfoProvider.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.lblInfoProvider, "lblInfoProvider")
        Me.lblInfoProvider.Name = "lblInfoProvider"
        Me.HelpProvider1.SetShowHelp(Me.lblInfoProvider, CType(resources.GetObject("lblInfoProvider.ShowHelp"), Boolean))
        '
        'rdbAccess2007
        '
        resources.ApplyResources(Me.rdbAccess2007, "rdbAccess2007")
        Me.rdbAccess2007.Name = "rdbAccess2007"
        Me.HelpProvider1.SetShowHelp(Me.rdbAccess2007, CType(resources.GetObject("rdbAccess2007.ShowHelp"), Boolean))
        Me.rdbAccess2007.UseVisualStyleBackColor = True
        '
        'panPfad
        '
        Me.panPfad.Controls.Add(Me.txtDateiname)
        Me.panPfad.Controls.Add(Me.Label4)
        Me.panPfad.Controls.Add(Me.btnPfad)
        Me.panPfad.Controls.Add(Me.txtPfad)
        Me.panPfad.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.panPfad, "panPfad")
        Me.panPfad.Name = "panPfad"
        '
        'txtDateiname
        '
        Me.txtDateiname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDateiname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDateiname, "txtDateiname")
        Me.txtDateiname.ForeColor = System.Drawing.Color.Yellow
        Me.txtDateiname.Name = "txtDateiname"
        Me.HelpProvider1.SetShowHelp(Me.txtDateiname, CType(resources.GetObject("txtDateiname.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'btnPfad
        '
        Me.btnPfad.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnPfad, "btnPfad")
        Me.btnPfad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPfad.Name = "btnPfad"
        Me.HelpProvider1.SetShowHelp(Me.btnPfad, CType(resources.GetObject("btnPfad.ShowHelp"), Boolean))
        Me.btnPfad.UseVisualStyleBackColor = False
        '
        'txtPfad
        '
        Me.txtPfad.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPfad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPfad, "txtPfad")
        Me.txtPfad.ForeColor = System.Drawing.Color.Yellow
        Me.txtPfad.Name = "txtPfad"
        Me.HelpProvider1.SetShowHelp(Me.txtPfad, CType(resources.GetObject("txtPfad.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'panServer
        '
        Me.panServer.Controls.Add(Me.chkDatenbankIntegrierteSicherheit)
        Me.panServer.Controls.Add(Me.txtDatenbankServer)
        Me.panServer.Controls.Add(Me.Label2)
        Me.panServer.Controls.Add(Me.Label11)
        Me.panServer.Controls.Add(Me.txtDatenbankName)
        Me.panServer.Controls.Add(Me.txtDatenbankKennwort)
        Me.panServer.Controls.Add(Me.txtDatenbankAnwender)
        Me.panServer.Controls.Add(Me.Label16)
        Me.panServer.Controls.Add(Me.Label21)
        Me.panServer.Controls.Add(Me.Label20)
        resources.ApplyResources(Me.panServer, "panServer")
        Me.panServer.Name = "panServer"
        '
        'chkDatenbankIntegrierteSicherheit
        '
        resources.ApplyResources(Me.chkDatenbankIntegrierteSicherheit, "chkDatenbankIntegrierteSicherheit")
        Me.chkDatenbankIntegrierteSicherheit.Name = "chkDatenbankIntegrierteSicherheit"
        Me.chkDatenbankIntegrierteSicherheit.UseVisualStyleBackColor = True
        '
        'txtDatenbankServer
        '
        Me.txtDatenbankServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDatenbankServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDatenbankServer, "txtDatenbankServer")
        Me.txtDatenbankServer.ForeColor = System.Drawing.Color.Yellow
        Me.txtDatenbankServer.Name = "txtDatenbankServer"
        Me.HelpProvider1.SetShowHelp(Me.txtDatenbankServer, CType(resources.GetObject("txtDatenbankServer.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'txtDatenbankName
        '
        Me.txtDatenbankName.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDatenbankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDatenbankName, "txtDatenbankName")
        Me.txtDatenbankName.ForeColor = System.Drawing.Color.Yellow
        Me.txtDatenbankName.Name = "txtDatenbankName"
        Me.HelpProvider1.SetShowHelp(Me.txtDatenbankName, CType(resources.GetObject("txtDatenbankName.ShowHelp"), Boolean))
        '
        'txtDatenbankKennwort
        '
        Me.txtDatenbankKennwort.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDatenbankKennwort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDatenbankKennwort, "txtDatenbankKennwort")
        Me.txtDatenbankKennwort.ForeColor = System.Drawing.Color.Yellow
        Me.txtDatenbankKennwort.Name = "txtDatenbankKennwort"
        Me.HelpProvider1.SetShowHelp(Me.txtDatenbankKennwort, CType(resources.GetObject("txtDatenbankKennwort.ShowHelp"), Boolean))
        '
        'txtDatenbankAnwender
        '
        Me.txtDatenbankAnwender.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDatenbankAnwender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDatenbankAnwender, "txtDatenbankAnwender")
        Me.txtDatenbankAnwender.ForeColor = System.Drawing.Color.Yellow
        Me.txtDatenbankAnwender.Name = "txtDatenbankAnwender"
        Me.HelpProvider1.SetShowHelp(Me.txtDatenbankAnwender, CType(resources.GetObject("txtDatenbankAnwender.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Einstellungen_Datenbanken
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.PanEinstellungen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen_Datenbanken"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.PanEinstellungen.ResumeLayout(False)
        Me.PanEinstellungen.PerformLayout()
        Me.panPfad.ResumeLayout(False)
        Me.panPfad.PerformLayout()
        Me.panServer.ResumeLayout(False)
        Me.panServer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents rdbAccess97 As RadioButton
    Friend WithEvents rdbSQLExpress As RadioButton
    Friend WithEvents rdbSQLServer As RadioButton
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents btnServerSuchen As Button
    Friend WithEvents PanEinstellungen As Panel
    Friend WithEvents rdbAccess2007 As RadioButton
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txtDatenbankAnwender As TextBox
    Friend WithEvents txtDatenbankKennwort As TextBox
    Friend WithEvents txtDatenbankName As TextBox
    Friend WithEvents txtDatenbankServer As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents lblInfoProvider As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents rdbSQLCompact As RadioButton
    Friend WithEvents panServer As Panel
    Friend WithEvents panPfad As Panel
    Friend WithEvents txtPfad As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnPfad As Button
    Friend WithEvents txtDateiname As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents chkDatenbankIntegrierteSicherheit As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
