<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RentenUebersicht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentenUebersicht))
        Me.Picture11 = New System.Windows.Forms.Panel()
        Me.LvRentenUebersicht = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblTitelEinkommensspiegel = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Picture11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture11
        '
        Me.Picture11.BackColor = System.Drawing.Color.Transparent
        Me.Picture11.Controls.Add(Me.LvRentenUebersicht)
        Me.Picture11.Controls.Add(Me.lblTitelEinkommensspiegel)
        Me.Picture11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Picture11.ForeColor = System.Drawing.Color.White
        Me.Picture11.Location = New System.Drawing.Point(0, 0)
        Me.Picture11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Picture11.Name = "Picture11"
        Me.Picture11.Size = New System.Drawing.Size(1298, 820)
        Me.Picture11.TabIndex = 24
        '
        'LvRentenUebersicht
        '
        Me.LvRentenUebersicht.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvRentenUebersicht.BackColor = System.Drawing.Color.Black
        Me.LvRentenUebersicht.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.LvRentenUebersicht.HideSelection = False
        Me.LvRentenUebersicht.Location = New System.Drawing.Point(3, 74)
        Me.LvRentenUebersicht.Name = "LvRentenUebersicht"
        Me.LvRentenUebersicht.Size = New System.Drawing.Size(1292, 742)
        Me.LvRentenUebersicht.TabIndex = 111
        Me.LvRentenUebersicht.UseCompatibleStateImageBehavior = False
        Me.LvRentenUebersicht.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Kategorie / Vertrag"
        Me.ColumnHeader1.Width = 304
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Gesellschaft"
        Me.ColumnHeader2.Width = 259
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Beginn"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 105
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Ablauf"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 120
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Vertragssumme"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 129
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "mtl. Beitrag"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 156
        '
        'lblTitelEinkommensspiegel
        '
        Me.lblTitelEinkommensspiegel.AutoSize = True
        Me.lblTitelEinkommensspiegel.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.lblTitelEinkommensspiegel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.lblTitelEinkommensspiegel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitelEinkommensspiegel.Location = New System.Drawing.Point(4, 5)
        Me.lblTitelEinkommensspiegel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitelEinkommensspiegel.Name = "lblTitelEinkommensspiegel"
        Me.lblTitelEinkommensspiegel.Size = New System.Drawing.Size(339, 52)
        Me.lblTitelEinkommensspiegel.TabIndex = 106
        Me.lblTitelEinkommensspiegel.Text = "Rentenübersicht"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "16cfolder.ico")
        '
        'RentenUebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1298, 820)
        Me.ControlBox = False
        Me.Controls.Add(Me.Picture11)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RentenUebersicht"
        Me.Text = "Rentenübersicht"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Picture11.ResumeLayout(False)
        Me.Picture11.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Picture11 As Panel
    Friend WithEvents lblTitelEinkommensspiegel As Label
    Friend WithEvents LvRentenUebersicht As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ImageList1 As ImageList
End Class
