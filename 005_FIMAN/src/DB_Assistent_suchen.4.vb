Imports FIMANFassade
Partial Public Class DB_Assistent_suchen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This stays un_definiert until one of the format radio buttons is clicked; those clicks are
    ''' also what enable btnFormatAuswahl.
    ''' </summary>
    Private MFor_Datenbank_Format As DatenbankFormat = DatenbankFormat.un_definiert
    ''' <summary>
    ''' Zero is not a page; the back arrow treats it like any unknown page and shows the start page.
    ''' </summary>
    Private MInt_Seitennummer As Integer = 0

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnServerSuchen.Click
        Einstellungen_SQL_Server.anlegen = True
        Einstellungen_SQL_Server.ShowDialog()

        If Einstellungen_SQL_Server.abbrechen = False Then
            txtServer.Text = Einstellungen_SQL_Server.Server
            txtAnwender.Text = Einstellungen_SQL_Server.Username
            txtKennwort.Text = Einstellungen_SQL_Server.Kennwort
            CbIntegrierteSicherheit.Checked = Einstellungen_SQL_Server.integrierteSecurity
            chkDBanlegen.Checked = Einstellungen_SQL_Server.anlegen
            Button8_Freigabe()
        Else
            ' On cancel the wizard returns to the start page.
            Panel_anzeigen(1)
        End If
    End Sub

    Public Sub Button8_Freigabe()

        ' Only the empty string counts as missing; a name of spaces enables the button.
        If txtServer.Text = "" Or txtDatenbankName.Text = "" Then
            btnSQLServerSuchen.Enabled = False
        Else
            btnSQLServerSuchen.Enabled = True
        End If

    End Sub


    Public Sub ButtonSQL_Freigabe_Suchen()

        If txtServerSuchen.Text = "" Or txtDatenbankNameSuchen.Text = "" Then
            btnSQLServerSuchen2.Enabled = False
        Else
            btnSQLServerSuchen2.Enabled = True
        End If

    End Sub
    Public Sub Anzeige_Server()
        Select Case FIMANDatenbank.GSQLServer.SQLDatenbankFormat
            Case DatenbankFormat.SQL_Compact
                ' SQL Compact needs no server or database name, so the button is enabled without
                ' checking the fields.
                btnSQLServerSuchen.Enabled = True
                lblInfoProvider.Text = " Es wird SQL Compact benötigt."
            Case DatenbankFormat.SQL_Express
                ' This runs before the fields are filled. The TextChanged handlers of txtServer
                ' and txtDatenbankName re-evaluate the button once the texts below change.
                Button8_Freigabe()
                ' Express always takes the fixed server name constant, not the stored server name.
                txtServer.Text = FIMANDatenbank.GCStr_SQLServerName_Express
                lblInfoProvider.Text = " Sie müssen im Netzwerk einen SQL-Server haben oder lokal SQL-Server-Express installiert haben."
                txtDatenbankName.Text = FIMANDatenbank.GSQLServer.SQLServerDatabaseName
                txtAnwender.Text = FIMANDatenbank.GSQLServer.SQLServerUsername
                txtKennwort.Text = FIMANDatenbank.GSQLServer.SQLServerUserPW
                CbIntegrierteSicherheit.Checked = FIMANDatenbank.GSQLServer.SQLServerintegrierteSicherheit
            Case DatenbankFormat.SQL_Server
                Button8_Freigabe()
                txtServer.Text = FIMANDatenbank.GSQLServer.SQLServerName
                txtDatenbankName.Text = FIMANDatenbank.GSQLServer.SQLServerDatabaseName
                txtAnwender.Text = FIMANDatenbank.GSQLServer.SQLServerUsername
                txtKennwort.Text = FIMANDatenbank.GSQLServer.SQLServerUserPW
                CbIntegrierteSicherheit.Checked = FIMANDatenbank.GSQLServer.SQLServerintegrierteSicherheit
                lblInfoProvider.Text = " Sie müssen im Netzwerk einen SQL-Server haben oder lokal SQL-Server-Express installiert haben."
        End Select
    End Sub

    Public Sub Anzeige_SQLServer_Suchen()
        Select Case FIMANDatenbank.GSQLServer.SQLDatenbankFormat
            Case DatenbankFormat.SQL_Compact
                ' Searching is not offered for SQL Compact; a message is shown and no field is
                ' filled.
                FIBU_Global.Noch_Nicht("Diese Datenbank wird noch nicht unterstützt")
            Case DatenbankFormat.SQL_Express
                ' This runs before the fields are filled. When the server text then changes,
                ' txtServerSuchen_TextChanged sets the button from the server text alone.
                ButtonSQL_Freigabe_Suchen()
                txtServerSuchen.Text = FIMANDatenbank.GCStr_SQLServerName_Express
                txtDatenbankNameSuchen.Text = FIMANDatenbank.GSQLServer.SQLServerDatabaseName
                txtAnwenderSuchen.Text = FIMANDatenbank.GSQLServer.SQLServerUsername
                txtKennwortSuchen.Text = FIMANDatenbank.GSQLServer.SQLServerUserPW
                chkIntegrierteSicherheitSuchen.Checked = FIMANDatenbank.GSQLServer.SQLServerintegrierteSicherheit
            Case DatenbankFormat.SQL_Server
                ButtonSQL_Freigabe_Suchen()
                txtServerSuchen.Text = FIMANDatenbank.GSQLServer.SQLServerName
                txtDatenbankNameSuchen.Text = FIMANDatenbank.GSQLServer.SQLServerDatabaseName
                txtAnwenderSuchen.Text = FIMANDatenbank.GSQLServer.SQLServerUsername
                txtKennwortSuchen.Text = FIMANDatenbank.GSQLServer.SQLServerUserPW
                chkIntegrierteSicherheitSuchen.Checked = FIMANDatenbank.GSQLServer.SQLServerintegrierteSicherheit
        End Select
    End Sub

    Public Sub Server_Anzeige_sichtbar(ByVal LBoo_sichtbar As Boolean)
        Label11.Visible = LBoo_sichtbar
        Label20.Visible = LBoo_sichtbar
        Label16.Visible = LBoo_sichtbar
        Label21.Visible = LBoo_sichtbar

        txtServer.Visible = LBoo_sichtbar
        txtDatenbankName.Visible = LBoo_sichtbar

        txtKennwort.Visible = LBoo_sichtbar
        txtAnwender.Visible = LBoo_sichtbar
        CbIntegrierteSicherheit.Visible = LBoo_sichtbar

        chkDBanlegen.Visible = LBoo_sichtbar
    End Sub

    Private Sub txtServer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServer.TextChanged
        Button8_Freigabe()
    End Sub

    Private Sub txtDatenbankName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatenbankName.TextChanged
        Button8_Freigabe()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbSQLServer.CheckedChanged
        ' Forwarding to the click handler means its logic also runs when the check state changes
        ' in code, not only on a mouse click. CheckedChanged fires both when the button becomes
        ' checked and when it becomes unchecked.
        RadioButton3_Click(sender, e)
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbSQLExpress.CheckedChanged
        RadioButton2_Click(sender, e)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Panel_anzeigen(1)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormatAuswahl.Click
        ' All panels are hidden while the settings dialog is open. For SQL_Compact or un_definiert
        ' no branch runs, and the panels stay hidden.
        Panel_ausblenden()
        Select Case MFor_Datenbank_Format
            Case DatenbankFormat.SQL_Express, DatenbankFormat.SQL_Server
                ' False opens the settings dialog for searching an existing database; the create
                ' path sets True before showing it.
                Einstellungen_SQL_Server.anlegen = False
                Einstellungen_SQL_Server.ShowDialog()

                ' ShowDialog is modal, so abbrechen and the values below are read only after the
                ' dialog has closed.
                If Einstellungen_SQL_Server.abbrechen = False Then
                    txtServerSuchen.Text = Einstellungen_SQL_Server.Server
                    txtDatenbankNameSuchen.Text = Einstellungen_SQL_Server.Datenbank
                    txtAnwenderSuchen.Text = Einstellungen_SQL_Server.Username
                    txtKennwortSuchen.Text = Einstellungen_SQL_Server.Kennwort
                    chkIntegrierteSicherheitSuchen.Checked = Einstellungen_SQL_Server.integrierteSecurity
                    ' anlegen is read back because the dialog can change it.
                    chkDBanlegenSuchen.Checked = Einstellungen_SQL_Server.anlegen

                    If FIMANDatenbank.GSQLServer.SQLServerName <> "" And DB_allg_Modul.GBoo_Datenbank_SQL_erstellen = True Then
                    Else
                        btnSQLServerSuchen.Enabled = False
                    End If

                    InfoAnzeigen("Datenbank suchen")
                    ' The search panel is shown directly instead of through Panel_anzeigen, so the
                    ' stored page number stays at 2 and the back arrow leads to the start page.
                    Panel_ausblenden()
                    PanSQL_DB_suchen.Visible = True
                Else
                    ' On cancel the format selection page is shown again.
                    Panel_anzeigen(2)
                End If
        End Select
    End Sub

    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFormatSQLExpress.Click
        MFor_Datenbank_Format = DatenbankFormat.SQL_Express
        btnFormatAuswahl.Enabled = True
    End Sub

    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFormatSQLServer.Click
        MFor_Datenbank_Format = DatenbankFormat.SQL_Server
        btnFormatAuswahl.Enabled = True
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Panel_anzeigen(6)
    End Sub

#Region " Panel "

    Public Sub Panel_ausblenden()
        PanDatenbankpfadFestlegen.Visible = False
        PanBeginn.Visible = False
        PanDatenbankSucheLaufwerkWahl.Visible = False
        PanDatenbankAuswahl.Visible = False
        PanDatenbankZiel.Visible = False
        PanFertigmeldung.Visible = False
        PanDatenbankArtWaehlen.Visible = False
        PanSuchenFormatAuswahl.Visible = False
        PanSQL_DB_suchen.Visible = False
    End Sub

    Public Sub Panel_anzeigen(ByVal LInt_Seitennummer As Integer)
        ' The page number is stored before the panels are switched, because the back arrow reads
        ' it to pick the previous page. An unknown number, for example 7, falls to Case Else and
        ' recurses with 1, which overwrites the stored value with 1.
        MInt_Seitennummer = LInt_Seitennummer
        ' Every panel is hidden first, so at most one page panel is visible afterwards.
        Panel_ausblenden()
        Select Case LInt_Seitennummer
            Case 1
                InfoAnzeigen("Der Datenbank-Assistent")

                PanBeginn.Visible = True
                PanBeginn.BringToFront()
            Case 2
                InfoAnzeigen("Datenbank-Format wählen")
                PanSuchenFormatAuswahl.Visible = True
                PanSuchenFormatAuswahl.BringToFront()
            Case 3
                InfoAnzeigen("Datenbank auswählen")
                PanDatenbankAuswahl.Visible = True
                PanDatenbankAuswahl.BringToFront()
            Case 4
                InfoAnzeigen("Zielpfad für Datenbank festlegen")
                PanDatenbankZiel.Visible = True
                PanDatenbankZiel.BringToFront()
            Case 5
                ' Page 5 only changes the info text and shows no panel, so after the hide above
                ' all panels stay hidden.
                InfoAnzeigen("Datenbank kopieren")
            Case 6
                InfoAnzeigen("Datenbank erstellen")
                PanDatenbankArtWaehlen.Visible = True
                PanDatenbankArtWaehlen.BringToFront()
            Case 10
                InfoAnzeigen("")
                PanFertigmeldung.Visible = True
                PanFertigmeldung.BringToFront()
            Case Else
                Panel_anzeigen(1)
        End Select

    End Sub

    Private Sub LblPfeilZurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPfeilZurueck.Click
        ' Page 3 steps back to 2, page 1 cancels the wizard, and every other page, including 10
        ' and the initial 0, goes back to the start page.
        Select Case MInt_Seitennummer
            Case 1
                Abbruch()
            Case 2
                Panel_anzeigen(1)
            Case 3
                Panel_anzeigen(2)
            Case 4
                Panel_anzeigen(1)
            Case 5
                Panel_anzeigen(1)
            Case 6
                Panel_anzeigen(1)
            Case Else
                Panel_anzeigen(1)
        End Select
    End Sub


#End Region

#Region "SQL_Server_suchen"

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSQLServerSuchen2.Click
        Datenbank_uebernehmen()

    End Sub

    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnServerSuchen2.Click
        Einstellungen_SQL_Server.anlegen = False
        Einstellungen_SQL_Server.ShowDialog()

        If Einstellungen_SQL_Server.abbrechen = False Then
            txtServerSuchen.Text = Einstellungen_SQL_Server.Server
            txtDatenbankNameSuchen.Text = Einstellungen_SQL_Server.Datenbank
            txtAnwenderSuchen.Text = Einstellungen_SQL_Server.Username
            txtKennwortSuchen.Text = Einstellungen_SQL_Server.Kennwort
            chkIntegrierteSicherheitSuchen.Checked = Einstellungen_SQL_Server.integrierteSecurity
            chkDBanlegenSuchen.Checked = Einstellungen_SQL_Server.anlegen

            If FIMANDatenbank.GSQLServer.SQLServerName <> "" And DB_allg_Modul.GBoo_Datenbank_SQL_erstellen = True Then
                ' This overwrites the values just copied from the dialog with the ones held in
                ' FIMANDatenbank.GSQLServer.
                Anzeige_SQLServer_Suchen()
            Else
                btnSQLServerSuchen2.Enabled = False
            End If
        End If
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbFormatSQLExpress.CheckedChanged
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub txtServerSuchen_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtServerSuchen.TextChanged
        ' Only the server text is checked here. ButtonSQL_Freigabe_Suchen also requires a database
        ' name, so the button state depends on which of the two ran last.
        If txtServerSuchen.Text.Length > 0 Then
            btnSQLServerSuchen2.Enabled = True
        Else
            btnSQLServerSuchen2.Enabled = False
        End If
    End Sub


#End Region

    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbSQLCompact.CheckedChanged
        rdbSQLCompact_Click(sender, e)
    End Sub

    Private Sub rdbSQLCompact_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rdbSQLCompact.Click
        ' The format is written to the shared FIMANDatenbank.GSQLServer settings, which
        ' Anzeige_Server and Anzeige_SQLServer_Suchen read.
        FIMANDatenbank.GSQLServer.SQLDatenbankFormat = DatenbankFormat.SQL_Compact

        btnServerSuchen.Visible = False

        ' SQL Compact has no server, so the whole server input block is hidden.
        Server_Anzeige_sichtbar(False)

        Anzeige_Server()
    End Sub

    Private Sub RadioButton1_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFormatSQLCompact.Click
        MFor_Datenbank_Format = DatenbankFormat.SQL_Compact
        btnFormatAuswahl.Enabled = True
    End Sub

    Public Sub New()


        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' This runs after InitializeComponent, so the designer-created controls already exist.
        FarbenFestlegen()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub rdbSQLight_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbSQLight.CheckedChanged
        rdbSQLight_Click(sender, e)
    End Sub

    Private Sub rdbSQLight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rdbSQLight.Click

    End Sub

    Private Sub rdbFormatSQLight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFormatSQLight.Click
    End Sub

    Private Sub BtnDirectoryPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDirectoryPath.Click

        Helper.Pfad_anzeigen_nach_Auswahl(FolderBrowserDialog1, TxtVerzeichnis)

    End Sub

    Private Sub LlLinkSQLServerCompact_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LlLinkSQLServerCompact.LinkClicked
        Internet_Modul.Internet_aufrufen(Konstante.Link_SQLServer_Compact())
    End Sub


End Class
