<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RentenSimulation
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
        Me.LbRentenSimulationen = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblDatum = New System.Windows.Forms.Label()
        Me.LblJahr = New System.Windows.Forms.Label()
        Me.TxtBezeichnung = New System.Windows.Forms.TextBox()
        Me.TxtEntgeltpunkte = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitelEinkommensspiegel = New System.Windows.Forms.Label()
        Me.PanSimulation = New System.Windows.Forms.Panel()
        Me.CbJahr = New System.Windows.Forms.ComboBox()
        Me.ChkRentenuebersicht = New System.Windows.Forms.CheckBox()
        Me.DtpBerechnung = New System.Windows.Forms.DateTimePicker()
        Me.CBZugangsfaktor = New System.Windows.Forms.ComboBox()
        Me.CBRentenfaktor = New System.Windows.Forms.ComboBox()
        Me.CBRentenwert = New System.Windows.Forms.ComboBox()
        Me.LblMonatlicheRentenhoehe = New System.Windows.Forms.Label()
        Me.PanSimulation.SuspendLayout()
        Me.SuspendLayout()
        '
        'LbRentenSimulationen
        '
        Me.LbRentenSimulationen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LbRentenSimulationen.BackColor = System.Drawing.Color.Black
        Me.LbRentenSimulationen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LbRentenSimulationen.FormattingEnabled = True
        Me.LbRentenSimulationen.ItemHeight = 20
        Me.LbRentenSimulationen.Location = New System.Drawing.Point(24, 69)
        Me.LbRentenSimulationen.Name = "LbRentenSimulationen"
        Me.LbRentenSimulationen.Size = New System.Drawing.Size(1313, 444)
        Me.LbRentenSimulationen.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(22, 554)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name der Simulation"
        '
        'LblDatum
        '
        Me.LblDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblDatum.AutoSize = True
        Me.LblDatum.ForeColor = System.Drawing.Color.White
        Me.LblDatum.Location = New System.Drawing.Point(866, 522)
        Me.LblDatum.Name = "LblDatum"
        Me.LblDatum.Size = New System.Drawing.Size(56, 20)
        Me.LblDatum.Text = "Datum"
        '
        'LblJahr
        '
        Me.LblJahr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblJahr.AutoSize = True
        Me.LblJahr.ForeColor = System.Drawing.Color.White
        Me.LblJahr.Location = New System.Drawing.Point(866, 587)
        Me.LblJahr.Name = "LblJahr"
        Me.LblJahr.Size = New System.Drawing.Size(171, 20)
        Me.LblJahr.Text = "Jahr des Rentenwerts"
        '
        'TxtBezeichnung
        '
        Me.TxtBezeichnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtBezeichnung.Location = New System.Drawing.Point(246, 548)
        Me.TxtBezeichnung.MaxLength = 250
        Me.TxtBezeichnung.Name = "TxtBezeichnung"
        Me.TxtBezeichnung.Size = New System.Drawing.Size(589, 26)
        Me.TxtBezeichnung.TabIndex = 2
        '
        'TxtEntgeltpunkte
        '
        Me.TxtEntgeltpunkte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtEntgeltpunkte.Location = New System.Drawing.Point(246, 605)
        Me.TxtEntgeltpunkte.Name = "TxtEntgeltpunkte"
        Me.TxtEntgeltpunkte.Size = New System.Drawing.Size(589, 26)
        Me.TxtEntgeltpunkte.TabIndex = 4
        Me.TxtEntgeltpunkte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(22, 611)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Entgeltpunkte"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(22, 651)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Zugangsfaktor"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(22, 683)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Rentenartfaktor"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(22, 715)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "aktueller Rentenwert"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(22, 747)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(179, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "monatliche Rentenhöhe"
        '
        'lblTitelEinkommensspiegel
        '
        Me.lblTitelEinkommensspiegel.AutoSize = True
        Me.lblTitelEinkommensspiegel.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.lblTitelEinkommensspiegel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.lblTitelEinkommensspiegel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitelEinkommensspiegel.Location = New System.Drawing.Point(15, 14)
        Me.lblTitelEinkommensspiegel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitelEinkommensspiegel.Name = "lblTitelEinkommensspiegel"
        Me.lblTitelEinkommensspiegel.Size = New System.Drawing.Size(359, 52)
        Me.lblTitelEinkommensspiegel.TabIndex = 107
        Me.lblTitelEinkommensspiegel.Text = "Rentensimulation"
        '
        'PanSimulation
        '
        Me.PanSimulation.BackColor = System.Drawing.Color.Transparent
        Me.PanSimulation.Controls.Add(Me.CbJahr)
        Me.PanSimulation.Controls.Add(Me.ChkRentenuebersicht)
        Me.PanSimulation.Controls.Add(Me.DtpBerechnung)
        Me.PanSimulation.Controls.Add(Me.CBZugangsfaktor)
        Me.PanSimulation.Controls.Add(Me.CBRentenfaktor)
        Me.PanSimulation.Controls.Add(Me.CBRentenwert)
        Me.PanSimulation.Controls.Add(Me.LblMonatlicheRentenhoehe)
        Me.PanSimulation.Controls.Add(Me.lblTitelEinkommensspiegel)
        Me.PanSimulation.Controls.Add(Me.LbRentenSimulationen)
        Me.PanSimulation.Controls.Add(Me.Label1)
        Me.PanSimulation.Controls.Add(Me.LblDatum)
        Me.PanSimulation.Controls.Add(Me.LblJahr)
        Me.PanSimulation.Controls.Add(Me.Label6)
        Me.PanSimulation.Controls.Add(Me.TxtBezeichnung)
        Me.PanSimulation.Controls.Add(Me.Label2)
        Me.PanSimulation.Controls.Add(Me.Label5)
        Me.PanSimulation.Controls.Add(Me.TxtEntgeltpunkte)
        Me.PanSimulation.Controls.Add(Me.Label3)
        Me.PanSimulation.Controls.Add(Me.Label4)
        Me.PanSimulation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanSimulation.Location = New System.Drawing.Point(0, 0)
        Me.PanSimulation.Name = "PanSimulation"
        Me.PanSimulation.Size = New System.Drawing.Size(1361, 784)
        Me.PanSimulation.TabIndex = 108
        '
        'CbJahr
        '
        Me.CbJahr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbJahr.FormattingEnabled = True
        Me.CbJahr.Location = New System.Drawing.Point(866, 611)
        Me.CbJahr.MaxLength = 4
        Me.CbJahr.Name = "CbJahr"
        Me.CbJahr.Size = New System.Drawing.Size(175, 28)
        Me.CbJahr.TabIndex = 114
        '
        'ChkRentenuebersicht
        '
        Me.ChkRentenuebersicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChkRentenuebersicht.AutoSize = True
        Me.ChkRentenuebersicht.ForeColor = System.Drawing.Color.White
        Me.ChkRentenuebersicht.Location = New System.Drawing.Point(1056, 550)
        Me.ChkRentenuebersicht.Name = "ChkRentenuebersicht"
        Me.ChkRentenuebersicht.Size = New System.Drawing.Size(257, 24)
        Me.ChkRentenuebersicht.TabIndex = 113
        Me.ChkRentenuebersicht.Text = "für Rentenübersicht verwenden"
        Me.ChkRentenuebersicht.UseVisualStyleBackColor = True
        '
        'DtpBerechnung
        '
        Me.DtpBerechnung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DtpBerechnung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpBerechnung.Location = New System.Drawing.Point(866, 546)
        Me.DtpBerechnung.Name = "DtpBerechnung"
        Me.DtpBerechnung.Size = New System.Drawing.Size(172, 26)
        Me.DtpBerechnung.TabIndex = 112
        '
        'CBZugangsfaktor
        '
        Me.CBZugangsfaktor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBZugangsfaktor.FormattingEnabled = True
        Me.CBZugangsfaktor.Location = New System.Drawing.Point(246, 645)
        Me.CBZugangsfaktor.Name = "CBZugangsfaktor"
        Me.CBZugangsfaktor.Size = New System.Drawing.Size(589, 28)
        Me.CBZugangsfaktor.TabIndex = 111
        '
        'CBRentenfaktor
        '
        Me.CBRentenfaktor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBRentenfaktor.FormattingEnabled = True
        Me.CBRentenfaktor.Location = New System.Drawing.Point(246, 678)
        Me.CBRentenfaktor.Name = "CBRentenfaktor"
        Me.CBRentenfaktor.Size = New System.Drawing.Size(589, 28)
        Me.CBRentenfaktor.TabIndex = 110
        '
        'CBRentenwert
        '
        Me.CBRentenwert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBRentenwert.FormattingEnabled = True
        Me.CBRentenwert.Location = New System.Drawing.Point(246, 712)
        Me.CBRentenwert.Name = "CBRentenwert"
        Me.CBRentenwert.Size = New System.Drawing.Size(589, 28)
        Me.CBRentenwert.TabIndex = 109
        '
        'LblMonatlicheRentenhoehe
        '
        Me.LblMonatlicheRentenhoehe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblMonatlicheRentenhoehe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblMonatlicheRentenhoehe.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblMonatlicheRentenhoehe.ForeColor = System.Drawing.Color.White
        Me.LblMonatlicheRentenhoehe.Location = New System.Drawing.Point(242, 747)
        Me.LblMonatlicheRentenhoehe.Name = "LblMonatlicheRentenhoehe"
        Me.LblMonatlicheRentenhoehe.Size = New System.Drawing.Size(593, 28)
        Me.LblMonatlicheRentenhoehe.TabIndex = 108
        Me.LblMonatlicheRentenhoehe.Text = "0,00"
        Me.LblMonatlicheRentenhoehe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RentenSimulation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1361, 784)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanSimulation)
        Me.Name = "RentenSimulation"
        Me.Text = "Rentensimulation"
        Me.PanSimulation.ResumeLayout(False)
        Me.PanSimulation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LbRentenSimulationen As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblDatum As System.Windows.Forms.Label
    Friend WithEvents LblJahr As System.Windows.Forms.Label
    Friend WithEvents TxtBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents TxtEntgeltpunkte As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTitelEinkommensspiegel As System.Windows.Forms.Label
    Friend WithEvents PanSimulation As System.Windows.Forms.Panel
    Friend WithEvents LblMonatlicheRentenhoehe As System.Windows.Forms.Label
    Friend WithEvents CBRentenwert As System.Windows.Forms.ComboBox
    Friend WithEvents CBRentenfaktor As System.Windows.Forms.ComboBox
    Friend WithEvents CBZugangsfaktor As System.Windows.Forms.ComboBox
    Friend WithEvents ChkRentenuebersicht As System.Windows.Forms.CheckBox
    Friend WithEvents DtpBerechnung As System.Windows.Forms.DateTimePicker
    Friend WithEvents CbJahr As System.Windows.Forms.ComboBox

End Class
