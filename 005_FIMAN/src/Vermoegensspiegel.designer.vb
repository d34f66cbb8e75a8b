<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Vermoegensspiegel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Vermoegensspiegel))
        Me.Währung = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.LvKonten = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.TimerUpdate_Darstellung = New System.Windows.Forms.Timer(Me.components)
        Me.LvVermoegensspiegel = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanLaden = New System.Windows.Forms.Panel()
        Me.LbLadenauswahl = New System.Windows.Forms.ListBox()
        Me.LblLaden = New System.Windows.Forms.Label()
        Me.PanKonten = New System.Windows.Forms.Panel()
        Me.LblBerechnungsinfo = New System.Windows.Forms.Label()
        Me.PanLaden.SuspendLayout()
        Me.PanKonten.SuspendLayout()
        Me.SuspendLayout()
        '
        'Währung
        '
        Me.Währung.FormattingEnabled = True
        resources.ApplyResources(Me.Währung, "Währung")
        Me.Währung.Name = "Währung"
        Me.HelpProvider1.SetShowHelp(Me.Währung, CType(resources.GetObject("Währung.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'PrintPreviewDialog1
        '
        resources.ApplyResources(Me.PrintPreviewDialog1, "PrintPreviewDialog1")
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.HelpProvider1.SetShowHelp(Me.PrintPreviewDialog1, CType(resources.GetObject("PrintPreviewDialog1.ShowHelp"), Boolean))
        '
        'LvKonten
        '
        resources.ApplyResources(Me.LvKonten, "LvKonten")
        Me.LvKonten.BackColor = System.Drawing.Color.Black
        Me.LvKonten.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader11, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.LvKonten.HideSelection = False
        Me.LvKonten.Name = "LvKonten"
        Me.HelpProvider1.SetShowHelp(Me.LvKonten, CType(resources.GetObject("LvKonten.ShowHelp"), Boolean))
        Me.LvKonten.UseCompatibleStateImageBehavior = False
        Me.LvKonten.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'BtnOK
        '
        resources.ApplyResources(Me.BtnOK, "BtnOK")
        Me.BtnOK.BackColor = System.Drawing.Color.Transparent
        Me.BtnOK.Image = My.Resources.Resources.I_OK
        Me.BtnOK.Name = "BtnOK"
        Me.HelpProvider1.SetShowHelp(Me.BtnOK, CType(resources.GetObject("BtnOK.ShowHelp"), Boolean))
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'TimerUpdate_Darstellung
        '
        Me.TimerUpdate_Darstellung.Interval = 60000
        '
        'LvVermoegensspiegel
        '
        resources.ApplyResources(Me.LvVermoegensspiegel, "LvVermoegensspiegel")
        Me.LvVermoegensspiegel.BackColor = System.Drawing.Color.Black
        Me.LvVermoegensspiegel.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LvVermoegensspiegel.HideSelection = False
        Me.LvVermoegensspiegel.Name = "LvVermoegensspiegel"
        Me.LvVermoegensspiegel.UseCompatibleStateImageBehavior = False
        Me.LvVermoegensspiegel.View = System.Windows.Forms.View.Details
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
        'PanLaden
        '
        resources.ApplyResources(Me.PanLaden, "PanLaden")
        Me.PanLaden.Controls.Add(Me.LbLadenauswahl)
        Me.PanLaden.Controls.Add(Me.LblLaden)
        Me.PanLaden.Name = "PanLaden"
        '
        'LbLadenauswahl
        '
        resources.ApplyResources(Me.LbLadenauswahl, "LbLadenauswahl")
        Me.LbLadenauswahl.FormattingEnabled = True
        Me.LbLadenauswahl.Name = "LbLadenauswahl"
        '
        'LblLaden
        '
        resources.ApplyResources(Me.LblLaden, "LblLaden")
        Me.LblLaden.Name = "LblLaden"
        '
        'PanKonten
        '
        resources.ApplyResources(Me.PanKonten, "PanKonten")
        Me.PanKonten.Controls.Add(Me.BtnOK)
        Me.PanKonten.Controls.Add(Me.LvKonten)
        Me.PanKonten.Name = "PanKonten"
        '
        'LblBerechnungsinfo
        '
        resources.ApplyResources(Me.LblBerechnungsinfo, "LblBerechnungsinfo")
        Me.LblBerechnungsinfo.Name = "LblBerechnungsinfo"
        '
        'Vermoegensspiegel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.LblBerechnungsinfo)
        Me.Controls.Add(Me.Währung)
        Me.Controls.Add(Me.PanLaden)
        Me.Controls.Add(Me.PanKonten)
        Me.Controls.Add(Me.LvVermoegensspiegel)
        Me.Name = "Vermoegensspiegel"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanLaden.ResumeLayout(False)
        Me.PanLaden.PerformLayout()
        Me.PanKonten.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Währung As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TimerUpdate_Darstellung As System.Windows.Forms.Timer
    Friend WithEvents LvVermoegensspiegel As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanLaden As System.Windows.Forms.Panel
    Friend WithEvents LbLadenauswahl As System.Windows.Forms.ListBox
    Friend WithEvents LblLaden As System.Windows.Forms.Label
    Friend WithEvents PanKonten As System.Windows.Forms.Panel
    Friend WithEvents LvKonten As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblBerechnungsinfo As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class
