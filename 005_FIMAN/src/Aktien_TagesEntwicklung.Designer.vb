<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Aktien_TagesEntwicklung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_TagesEntwicklung))
        Me.lblGesellschaft = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAktie = New System.Windows.Forms.Label()
        Me.txtInfo = New System.Windows.Forms.Label()
        Me.txtHomepage = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.DTPicker4 = New System.Windows.Forms.DateTimePicker()
        Me.DTPicker3 = New System.Windows.Forms.DateTimePicker()
        Me.cboWaehrung = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LvKursliste = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'lblGesellschaft
        '
        Me.lblGesellschaft.AutoSize = True
        Me.lblGesellschaft.BackColor = System.Drawing.Color.Transparent
        Me.lblGesellschaft.ForeColor = System.Drawing.Color.White
        Me.lblGesellschaft.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGesellschaft.Location = New System.Drawing.Point(6, 15)
        Me.lblGesellschaft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGesellschaft.Name = "lblGesellschaft"
        Me.lblGesellschaft.Size = New System.Drawing.Size(98, 20)
        Me.lblGesellschaft.TabIndex = 89
        Me.lblGesellschaft.Text = "Gesellschaft"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(6, 94)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 20)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "Info"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(6, 154)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 91
        Me.Label6.Text = "Homepage"
        '
        'txtAktie
        '
        Me.txtAktie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAktie.BackColor = System.Drawing.Color.Transparent
        Me.txtAktie.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.txtAktie.ForeColor = System.Drawing.Color.Yellow
        Me.txtAktie.Location = New System.Drawing.Point(4, 40)
        Me.txtAktie.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtAktie.Name = "txtAktie"
        Me.txtAktie.Size = New System.Drawing.Size(398, 45)
        Me.txtAktie.TabIndex = 92
        '
        'txtInfo
        '
        Me.txtInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInfo.BackColor = System.Drawing.Color.Transparent
        Me.txtInfo.ForeColor = System.Drawing.Color.Yellow
        Me.txtInfo.Location = New System.Drawing.Point(4, 118)
        Me.txtInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(398, 31)
        Me.txtInfo.TabIndex = 93
        '
        'txtHomepage
        '
        Me.txtHomepage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHomepage.BackColor = System.Drawing.Color.Transparent
        Me.txtHomepage.ForeColor = System.Drawing.Color.Yellow
        Me.txtHomepage.Location = New System.Drawing.Point(4, 178)
        Me.txtHomepage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtHomepage.Name = "txtHomepage"
        Me.txtHomepage.Size = New System.Drawing.Size(399, 31)
        Me.txtHomepage.TabIndex = 94
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.DialogResult = System.Windows.Forms.DialogResult.None
        Me.Button10.Image = My.Resources.Resources._16refresh
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(366, 215)
        Me.Button10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(36, 38)
        Me.Button10.TabIndex = 99
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(198, 223)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 20)
        Me.Label65.TabIndex = 98
        Me.Label65.Text = "bis"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(6, 223)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(34, 20)
        Me.Label64.TabIndex = 97
        Me.Label64.Text = "von"
        '
        'DTPicker4
        '
        Me.DTPicker4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker4.Location = New System.Drawing.Point(234, 218)
        Me.DTPicker4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DTPicker4.Name = "DTPicker4"
        Me.DTPicker4.Size = New System.Drawing.Size(130, 26)
        Me.DTPicker4.TabIndex = 96
        '
        'DTPicker3
        '
        Me.DTPicker3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker3.Location = New System.Drawing.Point(54, 218)
        Me.DTPicker3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DTPicker3.Name = "DTPicker3"
        Me.DTPicker3.Size = New System.Drawing.Size(130, 26)
        Me.DTPicker3.TabIndex = 95
        '
        'cboWaehrung
        '
        Me.cboWaehrung.FormattingEnabled = True
        Me.cboWaehrung.Location = New System.Drawing.Point(234, 258)
        Me.cboWaehrung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboWaehrung.Name = "cboWaehrung"
        Me.cboWaehrung.Size = New System.Drawing.Size(130, 28)
        Me.cboWaehrung.TabIndex = 100
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(156, 262)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Währung"
        '
        'LvKursliste
        '
        Me.LvKursliste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvKursliste.BackColor = System.Drawing.Color.Black
        Me.LvKursliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LvKursliste.HideSelection = False
        Me.LvKursliste.Location = New System.Drawing.Point(4, 306)
        Me.LvKursliste.Name = "LvKursliste"
        Me.LvKursliste.Size = New System.Drawing.Size(398, 461)
        Me.LvKursliste.TabIndex = 102
        Me.LvKursliste.UseCompatibleStateImageBehavior = False
        Me.LvKursliste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Datum"
        Me.ColumnHeader2.Width = 75
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "bereinigter Kurs"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 144
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Differenz"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 128
        '
        'Aktien_TagesEntwicklung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(405, 768)
        Me.Controls.Add(Me.LvKursliste)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboWaehrung)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.DTPicker4)
        Me.Controls.Add(Me.DTPicker3)
        Me.Controls.Add(Me.lblGesellschaft)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAktie)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.txtHomepage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aktien_TagesEntwicklung"
        Me.Text = "Tages-Entwicklungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblGesellschaft As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAktie As System.Windows.Forms.Label
    Friend WithEvents txtInfo As System.Windows.Forms.Label
    Friend WithEvents txtHomepage As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents DTPicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboWaehrung As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents LvKursliste As ListView
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
End Class
