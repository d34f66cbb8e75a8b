<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_Kursliste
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Kursliste))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LbFavoritenKategorien = New System.Windows.Forms.ListBox()
        Me.CbInaktiveAusblenden = New System.Windows.Forms.CheckBox()
        Me.CbNullwerte = New System.Windows.Forms.CheckBox()
        Me.LbMarkt = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblMarkt = New System.Windows.Forms.Label()
        Me.LblFavoritenKategorien = New System.Windows.Forms.Label()
        Me.CbZeitraum = New System.Windows.Forms.ComboBox()
        Me.LvEntwicklungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'LbFavoritenKategorien
        '
        resources.ApplyResources(Me.LbFavoritenKategorien, "LbFavoritenKategorien")
        Me.LbFavoritenKategorien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbFavoritenKategorien.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbFavoritenKategorien.ForeColor = System.Drawing.Color.White
        Me.LbFavoritenKategorien.FormattingEnabled = True
        Me.LbFavoritenKategorien.Name = "LbFavoritenKategorien"
        Me.HelpProvider1.SetShowHelp(Me.LbFavoritenKategorien, CType(resources.GetObject("LbFavoritenKategorien.ShowHelp"), Boolean))
        '
        'CbInaktiveAusblenden
        '
        resources.ApplyResources(Me.CbInaktiveAusblenden, "CbInaktiveAusblenden")
        Me.CbInaktiveAusblenden.BackColor = System.Drawing.Color.Transparent
        Me.CbInaktiveAusblenden.Checked = True
        Me.CbInaktiveAusblenden.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbInaktiveAusblenden.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CbInaktiveAusblenden.Name = "CbInaktiveAusblenden"
        Me.HelpProvider1.SetShowHelp(Me.CbInaktiveAusblenden, CType(resources.GetObject("CbInaktiveAusblenden.ShowHelp"), Boolean))
        Me.CbInaktiveAusblenden.UseVisualStyleBackColor = False
        '
        'CbNullwerte
        '
        resources.ApplyResources(Me.CbNullwerte, "CbNullwerte")
        Me.CbNullwerte.BackColor = System.Drawing.Color.Transparent
        Me.CbNullwerte.Checked = True
        Me.CbNullwerte.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbNullwerte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CbNullwerte.Name = "CbNullwerte"
        Me.HelpProvider1.SetShowHelp(Me.CbNullwerte, CType(resources.GetObject("CbNullwerte.ShowHelp"), Boolean))
        Me.CbNullwerte.UseVisualStyleBackColor = False
        '
        'LbMarkt
        '
        resources.ApplyResources(Me.LbMarkt, "LbMarkt")
        Me.LbMarkt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbMarkt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbMarkt.ForeColor = System.Drawing.Color.White
        Me.LbMarkt.FormattingEnabled = True
        Me.LbMarkt.Name = "LbMarkt"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Name = "Label1"
        resources.ApplyResources(Me.LblMarkt, "LblMarkt")
        Me.LblMarkt.BackColor = System.Drawing.Color.Transparent
        Me.LblMarkt.Name = "LblMarkt"
        resources.ApplyResources(Me.LblFavoritenKategorien, "LblFavoritenKategorien")
        Me.LblFavoritenKategorien.BackColor = System.Drawing.Color.Transparent
        Me.LblFavoritenKategorien.Name = "LblFavoritenKategorien"
        '
        'CbZeitraum
        '
        Me.CbZeitraum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CbZeitraum, "CbZeitraum")
        Me.CbZeitraum.FormattingEnabled = True
        Me.CbZeitraum.Name = "CbZeitraum"
        '
        'LvEntwicklungen
        '
        resources.ApplyResources(Me.LvEntwicklungen, "LvEntwicklungen")
        Me.LvEntwicklungen.BackColor = System.Drawing.Color.Black
        Me.LvEntwicklungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.LvEntwicklungen.HideSelection = False
        Me.LvEntwicklungen.Name = "LvEntwicklungen"
        Me.LvEntwicklungen.UseCompatibleStateImageBehavior = False
        Me.LvEntwicklungen.View = System.Windows.Forms.View.Details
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
        'Aktien_Kursliste
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.LvEntwicklungen)
        Me.Controls.Add(Me.CbNullwerte)
        Me.Controls.Add(Me.CbInaktiveAusblenden)
        Me.Controls.Add(Me.LbFavoritenKategorien)
        Me.Controls.Add(Me.CbZeitraum)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblMarkt)
        Me.Controls.Add(Me.LblFavoritenKategorien)
        Me.Controls.Add(Me.LbMarkt)
        Me.Name = "Aktien_Kursliste"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents LbMarkt As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblMarkt As System.Windows.Forms.Label
    Friend WithEvents LblFavoritenKategorien As System.Windows.Forms.Label
    Friend WithEvents CbZeitraum As System.Windows.Forms.ComboBox
    Friend WithEvents LbFavoritenKategorien As System.Windows.Forms.ListBox
    Friend WithEvents CbInaktiveAusblenden As System.Windows.Forms.CheckBox
    Friend WithEvents CbNullwerte As System.Windows.Forms.CheckBox
    Friend WithEvents LvEntwicklungen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
End Class
