<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Logging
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Logging))
        Me.Picture11 = New System.Windows.Forms.Panel()
        Me.TxtVersion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtPC = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LvLogging = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
        Me.txtSuchen = New System.Windows.Forms.TextBox()
        Me.dtpDatum = New System.Windows.Forms.DateTimePicker()
        Me.LblDatum = New System.Windows.Forms.Label()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.lblTitelLogging = New System.Windows.Forms.Label()
        Me.txtModul = New System.Windows.Forms.TextBox()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Picture11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture11
        '
        Me.Picture11.BackColor = System.Drawing.Color.Transparent
        Me.Picture11.Controls.Add(Me.TxtVersion)
        Me.Picture11.Controls.Add(Me.Label2)
        Me.Picture11.Controls.Add(Me.TxtPC)
        Me.Picture11.Controls.Add(Me.Label1)
        Me.Picture11.Controls.Add(Me.LvLogging)
        Me.Picture11.Controls.Add(Me.btnSuchenLoeschen)
        Me.Picture11.Controls.Add(Me.txtSuchen)
        Me.Picture11.Controls.Add(Me.dtpDatum)
        Me.Picture11.Controls.Add(Me.LblDatum)
        Me.Picture11.Controls.Add(Me.txtDatum)
        Me.Picture11.Controls.Add(Me.lblTitelLogging)
        Me.Picture11.Controls.Add(Me.txtModul)
        Me.Picture11.Controls.Add(Me.txtText)
        Me.Picture11.Controls.Add(Me.Label111)
        Me.Picture11.Controls.Add(Me.Label110)
        Me.Picture11.Controls.Add(Me.Label109)
        Me.Picture11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Picture11.ForeColor = System.Drawing.Color.White
        Me.Picture11.Location = New System.Drawing.Point(0, 0)
        Me.Picture11.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Picture11.Name = "Picture11"
        Me.Picture11.Size = New System.Drawing.Size(1354, 640)
        Me.Picture11.TabIndex = 24
        '
        'TxtVersion
        '
        Me.TxtVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVersion.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVersion.Location = New System.Drawing.Point(692, 600)
        Me.TxtVersion.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtVersion.MaxLength = 30
        Me.TxtVersion.Name = "TxtVersion"
        Me.TxtVersion.Size = New System.Drawing.Size(230, 26)
        Me.TxtVersion.TabIndex = 121
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(620, 600)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 20)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "Version"
        '
        'TxtPC
        '
        Me.TxtPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtPC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPC.ForeColor = System.Drawing.Color.Yellow
        Me.TxtPC.Location = New System.Drawing.Point(692, 551)
        Me.TxtPC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtPC.MaxLength = 30
        Me.TxtPC.Name = "TxtPC"
        Me.TxtPC.Size = New System.Drawing.Size(230, 26)
        Me.TxtPC.TabIndex = 119
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(654, 551)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 20)
        Me.Label1.TabIndex = 118
        Me.Label1.Text = "PC"
        '
        'LvLogging
        '
        Me.LvLogging.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvLogging.BackColor = System.Drawing.Color.Black
        Me.LvLogging.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LvLogging.HideSelection = False
        Me.LvLogging.Location = New System.Drawing.Point(3, 125)
        Me.LvLogging.Name = "LvLogging"
        Me.LvLogging.Size = New System.Drawing.Size(1347, 276)
        Me.LvLogging.TabIndex = 117
        Me.LvLogging.UseCompatibleStateImageBehavior = False
        Me.LvLogging.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Datum"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Modul"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Meldung"
        Me.ColumnHeader3.Width = 250
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "PC"
        Me.ColumnHeader4.Width = 150
        '
        'btnSuchenLoeschen
        '
        Me.btnSuchenLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchenLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnSuchenLoeschen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuchenLoeschen.Image = My.Resources.Resources._16Undo
        Me.btnSuchenLoeschen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSuchenLoeschen.Location = New System.Drawing.Point(1312, 75)
        Me.btnSuchenLoeschen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSuchenLoeschen.Name = "btnSuchenLoeschen"
        Me.btnSuchenLoeschen.Size = New System.Drawing.Size(38, 33)
        Me.btnSuchenLoeschen.TabIndex = 116
        Me.btnSuchenLoeschen.UseVisualStyleBackColor = False
        '
        'txtSuchen
        '
        Me.txtSuchen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuchen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSuchen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuchen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.txtSuchen.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtSuchen.Location = New System.Drawing.Point(4, 75)
        Me.txtSuchen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtSuchen.Name = "txtSuchen"
        Me.txtSuchen.Size = New System.Drawing.Size(1306, 33)
        Me.txtSuchen.TabIndex = 114
        Me.txtSuchen.Tag = "Suchen"
        '
        'dtpDatum
        '
        Me.dtpDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatum.Location = New System.Drawing.Point(1148, 16)
        Me.dtpDatum.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtpDatum.Name = "dtpDatum"
        Me.dtpDatum.Size = New System.Drawing.Size(202, 39)
        Me.dtpDatum.TabIndex = 112
        '
        'LblDatum
        '
        Me.LblDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDatum.AutoSize = True
        Me.LblDatum.Location = New System.Drawing.Point(1060, 25)
        Me.LblDatum.Name = "LblDatum"
        Me.LblDatum.Size = New System.Drawing.Size(80, 20)
        Me.LblDatum.Text = "Logs vom"
        '
        'txtDatum
        '
        Me.txtDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDatum.ForeColor = System.Drawing.Color.Yellow
        Me.txtDatum.Location = New System.Drawing.Point(85, 548)
        Me.txtDatum.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtDatum.MaxLength = 30
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.Size = New System.Drawing.Size(364, 26)
        Me.txtDatum.TabIndex = 111
        '
        'lblTitelLogging
        '
        Me.lblTitelLogging.AutoSize = True
        Me.lblTitelLogging.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.lblTitelLogging.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.lblTitelLogging.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitelLogging.Location = New System.Drawing.Point(4, 5)
        Me.lblTitelLogging.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitelLogging.Name = "lblTitelLogging"
        Me.lblTitelLogging.Size = New System.Drawing.Size(176, 52)
        Me.lblTitelLogging.TabIndex = 106
        Me.lblTitelLogging.Text = "Logging"
        '
        'txtModul
        '
        Me.txtModul.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtModul.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtModul.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModul.ForeColor = System.Drawing.Color.Yellow
        Me.txtModul.Location = New System.Drawing.Point(85, 409)
        Me.txtModul.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtModul.MaxLength = 30
        Me.txtModul.Name = "txtModul"
        Me.txtModul.Size = New System.Drawing.Size(837, 26)
        Me.txtModul.TabIndex = 2
        '
        'txtText
        '
        Me.txtText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtText.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtText.ForeColor = System.Drawing.Color.Yellow
        Me.txtText.Location = New System.Drawing.Point(85, 455)
        Me.txtText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtText.MaxLength = 30
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(837, 83)
        Me.txtText.TabIndex = 3
        '
        'Label111
        '
        Me.Label111.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label111.AutoSize = True
        Me.Label111.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label111.Location = New System.Drawing.Point(5, 551)
        Me.Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(57, 20)
        Me.Label111.TabIndex = 40
        Me.Label111.Text = "Datum"
        '
        'Label110
        '
        Me.Label110.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label110.AutoSize = True
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(5, 458)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(39, 20)
        Me.Label110.TabIndex = 39
        Me.Label110.Text = "Meldung"
        '
        'Label109
        '
        Me.Label109.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label109.AutoSize = True
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(5, 412)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(52, 20)
        Me.Label109.TabIndex = 38
        Me.Label109.Text = "Modul"
        '
        'Logging
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1354, 640)
        Me.ControlBox = False
        Me.Controls.Add(Me.Picture11)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Logging"
        Me.Text = "Logging"
        Me.Picture11.ResumeLayout(False)
        Me.Picture11.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Picture11 As System.Windows.Forms.Panel
    Friend WithEvents lblTitelLogging As System.Windows.Forms.Label
    Friend WithEvents txtModul As System.Windows.Forms.TextBox
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtDatum As System.Windows.Forms.TextBox
    Friend WithEvents dtpDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDatum As System.Windows.Forms.Label
    Friend WithEvents btnSuchenLoeschen As System.Windows.Forms.Button
    Friend WithEvents txtSuchen As System.Windows.Forms.TextBox
    Friend WithEvents LvLogging As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TxtPC As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtVersion As TextBox
    Friend WithEvents Label2 As Label
End Class
