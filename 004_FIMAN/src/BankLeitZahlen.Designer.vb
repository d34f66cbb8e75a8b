<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BankLeitZahlen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BankLeitZahlen))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblBLZ = New System.Windows.Forms.Label()
        Me.LblBank = New System.Windows.Forms.Label()
        Me.LvBankleitzahlen = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChRZ = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChHBCIDns = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChHBCIVersion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChHBCIUrl = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChLetzteAenderung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CHImportDatum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSuchen = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblBIC = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RtBankleitzahlen = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
        Me.RbUebernehmen = New System.Windows.Forms.RibbonButton()
        Me.RbAbbrechen = New System.Windows.Forms.RibbonButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'LblBLZ
        '
        resources.ApplyResources(Me.LblBLZ, "LblBLZ")
        Me.LblBLZ.Name = "LblBLZ"
        Me.HelpProvider1.SetShowHelp(Me.LblBLZ, CType(resources.GetObject("LblBLZ.ShowHelp"), Boolean))
        '
        'LblBank
        '
        resources.ApplyResources(Me.LblBank, "LblBank")
        Me.LblBank.Name = "LblBank"
        Me.HelpProvider1.SetShowHelp(Me.LblBank, CType(resources.GetObject("LblBank.ShowHelp"), Boolean))
        '
        'LvBankleitzahlen
        '
        resources.ApplyResources(Me.LvBankleitzahlen, "LvBankleitzahlen")
        Me.LvBankleitzahlen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ChRZ, Me.ChHBCIDns, Me.ChHBCIVersion, Me.ChHBCIUrl, Me.ChLetzteAenderung, Me.CHImportDatum})
        Me.LvBankleitzahlen.HideSelection = False
        Me.LvBankleitzahlen.Name = "LvBankleitzahlen"
        Me.HelpProvider1.SetShowHelp(Me.LvBankleitzahlen, CType(resources.GetObject("LvBankleitzahlen.ShowHelp"), Boolean))
        Me.LvBankleitzahlen.UseCompatibleStateImageBehavior = False
        Me.LvBankleitzahlen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ChRZ
        '
        resources.ApplyResources(Me.ChRZ, "ChRZ")
        '
        'ChHBCIDns
        '
        resources.ApplyResources(Me.ChHBCIDns, "ChHBCIDns")
        '
        'ChHBCIVersion
        '
        resources.ApplyResources(Me.ChHBCIVersion, "ChHBCIVersion")
        '
        'ChHBCIUrl
        '
        resources.ApplyResources(Me.ChHBCIUrl, "ChHBCIUrl")
        '
        'ChLetzteAenderung
        '
        resources.ApplyResources(Me.ChLetzteAenderung, "ChLetzteAenderung")
        '
        'CHImportDatum
        '
        resources.ApplyResources(Me.CHImportDatum, "CHImportDatum")
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Bankleitzahlen"
        '
        'txtSuchen
        '
        resources.ApplyResources(Me.txtSuchen, "txtSuchen")
        Me.txtSuchen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSuchen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuchen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSuchen.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtSuchen.Name = "txtSuchen"
        Me.HelpProvider1.SetShowHelp(Me.txtSuchen, CType(resources.GetObject("txtSuchen.ShowHelp"), Boolean))
        Me.txtSuchen.Tag = "Suchen"
        Me.ToolTip1.SetToolTip(Me.txtSuchen, resources.GetString("txtSuchen.ToolTip"))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnSuchenLoeschen)
        Me.Panel1.Controls.Add(Me.txtSuchen)
        Me.Panel1.Controls.Add(Me.LblBIC)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LblBLZ)
        Me.Panel1.Controls.Add(Me.LvBankleitzahlen)
        Me.Panel1.Controls.Add(Me.LblBank)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'LblBIC
        '
        resources.ApplyResources(Me.LblBIC, "LblBIC")
        Me.LblBIC.Name = "LblBIC"
        Me.HelpProvider1.SetShowHelp(Me.LblBIC, CType(resources.GetObject("LblBIC.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RtBankleitzahlen)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Silver
        '
        'RtBankleitzahlen
        '
        Me.RtBankleitzahlen.Panels.Add(Me.RibbonPanel1)
        resources.ApplyResources(Me.RtBankleitzahlen, "RtBankleitzahlen")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.RbUebernehmen)
        Me.RibbonPanel1.Items.Add(Me.RbAbbrechen)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'btnSuchenLoeschen
        '
        resources.ApplyResources(Me.btnSuchenLoeschen, "btnSuchenLoeschen")
        Me.btnSuchenLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnSuchenLoeschen.Image = My.Resources.Resources._16Undo
        Me.btnSuchenLoeschen.Name = "btnSuchenLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnSuchenLoeschen, CType(resources.GetObject("btnSuchenLoeschen.ShowHelp"), Boolean))
        Me.btnSuchenLoeschen.UseVisualStyleBackColor = False
        '
        'RbUebernehmen
        '
        Me.RbUebernehmen.Image = My.Resources.Resources.btnAendern48
        Me.RbUebernehmen.SmallImage = CType(resources.GetObject("RbUebernehmen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbUebernehmen, "RbUebernehmen")
        '
        'RbAbbrechen
        '
        Me.RbAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.RbAbbrechen.SmallImage = CType(resources.GetObject("RbAbbrechen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbAbbrechen, "RbAbbrechen")
        '
        'BankLeitZahlen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "BankLeitZahlen"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblBLZ As System.Windows.Forms.Label
    Friend WithEvents LblBank As System.Windows.Forms.Label
    Friend WithEvents LvBankleitzahlen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblBIC As System.Windows.Forms.Label
    Friend WithEvents txtSuchen As System.Windows.Forms.TextBox
    Friend WithEvents btnSuchenLoeschen As System.Windows.Forms.Button
    Friend WithEvents ChRZ As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChHBCIDns As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChHBCIVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChHBCIUrl As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChLetzteAenderung As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHImportDatum As System.Windows.Forms.ColumnHeader
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RtBankleitzahlen As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbUebernehmen As System.Windows.Forms.RibbonButton
    Friend WithEvents RbAbbrechen As System.Windows.Forms.RibbonButton
End Class
