<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WDBRatenzahlungen
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.picRatenzahlungen = New System.Windows.Forms.Panel()
        Me.cboWaehrungRatenzahlungen = New System.Windows.Forms.ComboBox()
        Me.lblNummer = New System.Windows.Forms.Label()
        Me.txtRatenzahlungBemerkung = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.rbRatenzahlungJahr = New System.Windows.Forms.RadioButton()
        Me.rbRatenzahlungHalbjahr = New System.Windows.Forms.RadioButton()
        Me.rbRatenzahlungQuartal = New System.Windows.Forms.RadioButton()
        Me.rbRatenzahlungMonat = New System.Windows.Forms.RadioButton()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblTitelRatenzahlungen = New System.Windows.Forms.Label()
        Me.dtpRatenzahlungEnde = New System.Windows.Forms.DateTimePicker()
        Me.dtpRatenzahlungBeginn = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cboRatenzahlungKonto = New System.Windows.Forms.ComboBox()
        Me.txtRatenzahlungObjekt = New System.Windows.Forms.TextBox()
        Me.txtRatenzahlungHaendler = New System.Windows.Forms.TextBox()
        Me.txtRatenzahlungBetrag = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.LvRatenzahlungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.picRatenzahlungen.SuspendLayout
        Me.SuspendLayout
        '
        'picRatenzahlungen
        '
        Me.picRatenzahlungen.Controls.Add(Me.LvRatenzahlungen)
        Me.picRatenzahlungen.Controls.Add(Me.cboWaehrungRatenzahlungen)
        Me.picRatenzahlungen.Controls.Add(Me.lblNummer)
        Me.picRatenzahlungen.Controls.Add(Me.txtRatenzahlungBemerkung)
        Me.picRatenzahlungen.Controls.Add(Me.Label41)
        Me.picRatenzahlungen.Controls.Add(Me.rbRatenzahlungJahr)
        Me.picRatenzahlungen.Controls.Add(Me.rbRatenzahlungHalbjahr)
        Me.picRatenzahlungen.Controls.Add(Me.rbRatenzahlungQuartal)
        Me.picRatenzahlungen.Controls.Add(Me.rbRatenzahlungMonat)
        Me.picRatenzahlungen.Controls.Add(Me.Label39)
        Me.picRatenzahlungen.Controls.Add(Me.lblTitelRatenzahlungen)
        Me.picRatenzahlungen.Controls.Add(Me.dtpRatenzahlungEnde)
        Me.picRatenzahlungen.Controls.Add(Me.dtpRatenzahlungBeginn)
        Me.picRatenzahlungen.Controls.Add(Me.Label40)
        Me.picRatenzahlungen.Controls.Add(Me.cboRatenzahlungKonto)
        Me.picRatenzahlungen.Controls.Add(Me.txtRatenzahlungObjekt)
        Me.picRatenzahlungen.Controls.Add(Me.txtRatenzahlungHaendler)
        Me.picRatenzahlungen.Controls.Add(Me.txtRatenzahlungBetrag)
        Me.picRatenzahlungen.Controls.Add(Me.Label56)
        Me.picRatenzahlungen.Controls.Add(Me.Label59)
        Me.picRatenzahlungen.Controls.Add(Me.Label65)
        Me.picRatenzahlungen.Controls.Add(Me.Label66)
        Me.picRatenzahlungen.Controls.Add(Me.Label67)
        Me.picRatenzahlungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRatenzahlungen.Location = New System.Drawing.Point(0, 0)
        Me.picRatenzahlungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picRatenzahlungen.Name = "picRatenzahlungen"
        Me.picRatenzahlungen.Size = New System.Drawing.Size(1263, 871)
        Me.picRatenzahlungen.TabIndex = 29
        '
        'cboWaehrungRatenzahlungen
        '
        Me.cboWaehrungRatenzahlungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cboWaehrungRatenzahlungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.cboWaehrungRatenzahlungen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboWaehrungRatenzahlungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboWaehrungRatenzahlungen.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungRatenzahlungen.FormattingEnabled = true
        Me.cboWaehrungRatenzahlungen.Location = New System.Drawing.Point(345, 592)
        Me.cboWaehrungRatenzahlungen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboWaehrungRatenzahlungen.MaxLength = 15
        Me.cboWaehrungRatenzahlungen.Name = "cboWaehrungRatenzahlungen"
        Me.cboWaehrungRatenzahlungen.Size = New System.Drawing.Size(120, 28)
        Me.cboWaehrungRatenzahlungen.TabIndex = 145
        '
        'lblNummer
        '
        Me.lblNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblNummer.AutoSize = true
        Me.lblNummer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNummer.Location = New System.Drawing.Point(813, 491)
        Me.lblNummer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNummer.Name = "lblNummer"
        Me.lblNummer.Size = New System.Drawing.Size(18, 20)
        Me.lblNummer.TabIndex = 144
        Me.lblNummer.Text = "0"
        Me.lblNummer.Visible = false
        '
        'txtRatenzahlungBemerkung
        '
        Me.txtRatenzahlungBemerkung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.txtRatenzahlungBemerkung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.txtRatenzahlungBemerkung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRatenzahlungBemerkung.ForeColor = System.Drawing.Color.Yellow
        Me.txtRatenzahlungBemerkung.Location = New System.Drawing.Point(152, 754)
        Me.txtRatenzahlungBemerkung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRatenzahlungBemerkung.MaxLength = 4000
        Me.txtRatenzahlungBemerkung.Multiline = true
        Me.txtRatenzahlungBemerkung.Name = "txtRatenzahlungBemerkung"
        Me.txtRatenzahlungBemerkung.Size = New System.Drawing.Size(647, 110)
        Me.txtRatenzahlungBemerkung.TabIndex = 142
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = true
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(8, 754)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(109, 20)
        Me.Label41.TabIndex = 143
        Me.Label41.Text = "Bemerkungen"
        '
        'rbRatenzahlungJahr
        '
        Me.rbRatenzahlungJahr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.rbRatenzahlungJahr.AutoSize = true
        Me.rbRatenzahlungJahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbRatenzahlungJahr.Location = New System.Drawing.Point(620, 722)
        Me.rbRatenzahlungJahr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbRatenzahlungJahr.Name = "rbRatenzahlungJahr"
        Me.rbRatenzahlungJahr.Size = New System.Drawing.Size(65, 24)
        Me.rbRatenzahlungJahr.TabIndex = 141
        Me.rbRatenzahlungJahr.TabStop = true
        Me.rbRatenzahlungJahr.Text = "Jahr"
        Me.rbRatenzahlungJahr.UseVisualStyleBackColor = true
        '
        'rbRatenzahlungHalbjahr
        '
        Me.rbRatenzahlungHalbjahr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.rbRatenzahlungHalbjahr.AutoSize = true
        Me.rbRatenzahlungHalbjahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbRatenzahlungHalbjahr.Location = New System.Drawing.Point(620, 693)
        Me.rbRatenzahlungHalbjahr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbRatenzahlungHalbjahr.Name = "rbRatenzahlungHalbjahr"
        Me.rbRatenzahlungHalbjahr.Size = New System.Drawing.Size(93, 24)
        Me.rbRatenzahlungHalbjahr.TabIndex = 140
        Me.rbRatenzahlungHalbjahr.TabStop = true
        Me.rbRatenzahlungHalbjahr.Text = "Halbjahr"
        Me.rbRatenzahlungHalbjahr.UseVisualStyleBackColor = true
        '
        'rbRatenzahlungQuartal
        '
        Me.rbRatenzahlungQuartal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.rbRatenzahlungQuartal.AutoSize = true
        Me.rbRatenzahlungQuartal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbRatenzahlungQuartal.Location = New System.Drawing.Point(620, 662)
        Me.rbRatenzahlungQuartal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbRatenzahlungQuartal.Name = "rbRatenzahlungQuartal"
        Me.rbRatenzahlungQuartal.Size = New System.Drawing.Size(86, 24)
        Me.rbRatenzahlungQuartal.TabIndex = 139
        Me.rbRatenzahlungQuartal.TabStop = true
        Me.rbRatenzahlungQuartal.Text = "Quartal"
        Me.rbRatenzahlungQuartal.UseVisualStyleBackColor = true
        '
        'rbRatenzahlungMonat
        '
        Me.rbRatenzahlungMonat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.rbRatenzahlungMonat.AutoSize = true
        Me.rbRatenzahlungMonat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbRatenzahlungMonat.Location = New System.Drawing.Point(620, 633)
        Me.rbRatenzahlungMonat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbRatenzahlungMonat.Name = "rbRatenzahlungMonat"
        Me.rbRatenzahlungMonat.Size = New System.Drawing.Size(79, 24)
        Me.rbRatenzahlungMonat.TabIndex = 138
        Me.rbRatenzahlungMonat.TabStop = true
        Me.rbRatenzahlungMonat.Text = "Monat"
        Me.rbRatenzahlungMonat.UseVisualStyleBackColor = true
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = true
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(532, 631)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(64, 20)
        Me.Label39.TabIndex = 137
        Me.Label39.Text = "Intervall"
        '
        'lblTitelRatenzahlungen
        '
        Me.lblTitelRatenzahlungen.AutoSize = true
        Me.lblTitelRatenzahlungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 22!)
        Me.lblTitelRatenzahlungen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182,Byte),Integer), CType(CType(161,Byte),Integer), CType(CType(19,Byte),Integer))
        Me.lblTitelRatenzahlungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitelRatenzahlungen.Location = New System.Drawing.Point(4, 5)
        Me.lblTitelRatenzahlungen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitelRatenzahlungen.Name = "lblTitelRatenzahlungen"
        Me.lblTitelRatenzahlungen.Size = New System.Drawing.Size(339, 52)
        Me.lblTitelRatenzahlungen.TabIndex = 136
        Me.lblTitelRatenzahlungen.Text = "Ratenzahlungen"
        '
        'dtpRatenzahlungEnde
        '
        Me.dtpRatenzahlungEnde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.dtpRatenzahlungEnde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRatenzahlungEnde.Location = New System.Drawing.Point(154, 694)
        Me.dtpRatenzahlungEnde.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtpRatenzahlungEnde.Name = "dtpRatenzahlungEnde"
        Me.dtpRatenzahlungEnde.Size = New System.Drawing.Size(148, 26)
        Me.dtpRatenzahlungEnde.TabIndex = 133
        '
        'dtpRatenzahlungBeginn
        '
        Me.dtpRatenzahlungBeginn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.dtpRatenzahlungBeginn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRatenzahlungBeginn.Location = New System.Drawing.Point(154, 643)
        Me.dtpRatenzahlungBeginn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtpRatenzahlungBeginn.Name = "dtpRatenzahlungBeginn"
        Me.dtpRatenzahlungBeginn.Size = New System.Drawing.Size(148, 26)
        Me.dtpRatenzahlungBeginn.TabIndex = 132
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = true
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(532, 592)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(51, 20)
        Me.Label40.TabIndex = 130
        Me.Label40.Text = "Konto"
        '
        'cboRatenzahlungKonto
        '
        Me.cboRatenzahlungKonto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cboRatenzahlungKonto.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.cboRatenzahlungKonto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboRatenzahlungKonto.ForeColor = System.Drawing.Color.Yellow
        Me.cboRatenzahlungKonto.FormattingEnabled = true
        Me.cboRatenzahlungKonto.Location = New System.Drawing.Point(621, 588)
        Me.cboRatenzahlungKonto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboRatenzahlungKonto.Name = "cboRatenzahlungKonto"
        Me.cboRatenzahlungKonto.Size = New System.Drawing.Size(180, 28)
        Me.cboRatenzahlungKonto.TabIndex = 121
        '
        'txtRatenzahlungObjekt
        '
        Me.txtRatenzahlungObjekt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.txtRatenzahlungObjekt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.txtRatenzahlungObjekt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRatenzahlungObjekt.ForeColor = System.Drawing.Color.Yellow
        Me.txtRatenzahlungObjekt.Location = New System.Drawing.Point(156, 488)
        Me.txtRatenzahlungObjekt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRatenzahlungObjekt.MaxLength = 250
        Me.txtRatenzahlungObjekt.Name = "txtRatenzahlungObjekt"
        Me.txtRatenzahlungObjekt.Size = New System.Drawing.Size(647, 26)
        Me.txtRatenzahlungObjekt.TabIndex = 119
        '
        'txtRatenzahlungHaendler
        '
        Me.txtRatenzahlungHaendler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.txtRatenzahlungHaendler.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.txtRatenzahlungHaendler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRatenzahlungHaendler.ForeColor = System.Drawing.Color.Yellow
        Me.txtRatenzahlungHaendler.Location = New System.Drawing.Point(156, 540)
        Me.txtRatenzahlungHaendler.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRatenzahlungHaendler.MaxLength = 250
        Me.txtRatenzahlungHaendler.Name = "txtRatenzahlungHaendler"
        Me.txtRatenzahlungHaendler.Size = New System.Drawing.Size(647, 26)
        Me.txtRatenzahlungHaendler.TabIndex = 120
        '
        'txtRatenzahlungBetrag
        '
        Me.txtRatenzahlungBetrag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.txtRatenzahlungBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.txtRatenzahlungBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRatenzahlungBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.txtRatenzahlungBetrag.Location = New System.Drawing.Point(156, 592)
        Me.txtRatenzahlungBetrag.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRatenzahlungBetrag.MaxLength = 30
        Me.txtRatenzahlungBetrag.Name = "txtRatenzahlungBetrag"
        Me.txtRatenzahlungBetrag.Size = New System.Drawing.Size(179, 26)
        Me.txtRatenzahlungBetrag.TabIndex = 122
        Me.txtRatenzahlungBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label56.AutoSize = true
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(10, 697)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(47, 20)
        Me.Label56.TabIndex = 129
        Me.Label56.Text = "Ende"
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label59.AutoSize = true
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(10, 643)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(59, 20)
        Me.Label59.TabIndex = 128
        Me.Label59.Text = "Beginn"
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = true
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(12, 592)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(60, 20)
        Me.Label65.TabIndex = 127
        Me.Label65.Text = "Beitrag"
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = true
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(12, 540)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(65, 20)
        Me.Label66.TabIndex = 126
        Me.Label66.Text = "Händler"
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label67.AutoSize = true
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(12, 488)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(55, 20)
        Me.Label67.TabIndex = 125
        Me.Label67.Text = "Objekt"
        '
        'LvRatenzahlungen
        '
        Me.LvRatenzahlungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.LvRatenzahlungen.BackColor = System.Drawing.Color.Black
        Me.LvRatenzahlungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LvRatenzahlungen.HideSelection = false
        Me.LvRatenzahlungen.Location = New System.Drawing.Point(0, 69)
        Me.LvRatenzahlungen.Name = "LvRatenzahlungen"
        Me.LvRatenzahlungen.Size = New System.Drawing.Size(1260, 402)
        Me.LvRatenzahlungen.TabIndex = 146
        Me.LvRatenzahlungen.UseCompatibleStateImageBehavior = false
        Me.LvRatenzahlungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Objekt"
        Me.ColumnHeader1.Width = 336
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Jahressumme"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 233
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Beginn Rate"
        Me.ColumnHeader3.Width = 113
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Ende Rate"
        Me.ColumnHeader4.Width = 114
        '
        'WDBRatenzahlungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9!, 20!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picRatenzahlungen)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "WDBRatenzahlungen"
        Me.Size = New System.Drawing.Size(1263, 871)
        Me.picRatenzahlungen.ResumeLayout(false)
        Me.picRatenzahlungen.PerformLayout
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents picRatenzahlungen As Panel
    Friend WithEvents txtRatenzahlungBemerkung As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents rbRatenzahlungJahr As RadioButton
    Friend WithEvents rbRatenzahlungHalbjahr As RadioButton
    Friend WithEvents rbRatenzahlungQuartal As RadioButton
    Friend WithEvents rbRatenzahlungMonat As RadioButton
    Friend WithEvents Label39 As Label
    Friend WithEvents lblTitelRatenzahlungen As Label
    Friend WithEvents dtpRatenzahlungEnde As DateTimePicker
    Friend WithEvents dtpRatenzahlungBeginn As DateTimePicker
    Friend WithEvents Label40 As Label
    Friend WithEvents cboRatenzahlungKonto As ComboBox
    Friend WithEvents txtRatenzahlungObjekt As TextBox
    Friend WithEvents txtRatenzahlungHaendler As TextBox
    Friend WithEvents txtRatenzahlungBetrag As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents lblNummer As Label
    Friend WithEvents cboWaehrungRatenzahlungen As ComboBox
    Friend WithEvents LvRatenzahlungen As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
End Class
