<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wiki
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wiki))
    Me.PanWiki = New System.Windows.Forms.Panel()
    Me.BtnL = New System.Windows.Forms.Button()
    Me.BtnK = New System.Windows.Forms.Button()
    Me.BtnH2 = New System.Windows.Forms.Button()
    Me.BtnB = New System.Windows.Forms.Button()
    Me.BtnH1 = New System.Windows.Forms.Button()
    Me.BtnEdit = New System.Windows.Forms.Button()
    Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
    Me.LvWiki = New System.Windows.Forms.ListView()
    Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.cboKategorien = New System.Windows.Forms.ComboBox()
    Me.btnLink = New System.Windows.Forms.Button()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.TxtQuelle = New System.Windows.Forms.TextBox()
    Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
    Me.txtSuchen = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.LblInfo = New System.Windows.Forms.Label()
    Me.LblQuelle = New System.Windows.Forms.Label()
    Me.LblKategorie = New System.Windows.Forms.Label()
    Me.dtpDatum = New System.Windows.Forms.DateTimePicker()
    Me.TxtKategorie = New System.Windows.Forms.TextBox()
    Me.TxtBezeichnung = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.WbAnsicht = New System.Windows.Forms.WebBrowser()
    Me.RtbInfo = New System.Windows.Forms.RichTextBox()
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.BtnU = New System.Windows.Forms.Button()
    Me.PanWiki.SuspendLayout()
    Me.SuspendLayout()
    '
    'PanWiki
    '
    resources.ApplyResources(Me.PanWiki, "PanWiki")
    Me.PanWiki.BackColor = System.Drawing.Color.Transparent
    Me.PanWiki.Controls.Add(Me.BtnU)
    Me.PanWiki.Controls.Add(Me.BtnL)
    Me.PanWiki.Controls.Add(Me.BtnK)
    Me.PanWiki.Controls.Add(Me.BtnH2)
    Me.PanWiki.Controls.Add(Me.BtnB)
    Me.PanWiki.Controls.Add(Me.BtnH1)
    Me.PanWiki.Controls.Add(Me.BtnEdit)
    Me.PanWiki.Controls.Add(Me.WebBrowser1)
    Me.PanWiki.Controls.Add(Me.LvWiki)
    Me.PanWiki.Controls.Add(Me.cboKategorien)
    Me.PanWiki.Controls.Add(Me.btnLink)
    Me.PanWiki.Controls.Add(Me.Label6)
    Me.PanWiki.Controls.Add(Me.TxtQuelle)
    Me.PanWiki.Controls.Add(Me.btnSuchenLoeschen)
    Me.PanWiki.Controls.Add(Me.txtSuchen)
    Me.PanWiki.Controls.Add(Me.Label1)
    Me.PanWiki.Controls.Add(Me.Label2)
    Me.PanWiki.Controls.Add(Me.LblInfo)
    Me.PanWiki.Controls.Add(Me.LblQuelle)
    Me.PanWiki.Controls.Add(Me.LblKategorie)
    Me.PanWiki.Controls.Add(Me.dtpDatum)
    Me.PanWiki.Controls.Add(Me.TxtKategorie)
    Me.PanWiki.Controls.Add(Me.TxtBezeichnung)
    Me.PanWiki.Controls.Add(Me.Label3)
    Me.PanWiki.Controls.Add(Me.WbAnsicht)
    Me.PanWiki.Controls.Add(Me.RtbInfo)
    Me.PanWiki.Name = "PanWiki"
    '
    'BtnL
    '
    resources.ApplyResources(Me.BtnL, "BtnL")
    Me.BtnL.BackColor = System.Drawing.Color.Transparent
    Me.BtnL.DialogResult = System.Windows.Forms.DialogResult.None
    Me.BtnL.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.BtnL.Name = "BtnL"
    Me.HelpProvider1.SetShowHelp(Me.BtnL, CType(resources.GetObject("BtnL.ShowHelp"), Boolean))
    Me.ToolTip1.SetToolTip(Me.BtnL, resources.GetString("BtnL.ToolTip"))
    '
    'BtnK
    '
    resources.ApplyResources(Me.BtnK, "BtnK")
    Me.BtnK.BackColor = System.Drawing.Color.Transparent
    Me.BtnK.DialogResult = System.Windows.Forms.DialogResult.None
    Me.BtnK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.BtnK.Name = "BtnK"
    Me.HelpProvider1.SetShowHelp(Me.BtnK, CType(resources.GetObject("BtnK.ShowHelp"), Boolean))
    Me.ToolTip1.SetToolTip(Me.BtnK, resources.GetString("BtnK.ToolTip"))
    '
    'BtnH2
    '
    resources.ApplyResources(Me.BtnH2, "BtnH2")
    Me.BtnH2.BackColor = System.Drawing.Color.Transparent
    Me.BtnH2.DialogResult = System.Windows.Forms.DialogResult.None
    Me.BtnH2.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.BtnH2.Name = "BtnH2"
    Me.HelpProvider1.SetShowHelp(Me.BtnH2, CType(resources.GetObject("BtnH2.ShowHelp"), Boolean))
    Me.ToolTip1.SetToolTip(Me.BtnH2, resources.GetString("BtnH2.ToolTip"))
    '
    'BtnB
    '
    resources.ApplyResources(Me.BtnB, "BtnB")
    Me.BtnB.BackColor = System.Drawing.Color.Transparent
    Me.BtnB.DialogResult = System.Windows.Forms.DialogResult.None
    Me.BtnB.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.BtnB.Name = "BtnB"
    Me.HelpProvider1.SetShowHelp(Me.BtnB, CType(resources.GetObject("BtnB.ShowHelp"), Boolean))
    Me.ToolTip1.SetToolTip(Me.BtnB, resources.GetString("BtnB.ToolTip"))
    '
    'BtnH1
    '
    resources.ApplyResources(Me.BtnH1, "BtnH1")
    Me.BtnH1.BackColor = System.Drawing.Color.Transparent
    Me.BtnH1.DialogResult = System.Windows.Forms.DialogResult.None
    Me.BtnH1.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.BtnH1.Name = "BtnH1"
    Me.HelpProvider1.SetShowHelp(Me.BtnH1, CType(resources.GetObject("BtnH1.ShowHelp"), Boolean))
    Me.ToolTip1.SetToolTip(Me.BtnH1, resources.GetString("BtnH1.ToolTip"))
    '
    'BtnEdit
    '
    Me.BtnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.BtnEdit.DialogResult = System.Windows.Forms.DialogResult.None
    Me.BtnEdit.Image = My.Resources.Resources.iaOrdering
    resources.ApplyResources(Me.BtnEdit, "BtnEdit")
    Me.BtnEdit.Name = "BtnEdit"
    Me.HelpProvider1.SetShowHelp(Me.BtnEdit, CType(resources.GetObject("BtnEdit.ShowHelp"), Boolean))
    '
    'WebBrowser1
    '
    resources.ApplyResources(Me.WebBrowser1, "WebBrowser1")
    Me.WebBrowser1.Name = "WebBrowser1"
    '
    'LvWiki
    '
    resources.ApplyResources(Me.LvWiki, "LvWiki")
    Me.LvWiki.BackColor = System.Drawing.Color.Black
    Me.LvWiki.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
    Me.LvWiki.HideSelection = False
    Me.LvWiki.Name = "LvWiki"
    Me.LvWiki.UseCompatibleStateImageBehavior = False
    Me.LvWiki.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader2
    '
    resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
    '
    'cboKategorien
    '
    resources.ApplyResources(Me.cboKategorien, "cboKategorien")
    Me.cboKategorien.FormattingEnabled = True
    Me.cboKategorien.Name = "cboKategorien"
    '
    'btnLink
    '
    resources.ApplyResources(Me.btnLink, "btnLink")
    Me.btnLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.btnLink.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnLink.Image = My.Resources.Resources._16web_link
    Me.btnLink.Name = "btnLink"
    '
    'Label6
    '
    resources.ApplyResources(Me.Label6, "Label6")
    Me.Label6.BackColor = System.Drawing.Color.Transparent
    Me.Label6.ForeColor = System.Drawing.Color.White
    Me.Label6.Name = "Label6"
    '
    'TxtQuelle
    '
    resources.ApplyResources(Me.TxtQuelle, "TxtQuelle")
    Me.TxtQuelle.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
    Me.TxtQuelle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtQuelle.ForeColor = System.Drawing.Color.Yellow
    Me.TxtQuelle.Name = "TxtQuelle"
    '
    'btnSuchenLoeschen
    '
    resources.ApplyResources(Me.btnSuchenLoeschen, "btnSuchenLoeschen")
    Me.btnSuchenLoeschen.BackColor = System.Drawing.Color.Transparent
    Me.btnSuchenLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnSuchenLoeschen.Image = My.Resources.Resources._16Undo
    Me.btnSuchenLoeschen.Name = "btnSuchenLoeschen"
    '
    'txtSuchen
    '
    resources.ApplyResources(Me.txtSuchen, "txtSuchen")
    Me.txtSuchen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.txtSuchen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSuchen.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtSuchen.ForeColor = System.Drawing.SystemColors.GrayText
    Me.txtSuchen.Name = "txtSuchen"
    Me.txtSuchen.Tag = "Suchen"
    '
    'Label1
    '
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.ForeColor = System.Drawing.Color.White
    Me.Label1.Name = "Label1"
    '
    'Label2
    '
    resources.ApplyResources(Me.Label2, "Label2")
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.ForeColor = System.Drawing.Color.White
    Me.Label2.Name = "Label2"
    '
    'LblInfo
    '
    resources.ApplyResources(Me.LblInfo, "LblInfo")
    Me.LblInfo.BackColor = System.Drawing.Color.Transparent
    Me.LblInfo.ForeColor = System.Drawing.Color.White
    Me.LblInfo.Name = "LblInfo"
    '
    'LblQuelle
    '
    resources.ApplyResources(Me.LblQuelle, "LblQuelle")
    Me.LblQuelle.BackColor = System.Drawing.Color.Transparent
    Me.LblQuelle.ForeColor = System.Drawing.Color.White
    Me.LblQuelle.Name = "LblQuelle"
    '
    'LblKategorie
    '
    resources.ApplyResources(Me.LblKategorie, "LblKategorie")
    Me.LblKategorie.BackColor = System.Drawing.Color.Transparent
    Me.LblKategorie.ForeColor = System.Drawing.Color.White
    Me.LblKategorie.Name = "LblKategorie"
    '
    'dtpDatum
    '
    resources.ApplyResources(Me.dtpDatum, "dtpDatum")
    Me.dtpDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtpDatum.Name = "dtpDatum"
    '
    'TxtKategorie
    '
    resources.ApplyResources(Me.TxtKategorie, "TxtKategorie")
    Me.TxtKategorie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
    Me.TxtKategorie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtKategorie.ForeColor = System.Drawing.Color.Yellow
    Me.TxtKategorie.Name = "TxtKategorie"
    '
    'TxtBezeichnung
    '
    resources.ApplyResources(Me.TxtBezeichnung, "TxtBezeichnung")
    Me.TxtBezeichnung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
    Me.TxtBezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtBezeichnung.ForeColor = System.Drawing.Color.Yellow
    Me.TxtBezeichnung.Name = "TxtBezeichnung"
    '
    'Label3
    '
    resources.ApplyResources(Me.Label3, "Label3")
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.ForeColor = System.Drawing.Color.White
    Me.Label3.Name = "Label3"
    '
    'WbAnsicht
    '
    resources.ApplyResources(Me.WbAnsicht, "WbAnsicht")
    Me.WbAnsicht.Name = "WbAnsicht"
    '
    'RtbInfo
    '
    resources.ApplyResources(Me.RtbInfo, "RtbInfo")
    Me.RtbInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
    Me.RtbInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.RtbInfo.ForeColor = System.Drawing.Color.Yellow
    Me.RtbInfo.Name = "RtbInfo"
    '
    'BtnU
    '
    resources.ApplyResources(Me.BtnU, "BtnU")
    Me.BtnU.BackColor = System.Drawing.Color.Transparent
    Me.BtnU.DialogResult = System.Windows.Forms.DialogResult.None
    Me.BtnU.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.BtnU.Name = "BtnU"
    Me.HelpProvider1.SetShowHelp(Me.BtnU, CType(resources.GetObject("BtnU.ShowHelp"), Boolean))
    Me.ToolTip1.SetToolTip(Me.BtnU, resources.GetString("BtnU.ToolTip"))
    '
    'Wiki
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
    Me.ControlBox = False
    Me.Controls.Add(Me.PanWiki)
    Me.Name = "Wiki"
    Me.PanWiki.ResumeLayout(False)
    Me.PanWiki.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents PanWiki As System.Windows.Forms.Panel
  Friend WithEvents LvWiki As System.Windows.Forms.ListView
  Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
  Friend WithEvents cboKategorien As System.Windows.Forms.ComboBox
  Friend WithEvents btnLink As System.Windows.Forms.Button
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents TxtQuelle As System.Windows.Forms.TextBox
  Friend WithEvents btnSuchenLoeschen As System.Windows.Forms.Button
  Friend WithEvents txtSuchen As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents LblInfo As System.Windows.Forms.Label
  Friend WithEvents LblQuelle As System.Windows.Forms.Label
  Friend WithEvents LblKategorie As System.Windows.Forms.Label
  Friend WithEvents dtpDatum As System.Windows.Forms.DateTimePicker
  Friend WithEvents TxtKategorie As System.Windows.Forms.TextBox
  Friend WithEvents TxtBezeichnung As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents RtbInfo As System.Windows.Forms.RichTextBox
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
  Friend WithEvents BtnEdit As System.Windows.Forms.Button
  Friend WithEvents WbAnsicht As System.Windows.Forms.WebBrowser
  Friend WithEvents BtnK As System.Windows.Forms.Button
  Friend WithEvents BtnH2 As System.Windows.Forms.Button
  Friend WithEvents BtnB As System.Windows.Forms.Button
  Friend WithEvents BtnH1 As System.Windows.Forms.Button
  Friend WithEvents BtnL As System.Windows.Forms.Button
  Friend WithEvents BtnU As System.Windows.Forms.Button
End Class
