Partial Class DB_Assistent_suchen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Creates the wizard's controls and lays out its pages (the panels Panel_anzeigen shows and
    ''' hides).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LabelTitel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblPfeilZurueck = New System.Windows.Forms.Label()
        Me.PanBeginn = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnErstellen = New System.Windows.Forms.Button()
        Me.btnSuchen = New System.Windows.Forms.Button()
        Me.PanSuchenFormatAuswahl = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.rdbFormatSQLServer = New System.Windows.Forms.RadioButton()
        Me.rdbFormatSQLExpress = New System.Windows.Forms.RadioButton()
        Me.rdbFormatSQLCompact = New System.Windows.Forms.RadioButton()
        Me.rdbFormatSQLight = New System.Windows.Forms.RadioButton()
        Me.rdbFormatAccess97 = New System.Windows.Forms.RadioButton()
        Me.rdbFormatAccess2007 = New System.Windows.Forms.RadioButton()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Command13 = New System.Windows.Forms.Button()
        Me.btnFormatAuswahl = New System.Windows.Forms.Button()
        Me.PanDatenbankSucheLaufwerkWahl = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtVerzeichnis = New System.Windows.Forms.TextBox()
        Me.BtnDirectoryPath = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnPfadSucheZurueck = New System.Windows.Forms.Button()
        Me.btnPfadSuche = New System.Windows.Forms.Button()
        Me.PanDatenbankAuswahl = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.PanDatenbankZiel = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtZielPfad = New System.Windows.Forms.TextBox()
        Me.btnZielPfad = New System.Windows.Forms.Button()
        Me.PfadInfo2 = New System.Windows.Forms.Label()
        Me.btnZielPfadZurueck = New System.Windows.Forms.Button()
        Me.btnZielPfadUebernehmen = New System.Windows.Forms.Button()
        Me.PanDatenbankArtWaehlen = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.rdbSQLCompact = New System.Windows.Forms.RadioButton()
        Me.rdbSQLExpress = New System.Windows.Forms.RadioButton()
        Me.rdbSQLServer = New System.Windows.Forms.RadioButton()
        Me.rdbSQLight = New System.Windows.Forms.RadioButton()
        Me.rdbAccess97 = New System.Windows.Forms.RadioButton()
        Me.rdbAccess2007 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDatenbankName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAnwender = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtKennwort = New System.Windows.Forms.TextBox()
        Me.CbIntegrierteSicherheit = New System.Windows.Forms.CheckBox()
        Me.chkDBanlegen = New System.Windows.Forms.CheckBox()
        Me.btnServerSuchen = New System.Windows.Forms.Button()
        Me.lblInfoProvider = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LlLinkSQLServerCompact = New System.Windows.Forms.LinkLabel()
        Me.lbDBanlegen = New System.Windows.Forms.ListBox()
        Me.btnSQLServerSuchenZurueck = New System.Windows.Forms.Button()
        Me.btnSQLServerSuchen = New System.Windows.Forms.Button()
        Me.PanDatenbankpfadFestlegen = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDateiPfad = New System.Windows.Forms.TextBox()
        Me.BtnVerzeichnis = New System.Windows.Forms.Button()
        Me.LblPfadInfo = New System.Windows.Forms.Label()
        Me.LblInfoVorhandeneDatei = New System.Windows.Forms.Label()
        Me.lbFehlerMDB = New System.Windows.Forms.ListBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BtnWeiterDBDatei = New System.Windows.Forms.Button()
        Me.PanFertigmeldung = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.BtnFertig = New System.Windows.Forms.Button()
        Me.PanSQL_DB_suchen = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtServerSuchen = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDatenbankNameSuchen = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtAnwenderSuchen = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtKennwortSuchen = New System.Windows.Forms.TextBox()
        Me.chkIntegrierteSicherheitSuchen = New System.Windows.Forms.CheckBox()
        Me.chkDBanlegenSuchen = New System.Windows.Forms.CheckBox()
        Me.BtnServerSuchen2 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.btnSQLServerSuchen2 = New System.Windows.Forms.Button()
        Me.panVerlaufsanzeige = New System.Windows.Forms.Panel()
        Me.lbProtokoll = New System.Windows.Forms.ListBox()
        Me.LvImportListe = New System.Windows.Forms.ListView()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ChZeile = New System.Windows.Forms.ColumnHeader()
        Me.ChCode = New System.Windows.Forms.ColumnHeader()
        Me.ChProtokoll = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PanBeginn.SuspendLayout()
        Me.PanSuchenFormatAuswahl.SuspendLayout()
        Me.PanDatenbankSucheLaufwerkWahl.SuspendLayout()
        Me.PanDatenbankAuswahl.SuspendLayout()
        Me.PanDatenbankZiel.SuspendLayout()
        Me.PanDatenbankArtWaehlen.SuspendLayout()
        Me.PanDatenbankpfadFestlegen.SuspendLayout()
        Me.PanFertigmeldung.SuspendLayout()
        Me.PanSQL_DB_suchen.SuspendLayout()
        Me.panVerlaufsanzeige.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Location = New System.Drawing.Point(12, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        '
        'LabelTitel
        '
        Me.LabelTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitel.Location = New System.Drawing.Point(70, 10)
        Me.LabelTitel.Name = "LabelTitel"
        Me.LabelTitel.Size = New System.Drawing.Size(445, 28)
        Me.LabelTitel.Text = "Der Datenbank-Assistent"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(70, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(470, 20)
        Me.Label1.Text = "FIMAN"
        '
        'LblPfeilZurueck
        '
        Me.LblPfeilZurueck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPfeilZurueck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblPfeilZurueck.Location = New System.Drawing.Point(518, 14)
        Me.LblPfeilZurueck.Name = "LblPfeilZurueck"
        Me.LblPfeilZurueck.Size = New System.Drawing.Size(110, 20)
        Me.LblPfeilZurueck.Text = "<< zurück"
        '
        'PanBeginn
        '
        Me.PanBeginn.Controls.Add(Me.Label3)
        Me.PanBeginn.Controls.Add(Me.Label2)
        Me.PanBeginn.Controls.Add(Me.btnErstellen)
        Me.PanBeginn.Controls.Add(Me.btnSuchen)
        Me.PanBeginn.Location = New System.Drawing.Point(12, 70)
        Me.PanBeginn.Name = "PanBeginn"
        Me.PanBeginn.Size = New System.Drawing.Size(616, 370)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(10, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(596, 24)
        Me.Label3.Text = "Willkommen beim Datenbank-Assistenten"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(596, 60)
        Me.Label2.Text = "Es wurde keine Datenbank gefunden. Sie können eine vorhandene Datenbank suchen und übernehmen oder eine neue Datenbank anlegen."
        '
        'btnErstellen
        '
        Me.btnErstellen.Location = New System.Drawing.Point(10, 120)
        Me.btnErstellen.Name = "btnErstellen"
        Me.btnErstellen.Size = New System.Drawing.Size(220, 30)
        Me.btnErstellen.Text = "Datenbank neu anlegen"
        Me.btnErstellen.UseVisualStyleBackColor = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Location = New System.Drawing.Point(10, 160)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(220, 30)
        Me.btnSuchen.Text = "Datenbank suchen"
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'PanSuchenFormatAuswahl
        '
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.Label10)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.rdbFormatSQLServer)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.rdbFormatSQLExpress)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.rdbFormatSQLCompact)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.rdbFormatSQLight)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.rdbFormatAccess97)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.rdbFormatAccess2007)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.Button9)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.Command13)
        Me.PanSuchenFormatAuswahl.Controls.Add(Me.btnFormatAuswahl)
        Me.PanSuchenFormatAuswahl.Location = New System.Drawing.Point(12, 70)
        Me.PanSuchenFormatAuswahl.Name = "PanSuchenFormatAuswahl"
        Me.PanSuchenFormatAuswahl.Size = New System.Drawing.Size(616, 370)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(596, 24)
        Me.Label10.Text = "In welchem Format liegt die vorhandene Datenbank vor?"
        '
        'rdbFormatSQLServer
        '
        Me.rdbFormatSQLServer.Location = New System.Drawing.Point(20, 44)
        Me.rdbFormatSQLServer.Name = "rdbFormatSQLServer"
        Me.rdbFormatSQLServer.Size = New System.Drawing.Size(300, 22)
        Me.rdbFormatSQLServer.Text = "SQL Server"
        Me.rdbFormatSQLServer.UseVisualStyleBackColor = True
        '
        'rdbFormatSQLExpress
        '
        Me.rdbFormatSQLExpress.Location = New System.Drawing.Point(20, 70)
        Me.rdbFormatSQLExpress.Name = "rdbFormatSQLExpress"
        Me.rdbFormatSQLExpress.Size = New System.Drawing.Size(300, 22)
        Me.rdbFormatSQLExpress.Text = "SQL Server Express"
        Me.rdbFormatSQLExpress.UseVisualStyleBackColor = True
        '
        'rdbFormatSQLCompact
        '
        Me.rdbFormatSQLCompact.Location = New System.Drawing.Point(20, 96)
        Me.rdbFormatSQLCompact.Name = "rdbFormatSQLCompact"
        Me.rdbFormatSQLCompact.Size = New System.Drawing.Size(300, 22)
        Me.rdbFormatSQLCompact.Text = "SQL Server Compact"
        Me.rdbFormatSQLCompact.UseVisualStyleBackColor = True
        '
        'rdbFormatSQLight
        '
        Me.rdbFormatSQLight.Location = New System.Drawing.Point(20, 122)
        Me.rdbFormatSQLight.Name = "rdbFormatSQLight"
        Me.rdbFormatSQLight.Size = New System.Drawing.Size(300, 22)
        Me.rdbFormatSQLight.Text = "SQLite"
        Me.rdbFormatSQLight.UseVisualStyleBackColor = True
        '
        'rdbFormatAccess97
        '
        Me.rdbFormatAccess97.Location = New System.Drawing.Point(20, 148)
        Me.rdbFormatAccess97.Name = "rdbFormatAccess97"
        Me.rdbFormatAccess97.Size = New System.Drawing.Size(300, 22)
        Me.rdbFormatAccess97.Text = "Access 97"
        Me.rdbFormatAccess97.UseVisualStyleBackColor = True
        '
        'rdbFormatAccess2007
        '
        Me.rdbFormatAccess2007.Location = New System.Drawing.Point(20, 174)
        Me.rdbFormatAccess2007.Name = "rdbFormatAccess2007"
        Me.rdbFormatAccess2007.Size = New System.Drawing.Size(300, 22)
        Me.rdbFormatAccess2007.Text = "Access 2007"
        Me.rdbFormatAccess2007.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(10, 330)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(140, 30)
        Me.Button9.Text = "Zurück"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Command13
        '
        Me.Command13.Location = New System.Drawing.Point(226, 330)
        Me.Command13.Name = "Command13"
        Me.Command13.Size = New System.Drawing.Size(200, 30)
        Me.Command13.Text = "Datenbankdatei suchen"
        Me.Command13.UseVisualStyleBackColor = True
        '
        'btnFormatAuswahl
        '
        Me.btnFormatAuswahl.Enabled = False
        Me.btnFormatAuswahl.Location = New System.Drawing.Point(466, 330)
        Me.btnFormatAuswahl.Name = "btnFormatAuswahl"
        Me.btnFormatAuswahl.Size = New System.Drawing.Size(140, 30)
        Me.btnFormatAuswahl.Text = "Weiter"
        Me.btnFormatAuswahl.UseVisualStyleBackColor = True
        '
        'PanDatenbankSucheLaufwerkWahl
        '
        Me.PanDatenbankSucheLaufwerkWahl.Controls.Add(Me.Label6)
        Me.PanDatenbankSucheLaufwerkWahl.Controls.Add(Me.TxtVerzeichnis)
        Me.PanDatenbankSucheLaufwerkWahl.Controls.Add(Me.BtnDirectoryPath)
        Me.PanDatenbankSucheLaufwerkWahl.Controls.Add(Me.Label7)
        Me.PanDatenbankSucheLaufwerkWahl.Controls.Add(Me.btnPfadSucheZurueck)
        Me.PanDatenbankSucheLaufwerkWahl.Controls.Add(Me.btnPfadSuche)
        Me.PanDatenbankSucheLaufwerkWahl.Location = New System.Drawing.Point(12, 70)
        Me.PanDatenbankSucheLaufwerkWahl.Name = "PanDatenbankSucheLaufwerkWahl"
        Me.PanDatenbankSucheLaufwerkWahl.Size = New System.Drawing.Size(616, 370)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(596, 24)
        Me.Label6.Text = "In welchem Verzeichnis soll nach der Datenbank gesucht werden?"
        '
        'TxtVerzeichnis
        '
        Me.TxtVerzeichnis.Location = New System.Drawing.Point(10, 44)
        Me.TxtVerzeichnis.Name = "TxtVerzeichnis"
        Me.TxtVerzeichnis.Size = New System.Drawing.Size(520, 20)
        '
        'BtnDirectoryPath
        '
        Me.BtnDirectoryPath.Location = New System.Drawing.Point(536, 42)
        Me.BtnDirectoryPath.Name = "BtnDirectoryPath"
        Me.BtnDirectoryPath.Size = New System.Drawing.Size(70, 24)
        Me.BtnDirectoryPath.Text = "..."
        Me.BtnDirectoryPath.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(596, 40)
        Me.Label7.Text = "Die Suche schließt alle Unterverzeichnisse ein und kann einige Zeit dauern."
        '
        'btnPfadSucheZurueck
        '
        Me.btnPfadSucheZurueck.Location = New System.Drawing.Point(10, 330)
        Me.btnPfadSucheZurueck.Name = "btnPfadSucheZurueck"
        Me.btnPfadSucheZurueck.Size = New System.Drawing.Size(140, 30)
        Me.btnPfadSucheZurueck.Text = "Zurück"
        Me.btnPfadSucheZurueck.UseVisualStyleBackColor = True
        '
        'btnPfadSuche
        '
        Me.btnPfadSuche.Enabled = False
        Me.btnPfadSuche.Location = New System.Drawing.Point(456, 330)
        Me.btnPfadSuche.Name = "btnPfadSuche"
        Me.btnPfadSuche.Size = New System.Drawing.Size(150, 30)
        Me.btnPfadSuche.Text = "Datenbank suchen"
        Me.btnPfadSuche.UseVisualStyleBackColor = True
        '
        'PanDatenbankAuswahl
        '
        Me.PanDatenbankAuswahl.Controls.Add(Me.Label8)
        Me.PanDatenbankAuswahl.Controls.Add(Me.Label9)
        Me.PanDatenbankAuswahl.Controls.Add(Me.List1)
        Me.PanDatenbankAuswahl.Controls.Add(Me.Text3)
        Me.PanDatenbankAuswahl.Controls.Add(Me.Command2)
        Me.PanDatenbankAuswahl.Location = New System.Drawing.Point(12, 70)
        Me.PanDatenbankAuswahl.Name = "PanDatenbankAuswahl"
        Me.PanDatenbankAuswahl.Size = New System.Drawing.Size(616, 370)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 20)
        Me.Label8.Text = "Gefundene Dateien:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(210, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(396, 20)
        '
        'List1
        '
        Me.List1.Location = New System.Drawing.Point(10, 36)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(596, 220)
        '
        'Text3
        '
        Me.Text3.ReadOnly = True
        Me.Text3.Location = New System.Drawing.Point(10, 266)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(596, 20)
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(456, 330)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(150, 30)
        Me.Command2.Text = "Datenbank übernehmen"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'PanDatenbankZiel
        '
        Me.PanDatenbankZiel.Controls.Add(Me.Label13)
        Me.PanDatenbankZiel.Controls.Add(Me.Label14)
        Me.PanDatenbankZiel.Controls.Add(Me.Label15)
        Me.PanDatenbankZiel.Controls.Add(Me.txtZielPfad)
        Me.PanDatenbankZiel.Controls.Add(Me.btnZielPfad)
        Me.PanDatenbankZiel.Controls.Add(Me.PfadInfo2)
        Me.PanDatenbankZiel.Controls.Add(Me.btnZielPfadZurueck)
        Me.PanDatenbankZiel.Controls.Add(Me.btnZielPfadUebernehmen)
        Me.PanDatenbankZiel.Location = New System.Drawing.Point(12, 70)
        Me.PanDatenbankZiel.Name = "PanDatenbankZiel"
        Me.PanDatenbankZiel.Size = New System.Drawing.Size(616, 370)
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(596, 40)
        Me.Label13.Text = "In welches Verzeichnis soll die Datenbank kopiert werden?"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(596, 20)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 82)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 20)
        Me.Label15.Text = "Zielpfad:"
        '
        'txtZielPfad
        '
        Me.txtZielPfad.Location = New System.Drawing.Point(110, 80)
        Me.txtZielPfad.Name = "txtZielPfad"
        Me.txtZielPfad.Size = New System.Drawing.Size(420, 20)
        '
        'btnZielPfad
        '
        Me.btnZielPfad.Location = New System.Drawing.Point(536, 78)
        Me.btnZielPfad.Name = "btnZielPfad"
        Me.btnZielPfad.Size = New System.Drawing.Size(70, 24)
        Me.btnZielPfad.Text = "..."
        Me.btnZielPfad.UseVisualStyleBackColor = True
        '
        'PfadInfo2
        '
        Me.PfadInfo2.ForeColor = System.Drawing.Color.Red
        Me.PfadInfo2.Visible = False
        Me.PfadInfo2.Location = New System.Drawing.Point(110, 106)
        Me.PfadInfo2.Name = "PfadInfo2"
        Me.PfadInfo2.Size = New System.Drawing.Size(496, 20)
        '
        'btnZielPfadZurueck
        '
        Me.btnZielPfadZurueck.Location = New System.Drawing.Point(10, 330)
        Me.btnZielPfadZurueck.Name = "btnZielPfadZurueck"
        Me.btnZielPfadZurueck.Size = New System.Drawing.Size(140, 30)
        Me.btnZielPfadZurueck.Text = "Zurück"
        Me.btnZielPfadZurueck.UseVisualStyleBackColor = True
        '
        'btnZielPfadUebernehmen
        '
        Me.btnZielPfadUebernehmen.Enabled = False
        Me.btnZielPfadUebernehmen.Location = New System.Drawing.Point(456, 330)
        Me.btnZielPfadUebernehmen.Name = "btnZielPfadUebernehmen"
        Me.btnZielPfadUebernehmen.Size = New System.Drawing.Size(150, 30)
        Me.btnZielPfadUebernehmen.Text = "Datenbank kopieren"
        Me.btnZielPfadUebernehmen.UseVisualStyleBackColor = True
        '
        'PanDatenbankArtWaehlen
        '
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.Label19)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.rdbSQLCompact)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.rdbSQLExpress)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.rdbSQLServer)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.rdbSQLight)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.rdbAccess97)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.rdbAccess2007)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.Label11)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.txtServer)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.Label20)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.txtDatenbankName)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.Label16)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.txtAnwender)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.Label21)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.txtKennwort)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.CbIntegrierteSicherheit)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.chkDBanlegen)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.btnServerSuchen)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.lblInfoProvider)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.Label5)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.LlLinkSQLServerCompact)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.lbDBanlegen)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.btnSQLServerSuchenZurueck)
        Me.PanDatenbankArtWaehlen.Controls.Add(Me.btnSQLServerSuchen)
        Me.PanDatenbankArtWaehlen.Location = New System.Drawing.Point(12, 70)
        Me.PanDatenbankArtWaehlen.Name = "PanDatenbankArtWaehlen"
        Me.PanDatenbankArtWaehlen.Size = New System.Drawing.Size(616, 370)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(10, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(596, 24)
        Me.Label19.Text = "Welche Art von Datenbank soll angelegt werden?"
        '
        'rdbSQLCompact
        '
        Me.rdbSQLCompact.Location = New System.Drawing.Point(20, 42)
        Me.rdbSQLCompact.Name = "rdbSQLCompact"
        Me.rdbSQLCompact.Size = New System.Drawing.Size(260, 22)
        Me.rdbSQLCompact.Text = "SQL Server Compact (Datei)"
        Me.rdbSQLCompact.UseVisualStyleBackColor = True
        '
        'rdbSQLExpress
        '
        Me.rdbSQLExpress.Location = New System.Drawing.Point(20, 68)
        Me.rdbSQLExpress.Name = "rdbSQLExpress"
        Me.rdbSQLExpress.Size = New System.Drawing.Size(260, 22)
        Me.rdbSQLExpress.Text = "SQL Server Express"
        Me.rdbSQLExpress.UseVisualStyleBackColor = True
        '
        'rdbSQLServer
        '
        Me.rdbSQLServer.Location = New System.Drawing.Point(20, 94)
        Me.rdbSQLServer.Name = "rdbSQLServer"
        Me.rdbSQLServer.Size = New System.Drawing.Size(260, 22)
        Me.rdbSQLServer.Text = "SQL Server"
        Me.rdbSQLServer.UseVisualStyleBackColor = True
        '
        'rdbSQLight
        '
        Me.rdbSQLight.Location = New System.Drawing.Point(20, 120)
        Me.rdbSQLight.Name = "rdbSQLight"
        Me.rdbSQLight.Size = New System.Drawing.Size(260, 22)
        Me.rdbSQLight.Text = "SQLite"
        Me.rdbSQLight.UseVisualStyleBackColor = True
        '
        'rdbAccess97
        '
        Me.rdbAccess97.Location = New System.Drawing.Point(20, 146)
        Me.rdbAccess97.Name = "rdbAccess97"
        Me.rdbAccess97.Size = New System.Drawing.Size(260, 22)
        Me.rdbAccess97.Text = "Access 97"
        Me.rdbAccess97.UseVisualStyleBackColor = True
        '
        'rdbAccess2007
        '
        Me.rdbAccess2007.Location = New System.Drawing.Point(20, 172)
        Me.rdbAccess2007.Name = "rdbAccess2007"
        Me.rdbAccess2007.Size = New System.Drawing.Size(260, 22)
        Me.rdbAccess2007.Text = "Access 2007"
        Me.rdbAccess2007.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(296, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.Text = "Server:"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(390, 42)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(216, 20)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(296, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 20)
        Me.Label20.Text = "Datenbank:"
        '
        'txtDatenbankName
        '
        Me.txtDatenbankName.Location = New System.Drawing.Point(390, 68)
        Me.txtDatenbankName.Name = "txtDatenbankName"
        Me.txtDatenbankName.Size = New System.Drawing.Size(216, 20)
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(296, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 20)
        Me.Label16.Text = "Anwender:"
        '
        'txtAnwender
        '
        Me.txtAnwender.Location = New System.Drawing.Point(390, 94)
        Me.txtAnwender.Name = "txtAnwender"
        Me.txtAnwender.Size = New System.Drawing.Size(216, 20)
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(296, 122)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 20)
        Me.Label21.Text = "Kennwort:"
        '
        'txtKennwort
        '
        Me.txtKennwort.PasswordChar = "*"c
        Me.txtKennwort.Location = New System.Drawing.Point(390, 120)
        Me.txtKennwort.Name = "txtKennwort"
        Me.txtKennwort.Size = New System.Drawing.Size(216, 20)
        '
        'CbIntegrierteSicherheit
        '
        Me.CbIntegrierteSicherheit.Location = New System.Drawing.Point(390, 146)
        Me.CbIntegrierteSicherheit.Name = "CbIntegrierteSicherheit"
        Me.CbIntegrierteSicherheit.Size = New System.Drawing.Size(216, 22)
        Me.CbIntegrierteSicherheit.Text = "Integrierte Sicherheit"
        Me.CbIntegrierteSicherheit.UseVisualStyleBackColor = True
        '
        'chkDBanlegen
        '
        Me.chkDBanlegen.Checked = True
        Me.chkDBanlegen.Location = New System.Drawing.Point(390, 170)
        Me.chkDBanlegen.Name = "chkDBanlegen"
        Me.chkDBanlegen.Size = New System.Drawing.Size(216, 22)
        Me.chkDBanlegen.Text = "Datenbank anlegen"
        Me.chkDBanlegen.UseVisualStyleBackColor = True
        '
        'btnServerSuchen
        '
        Me.btnServerSuchen.Location = New System.Drawing.Point(390, 196)
        Me.btnServerSuchen.Name = "btnServerSuchen"
        Me.btnServerSuchen.Size = New System.Drawing.Size(216, 26)
        Me.btnServerSuchen.Text = "SQL-Server suchen ..."
        Me.btnServerSuchen.UseVisualStyleBackColor = True
        '
        'lblInfoProvider
        '
        Me.lblInfoProvider.Location = New System.Drawing.Point(10, 204)
        Me.lblInfoProvider.Name = "lblInfoProvider"
        Me.lblInfoProvider.Size = New System.Drawing.Size(370, 40)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 252)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 20)
        Me.Label5.Text = "SQL Server Compact:"
        '
        'LlLinkSQLServerCompact
        '
        Me.LlLinkSQLServerCompact.Location = New System.Drawing.Point(180, 252)
        Me.LlLinkSQLServerCompact.Name = "LlLinkSQLServerCompact"
        Me.LlLinkSQLServerCompact.Size = New System.Drawing.Size(300, 20)
        Me.LlLinkSQLServerCompact.Text = "Informationen und Download"
        '
        'lbDBanlegen
        '
        Me.lbDBanlegen.Location = New System.Drawing.Point(10, 278)
        Me.lbDBanlegen.Name = "lbDBanlegen"
        Me.lbDBanlegen.Size = New System.Drawing.Size(596, 43)
        '
        'btnSQLServerSuchenZurueck
        '
        Me.btnSQLServerSuchenZurueck.Location = New System.Drawing.Point(10, 330)
        Me.btnSQLServerSuchenZurueck.Name = "btnSQLServerSuchenZurueck"
        Me.btnSQLServerSuchenZurueck.Size = New System.Drawing.Size(140, 30)
        Me.btnSQLServerSuchenZurueck.Text = "Zurück"
        Me.btnSQLServerSuchenZurueck.UseVisualStyleBackColor = True
        '
        'btnSQLServerSuchen
        '
        Me.btnSQLServerSuchen.Enabled = False
        Me.btnSQLServerSuchen.Location = New System.Drawing.Point(466, 330)
        Me.btnSQLServerSuchen.Name = "btnSQLServerSuchen"
        Me.btnSQLServerSuchen.Size = New System.Drawing.Size(140, 30)
        Me.btnSQLServerSuchen.Text = "Weiter"
        Me.btnSQLServerSuchen.UseVisualStyleBackColor = True
        '
        'PanDatenbankpfadFestlegen
        '
        Me.PanDatenbankpfadFestlegen.Controls.Add(Me.Label4)
        Me.PanDatenbankpfadFestlegen.Controls.Add(Me.txtDateiPfad)
        Me.PanDatenbankpfadFestlegen.Controls.Add(Me.BtnVerzeichnis)
        Me.PanDatenbankpfadFestlegen.Controls.Add(Me.LblPfadInfo)
        Me.PanDatenbankpfadFestlegen.Controls.Add(Me.LblInfoVorhandeneDatei)
        Me.PanDatenbankpfadFestlegen.Controls.Add(Me.lbFehlerMDB)
        Me.PanDatenbankpfadFestlegen.Controls.Add(Me.Button2)
        Me.PanDatenbankpfadFestlegen.Controls.Add(Me.BtnWeiterDBDatei)
        Me.PanDatenbankpfadFestlegen.Location = New System.Drawing.Point(12, 70)
        Me.PanDatenbankpfadFestlegen.Name = "PanDatenbankpfadFestlegen"
        Me.PanDatenbankpfadFestlegen.Size = New System.Drawing.Size(616, 370)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(596, 40)
        Me.Label4.Text = "Es wird folgender Pfad für die Datenbank herangezogen:"
        '
        'txtDateiPfad
        '
        Me.txtDateiPfad.Location = New System.Drawing.Point(10, 56)
        Me.txtDateiPfad.Name = "txtDateiPfad"
        Me.txtDateiPfad.Size = New System.Drawing.Size(520, 20)
        '
        'BtnVerzeichnis
        '
        Me.BtnVerzeichnis.Location = New System.Drawing.Point(536, 54)
        Me.BtnVerzeichnis.Name = "BtnVerzeichnis"
        Me.BtnVerzeichnis.Size = New System.Drawing.Size(70, 24)
        Me.BtnVerzeichnis.Text = "..."
        Me.BtnVerzeichnis.UseVisualStyleBackColor = True
        '
        'LblPfadInfo
        '
        Me.LblPfadInfo.ForeColor = System.Drawing.Color.Red
        Me.LblPfadInfo.Visible = False
        Me.LblPfadInfo.Location = New System.Drawing.Point(10, 84)
        Me.LblPfadInfo.Name = "LblPfadInfo"
        Me.LblPfadInfo.Size = New System.Drawing.Size(596, 20)
        '
        'LblInfoVorhandeneDatei
        '
        Me.LblInfoVorhandeneDatei.ForeColor = System.Drawing.Color.Red
        Me.LblInfoVorhandeneDatei.Visible = False
        Me.LblInfoVorhandeneDatei.Location = New System.Drawing.Point(10, 108)
        Me.LblInfoVorhandeneDatei.Name = "LblInfoVorhandeneDatei"
        Me.LblInfoVorhandeneDatei.Size = New System.Drawing.Size(596, 20)
        Me.LblInfoVorhandeneDatei.Text = "In diesem Verzeichnis ist die Datenbank bereits vorhanden."
        '
        'lbFehlerMDB
        '
        Me.lbFehlerMDB.Location = New System.Drawing.Point(10, 136)
        Me.lbFehlerMDB.Name = "lbFehlerMDB"
        Me.lbFehlerMDB.Size = New System.Drawing.Size(596, 180)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(10, 330)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(140, 30)
        Me.Button2.Text = "Zurück"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'BtnWeiterDBDatei
        '
        Me.BtnWeiterDBDatei.Enabled = False
        Me.BtnWeiterDBDatei.Location = New System.Drawing.Point(456, 330)
        Me.BtnWeiterDBDatei.Name = "BtnWeiterDBDatei"
        Me.BtnWeiterDBDatei.Size = New System.Drawing.Size(150, 30)
        Me.BtnWeiterDBDatei.Text = "Datenbank anlegen"
        Me.BtnWeiterDBDatei.UseVisualStyleBackColor = True
        '
        'PanFertigmeldung
        '
        Me.PanFertigmeldung.Controls.Add(Me.Label18)
        Me.PanFertigmeldung.Controls.Add(Me.LvProtokoll)
        Me.PanFertigmeldung.Controls.Add(Me.BtnFertig)
        Me.PanFertigmeldung.Location = New System.Drawing.Point(12, 70)
        Me.PanFertigmeldung.Name = "PanFertigmeldung"
        Me.PanFertigmeldung.Size = New System.Drawing.Size(616, 370)
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(10, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(596, 40)
        Me.Label18.Text = "Die Datenbank steht bereit. Mit »Fertig« schließen Sie den Assistenten."
        '
        'LvProtokoll
        '
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.View = System.Windows.Forms.View.Details
        Me.LvProtokoll.FullRowSelect = True
        Me.LvProtokoll.Location = New System.Drawing.Point(10, 56)
        Me.LvProtokoll.Name = "LvProtokoll"
        Me.LvProtokoll.Size = New System.Drawing.Size(596, 260)
        '
        'BtnFertig
        '
        Me.BtnFertig.Location = New System.Drawing.Point(466, 330)
        Me.BtnFertig.Name = "BtnFertig"
        Me.BtnFertig.Size = New System.Drawing.Size(140, 30)
        Me.BtnFertig.Text = "Fertig"
        Me.BtnFertig.UseVisualStyleBackColor = True
        '
        'PanSQL_DB_suchen
        '
        Me.PanSQL_DB_suchen.Controls.Add(Me.Label17)
        Me.PanSQL_DB_suchen.Controls.Add(Me.Label22)
        Me.PanSQL_DB_suchen.Controls.Add(Me.txtServerSuchen)
        Me.PanSQL_DB_suchen.Controls.Add(Me.Label23)
        Me.PanSQL_DB_suchen.Controls.Add(Me.txtDatenbankNameSuchen)
        Me.PanSQL_DB_suchen.Controls.Add(Me.Label24)
        Me.PanSQL_DB_suchen.Controls.Add(Me.txtAnwenderSuchen)
        Me.PanSQL_DB_suchen.Controls.Add(Me.Label25)
        Me.PanSQL_DB_suchen.Controls.Add(Me.txtKennwortSuchen)
        Me.PanSQL_DB_suchen.Controls.Add(Me.chkIntegrierteSicherheitSuchen)
        Me.PanSQL_DB_suchen.Controls.Add(Me.chkDBanlegenSuchen)
        Me.PanSQL_DB_suchen.Controls.Add(Me.BtnServerSuchen2)
        Me.PanSQL_DB_suchen.Controls.Add(Me.Button13)
        Me.PanSQL_DB_suchen.Controls.Add(Me.btnSQLServerSuchen2)
        Me.PanSQL_DB_suchen.Location = New System.Drawing.Point(12, 70)
        Me.PanSQL_DB_suchen.Name = "PanSQL_DB_suchen"
        Me.PanSQL_DB_suchen.Size = New System.Drawing.Size(616, 370)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(596, 24)
        Me.Label17.Text = "Geben Sie den SQL-Server und die vorhandene Datenbank an:"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(20, 46)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 20)
        Me.Label22.Text = "Server:"
        '
        'txtServerSuchen
        '
        Me.txtServerSuchen.Location = New System.Drawing.Point(124, 44)
        Me.txtServerSuchen.Name = "txtServerSuchen"
        Me.txtServerSuchen.Size = New System.Drawing.Size(260, 20)
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(20, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 20)
        Me.Label23.Text = "Datenbank:"
        '
        'txtDatenbankNameSuchen
        '
        Me.txtDatenbankNameSuchen.Location = New System.Drawing.Point(124, 70)
        Me.txtDatenbankNameSuchen.Name = "txtDatenbankNameSuchen"
        Me.txtDatenbankNameSuchen.Size = New System.Drawing.Size(260, 20)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(20, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 20)
        Me.Label24.Text = "Anwender:"
        '
        'txtAnwenderSuchen
        '
        Me.txtAnwenderSuchen.Location = New System.Drawing.Point(124, 96)
        Me.txtAnwenderSuchen.Name = "txtAnwenderSuchen"
        Me.txtAnwenderSuchen.Size = New System.Drawing.Size(260, 20)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(20, 124)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 20)
        Me.Label25.Text = "Kennwort:"
        '
        'txtKennwortSuchen
        '
        Me.txtKennwortSuchen.PasswordChar = "*"c
        Me.txtKennwortSuchen.Location = New System.Drawing.Point(124, 122)
        Me.txtKennwortSuchen.Name = "txtKennwortSuchen"
        Me.txtKennwortSuchen.Size = New System.Drawing.Size(260, 20)
        '
        'chkIntegrierteSicherheitSuchen
        '
        Me.chkIntegrierteSicherheitSuchen.Location = New System.Drawing.Point(124, 150)
        Me.chkIntegrierteSicherheitSuchen.Name = "chkIntegrierteSicherheitSuchen"
        Me.chkIntegrierteSicherheitSuchen.Size = New System.Drawing.Size(260, 22)
        Me.chkIntegrierteSicherheitSuchen.Text = "Integrierte Sicherheit"
        Me.chkIntegrierteSicherheitSuchen.UseVisualStyleBackColor = True
        '
        'chkDBanlegenSuchen
        '
        Me.chkDBanlegenSuchen.Location = New System.Drawing.Point(124, 174)
        Me.chkDBanlegenSuchen.Name = "chkDBanlegenSuchen"
        Me.chkDBanlegenSuchen.Size = New System.Drawing.Size(260, 22)
        Me.chkDBanlegenSuchen.Text = "Datenbank anlegen"
        Me.chkDBanlegenSuchen.UseVisualStyleBackColor = True
        '
        'BtnServerSuchen2
        '
        Me.BtnServerSuchen2.Location = New System.Drawing.Point(400, 42)
        Me.BtnServerSuchen2.Name = "BtnServerSuchen2"
        Me.BtnServerSuchen2.Size = New System.Drawing.Size(206, 26)
        Me.BtnServerSuchen2.Text = "SQL-Server suchen ..."
        Me.BtnServerSuchen2.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(10, 330)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(140, 30)
        Me.Button13.Text = "Neu anlegen"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'btnSQLServerSuchen2
        '
        Me.btnSQLServerSuchen2.Enabled = False
        Me.btnSQLServerSuchen2.Location = New System.Drawing.Point(456, 330)
        Me.btnSQLServerSuchen2.Name = "btnSQLServerSuchen2"
        Me.btnSQLServerSuchen2.Size = New System.Drawing.Size(150, 30)
        Me.btnSQLServerSuchen2.Text = "Datenbank übernehmen"
        Me.btnSQLServerSuchen2.UseVisualStyleBackColor = True
        '
        'panVerlaufsanzeige
        '
        Me.panVerlaufsanzeige.Controls.Add(Me.lbProtokoll)
        Me.panVerlaufsanzeige.Controls.Add(Me.LvImportListe)
        Me.panVerlaufsanzeige.Visible = False
        Me.panVerlaufsanzeige.Location = New System.Drawing.Point(12, 446)
        Me.panVerlaufsanzeige.Name = "panVerlaufsanzeige"
        Me.panVerlaufsanzeige.Size = New System.Drawing.Size(500, 44)
        '
        'lbProtokoll
        '
        Me.lbProtokoll.Location = New System.Drawing.Point(0, 0)
        Me.lbProtokoll.Name = "lbProtokoll"
        Me.lbProtokoll.Size = New System.Drawing.Size(250, 44)
        '
        'LvImportListe
        '
        Me.LvImportListe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvImportListe.View = System.Windows.Forms.View.Details
        Me.LvImportListe.Location = New System.Drawing.Point(250, 0)
        Me.LvImportListe.Name = "LvImportListe"
        Me.LvImportListe.Size = New System.Drawing.Size(250, 44)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(528, 454)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 30)
        Me.btnCancel.Text = "Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ChZeile
        '
        Me.ChZeile.Text = "Zeile"
        Me.ChZeile.Width = 60
        '
        'ChCode
        '
        Me.ChCode.Text = "Code"
        Me.ChCode.Width = 80
        '
        'ChProtokoll
        '
        Me.ChProtokoll.Text = "Protokoll"
        Me.ChProtokoll.Width = 430
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Datei"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Status"
        Me.ColumnHeader2.Width = 120
        '
        'DB_Assistent_suchen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 496)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LabelTitel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblPfeilZurueck)
        Me.Controls.Add(Me.PanBeginn)
        Me.Controls.Add(Me.PanSuchenFormatAuswahl)
        Me.Controls.Add(Me.PanDatenbankSucheLaufwerkWahl)
        Me.Controls.Add(Me.PanDatenbankAuswahl)
        Me.Controls.Add(Me.PanDatenbankZiel)
        Me.Controls.Add(Me.PanDatenbankArtWaehlen)
        Me.Controls.Add(Me.PanDatenbankpfadFestlegen)
        Me.Controls.Add(Me.PanFertigmeldung)
        Me.Controls.Add(Me.PanSQL_DB_suchen)
        Me.Controls.Add(Me.panVerlaufsanzeige)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DB_Assistent_suchen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datenbank suchen/anlegen"
        Me.PanBeginn.ResumeLayout(False)
        Me.PanBeginn.PerformLayout()
        Me.PanSuchenFormatAuswahl.ResumeLayout(False)
        Me.PanSuchenFormatAuswahl.PerformLayout()
        Me.PanDatenbankSucheLaufwerkWahl.ResumeLayout(False)
        Me.PanDatenbankSucheLaufwerkWahl.PerformLayout()
        Me.PanDatenbankAuswahl.ResumeLayout(False)
        Me.PanDatenbankAuswahl.PerformLayout()
        Me.PanDatenbankZiel.ResumeLayout(False)
        Me.PanDatenbankZiel.PerformLayout()
        Me.PanDatenbankArtWaehlen.ResumeLayout(False)
        Me.PanDatenbankArtWaehlen.PerformLayout()
        Me.PanDatenbankpfadFestlegen.ResumeLayout(False)
        Me.PanDatenbankpfadFestlegen.PerformLayout()
        Me.PanFertigmeldung.ResumeLayout(False)
        Me.PanFertigmeldung.PerformLayout()
        Me.PanSQL_DB_suchen.ResumeLayout(False)
        Me.PanSQL_DB_suchen.PerformLayout()
        Me.panVerlaufsanzeige.ResumeLayout(False)
        Me.panVerlaufsanzeige.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
