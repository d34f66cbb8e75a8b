<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Saldenliste_Anzeige
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang der Basisklasse und bereinigt die Komponentenliste.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Saldenliste_Anzeige))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuchenTextBox = New System.Windows.Forms.TextBox()
        Me.cboBuchungsJahre = New System.Windows.Forms.ComboBox()
        Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
        Me.btnKlasse9Metro = New System.Windows.Forms.Button()
        Me.btnKlasse5Metro = New System.Windows.Forms.Button()
        Me.btnKlasse8Metro = New System.Windows.Forms.Button()
        Me.btnKlasse6Metro = New System.Windows.Forms.Button()
        Me.btnKlasse7Metro = New System.Windows.Forms.Button()
        Me.btnKlasse1Metro = New System.Windows.Forms.Button()
        Me.btnKlasse2Metro = New System.Windows.Forms.Button()
        Me.btnKlasse3Metro = New System.Windows.Forms.Button()
        Me.btnKlasse4Metro = New System.Windows.Forms.Button()
        Me.btnKlasse0Metro = New System.Windows.Forms.Button()
        Me.TimerUpdate_Darstellung = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LvSaldenliste = New System.Windows.Forms.ListView()
        Me.ChNummer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChKurzbezeichnung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChSummeS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChSummeH = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChSaldoS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChSaldoH = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChBezeichnung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChKontosperre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cboDarstellungsform = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkKontenMitSaldo = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Yellow
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        resources.ApplyResources(Me.PrintPreviewDialog1, "PrintPreviewDialog1")
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.HelpProvider1.SetShowHelp(Me.PrintPreviewDialog1, CType(resources.GetObject("PrintPreviewDialog1.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'SuchenTextBox
        '
        resources.ApplyResources(Me.SuchenTextBox, "SuchenTextBox")
        Me.SuchenTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SuchenTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuchenTextBox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SuchenTextBox.Name = "SuchenTextBox"
        Me.HelpProvider1.SetShowHelp(Me.SuchenTextBox, CType(resources.GetObject("SuchenTextBox.ShowHelp"), Boolean))
        '
        'cboBuchungsJahre
        '
        Me.cboBuchungsJahre.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboBuchungsJahre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboBuchungsJahre, "cboBuchungsJahre")
        Me.cboBuchungsJahre.ForeColor = System.Drawing.Color.Yellow
        Me.cboBuchungsJahre.FormattingEnabled = True
        Me.cboBuchungsJahre.Name = "cboBuchungsJahre"
        Me.HelpProvider1.SetShowHelp(Me.cboBuchungsJahre, CType(resources.GetObject("cboBuchungsJahre.ShowHelp"), Boolean))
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
        'btnKlasse9Metro
        '
        resources.ApplyResources(Me.btnKlasse9Metro, "btnKlasse9Metro")
        Me.btnKlasse9Metro.Name = "btnKlasse9Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse9Metro, CType(resources.GetObject("btnKlasse9Metro.ShowHelp"), Boolean))
        Me.btnKlasse9Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse5Metro
        '
        resources.ApplyResources(Me.btnKlasse5Metro, "btnKlasse5Metro")
        Me.btnKlasse5Metro.Name = "btnKlasse5Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse5Metro, CType(resources.GetObject("btnKlasse5Metro.ShowHelp"), Boolean))
        Me.btnKlasse5Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse8Metro
        '
        resources.ApplyResources(Me.btnKlasse8Metro, "btnKlasse8Metro")
        Me.btnKlasse8Metro.Name = "btnKlasse8Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse8Metro, CType(resources.GetObject("btnKlasse8Metro.ShowHelp"), Boolean))
        Me.btnKlasse8Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse6Metro
        '
        resources.ApplyResources(Me.btnKlasse6Metro, "btnKlasse6Metro")
        Me.btnKlasse6Metro.Name = "btnKlasse6Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse6Metro, CType(resources.GetObject("btnKlasse6Metro.ShowHelp"), Boolean))
        Me.btnKlasse6Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse7Metro
        '
        resources.ApplyResources(Me.btnKlasse7Metro, "btnKlasse7Metro")
        Me.btnKlasse7Metro.Name = "btnKlasse7Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse7Metro, CType(resources.GetObject("btnKlasse7Metro.ShowHelp"), Boolean))
        Me.btnKlasse7Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse1Metro
        '
        resources.ApplyResources(Me.btnKlasse1Metro, "btnKlasse1Metro")
        Me.btnKlasse1Metro.Name = "btnKlasse1Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse1Metro, CType(resources.GetObject("btnKlasse1Metro.ShowHelp"), Boolean))
        Me.btnKlasse1Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse2Metro
        '
        resources.ApplyResources(Me.btnKlasse2Metro, "btnKlasse2Metro")
        Me.btnKlasse2Metro.Name = "btnKlasse2Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse2Metro, CType(resources.GetObject("btnKlasse2Metro.ShowHelp"), Boolean))
        Me.btnKlasse2Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse3Metro
        '
        resources.ApplyResources(Me.btnKlasse3Metro, "btnKlasse3Metro")
        Me.btnKlasse3Metro.Name = "btnKlasse3Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse3Metro, CType(resources.GetObject("btnKlasse3Metro.ShowHelp"), Boolean))
        Me.btnKlasse3Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse4Metro
        '
        resources.ApplyResources(Me.btnKlasse4Metro, "btnKlasse4Metro")
        Me.btnKlasse4Metro.Name = "btnKlasse4Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse4Metro, CType(resources.GetObject("btnKlasse4Metro.ShowHelp"), Boolean))
        Me.btnKlasse4Metro.UseVisualStyleBackColor = True
        '
        'btnKlasse0Metro
        '
        resources.ApplyResources(Me.btnKlasse0Metro, "btnKlasse0Metro")
        Me.btnKlasse0Metro.Name = "btnKlasse0Metro"
        Me.HelpProvider1.SetShowHelp(Me.btnKlasse0Metro, CType(resources.GetObject("btnKlasse0Metro.ShowHelp"), Boolean))
        Me.btnKlasse0Metro.UseVisualStyleBackColor = True
        '
        'TimerUpdate_Darstellung
        '
        Me.TimerUpdate_Darstellung.Interval = 60000
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.LvSaldenliste)
        Me.Panel2.Name = "Panel2"
        '
        'LvSaldenliste
        '
        resources.ApplyResources(Me.LvSaldenliste, "LvSaldenliste")
        Me.LvSaldenliste.BackColor = System.Drawing.Color.Black
        Me.LvSaldenliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChNummer, Me.ChKurzbezeichnung, Me.ChSummeS, Me.ChSummeH, Me.ChSaldoS, Me.ChSaldoH, Me.ChBezeichnung, Me.ChKontosperre})
        Me.LvSaldenliste.HideSelection = False
        Me.LvSaldenliste.Name = "LvSaldenliste"
        Me.LvSaldenliste.UseCompatibleStateImageBehavior = False
        Me.LvSaldenliste.View = System.Windows.Forms.View.Details
        '
        'ChNummer
        '
        resources.ApplyResources(Me.ChNummer, "ChNummer")
        '
        'ChKurzbezeichnung
        '
        resources.ApplyResources(Me.ChKurzbezeichnung, "ChKurzbezeichnung")
        '
        'ChSummeS
        '
        resources.ApplyResources(Me.ChSummeS, "ChSummeS")
        '
        'ChSummeH
        '
        resources.ApplyResources(Me.ChSummeH, "ChSummeH")
        '
        'ChSaldoS
        '
        resources.ApplyResources(Me.ChSaldoS, "ChSaldoS")
        '
        'ChSaldoH
        '
        resources.ApplyResources(Me.ChSaldoH, "ChSaldoH")
        '
        'ChBezeichnung
        '
        resources.ApplyResources(Me.ChBezeichnung, "ChBezeichnung")
        '
        'ChKontosperre
        '
        resources.ApplyResources(Me.ChKontosperre, "ChKontosperre")
        '
        'cboDarstellungsform
        '
        resources.ApplyResources(Me.cboDarstellungsform, "cboDarstellungsform")
        Me.cboDarstellungsform.BackColor = System.Drawing.Color.Black
        Me.cboDarstellungsform.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDarstellungsform.ForeColor = System.Drawing.Color.Yellow
        Me.cboDarstellungsform.FormattingEnabled = True
        Me.cboDarstellungsform.Name = "cboDarstellungsform"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'ChkKontenMitSaldo
        '
        resources.ApplyResources(Me.ChkKontenMitSaldo, "ChkKontenMitSaldo")
        Me.ChkKontenMitSaldo.Name = "ChkKontenMitSaldo"
        Me.ChkKontenMitSaldo.UseVisualStyleBackColor = True
        '
        'Saldenliste_Anzeige
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.ChkKontenMitSaldo)
        Me.Controls.Add(Me.btnKlasse9Metro)
        Me.Controls.Add(Me.btnKlasse5Metro)
        Me.Controls.Add(Me.btnKlasse8Metro)
        Me.Controls.Add(Me.btnKlasse6Metro)
        Me.Controls.Add(Me.btnKlasse7Metro)
        Me.Controls.Add(Me.btnKlasse1Metro)
        Me.Controls.Add(Me.btnKlasse2Metro)
        Me.Controls.Add(Me.btnKlasse3Metro)
        Me.Controls.Add(Me.btnKlasse4Metro)
        Me.Controls.Add(Me.btnKlasse0Metro)
        Me.Controls.Add(Me.cboDarstellungsform)
        Me.Controls.Add(Me.btnSuchenLoeschen)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cboBuchungsJahre)
        Me.Controls.Add(Me.SuchenTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Saldenliste_Anzeige"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TimerUpdate_Darstellung As System.Windows.Forms.Timer
    Friend WithEvents SuchenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cboBuchungsJahre As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSuchenLoeschen As System.Windows.Forms.Button
    Friend WithEvents cboDarstellungsform As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LvSaldenliste As System.Windows.Forms.ListView
    Friend WithEvents ChNummer As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChKurzbezeichnung As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChSummeS As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChSummeH As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChSaldoS As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChSaldoH As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChBezeichnung As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChKontosperre As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnKlasse9Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse5Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse8Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse6Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse7Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse1Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse2Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse3Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse4Metro As System.Windows.Forms.Button
    Friend WithEvents btnKlasse0Metro As System.Windows.Forms.Button
    Friend WithEvents ChkKontenMitSaldo As System.Windows.Forms.CheckBox
End Class
