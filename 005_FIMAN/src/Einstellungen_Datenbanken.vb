Imports System.Windows.Forms

Public Class Einstellungen_Datenbanken
    ''' <summary>
    ''' Everything except the file name and path is Shared, so it outlives the dialog and other code
    ''' can read it without an instance. Dateiname and DateiPfad belong to one instance and start
    ''' empty in a new one.
    ''' </summary>
    Private Shared MSQLDatenbankFormat As DatenbankFormat
    Private MDateiname As String
    Private MDateiPfad As String
    Private Shared MSQLServerName As String
    Private Shared MSQLServerDatabaseName As String
    Private Shared MSQLServerUserPW As String
    Private Shared MSQLServerUsername As String
    Private Shared MSQLServerintegrierteSicherheit As Boolean
    Private Shared MButtonEnde As ButtonKlickArt

    Public Property Dateiname() As String
        Get
            Return MDateiname
        End Get
        Set(ByVal value As String)
            MDateiname = value
        End Set
    End Property

    Public Property DateiPfad() As String
        Get
            Return MDateiPfad
        End Get
        Set(ByVal value As String)
            MDateiPfad = value
        End Set
    End Property

    Public Shared Property SQLDatenbankFormat() As DatenbankFormat
        Get
            Return MSQLDatenbankFormat
        End Get
        Set(ByVal value As DatenbankFormat)
            MSQLDatenbankFormat = value
        End Set
    End Property

    Public Shared Property SQLServerName() As String
        Get
            Return MSQLServerName
        End Get
        Set(ByVal value As String)
            MSQLServerName = value
        End Set
    End Property

    Public Shared Property SQLServerDatabaseName() As String
        Get
            Return MSQLServerDatabaseName
        End Get
        Set(ByVal value As String)
            MSQLServerDatabaseName = value
        End Set
    End Property

    Public Shared Property SQLServerUserPW() As String
        Get
            Return MSQLServerUserPW
        End Get
        Set(ByVal value As String)
            MSQLServerUserPW = value
        End Set
    End Property

    Public Shared Property SQLServerUsername() As String
        Get
            Return MSQLServerUsername
        End Get
        Set(ByVal value As String)
            MSQLServerUsername = value
        End Set
    End Property

    Public Shared Property SQLServerintegrierteSicherheit() As Boolean
        Get
            Return MSQLServerintegrierteSicherheit
        End Get
        Set(ByVal value As Boolean)
            MSQLServerintegrierteSicherheit = value
        End Set
    End Property

    Public Shared Property ButtonEnde() As ButtonKlickArt
        Get
            Return MButtonEnde
        End Get
        Set(ByVal value As ButtonKlickArt)
            MButtonEnde = value
        End Set
    End Property
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            MSQLDatenbankFormat = MSQLDatenbankFormat
            MSQLServerName = txtDatenbankServer.Text
            MSQLServerDatabaseName = txtDatenbankName.Text
            MSQLServerUserPW = txtDatenbankKennwort.Text
            MSQLServerUsername = txtDatenbankAnwender.Text
            MSQLServerintegrierteSicherheit = chkDatenbankIntegrierteSicherheit.Checked

            MDateiname = txtDateiname.Text
            MDateiPfad = txtPfad.Text

            FIMANParameter.Parameter_Datenbanken_Format_speichern(FIMANDatenbank.GSQLServer, Hauptmenue_MDIForm.NotifyIcon1)
            FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, Hauptmenue_MDIForm.NotifyIcon1)

            ' ButtonEnde becomes OK only after both saves succeed. If either throws, the error is
            ' shown, the form stays open and ButtonEnde keeps its previous value.
            MButtonEnde = ButtonKlickArt.OK

            ' The menu is refreshed before the dialog closes, while the new settings are already
            ' in the shared fields.
            FIBU_Global.Menue_Update()
            Me.Close()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Einstellungen_Datenbanken:Command3_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Nothing is copied back from the text boxes, so the shared settings keep their previous
        ' values. Closing the window another way leaves ButtonEnde as it was.
        MButtonEnde = ButtonKlickArt.Abbrechen
        Me.Close()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSQLExpress.CheckedChanged

        MSQLDatenbankFormat = DatenbankFormat.SQLExpress
        btnServerSuchen.Visible = True

        Server_Anzeige_sichtbar(True)
        Button_Freigabe()
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSQLServer.CheckedChanged
        MSQLDatenbankFormat = DatenbankFormat.SQLServer
        btnServerSuchen.Visible = True

        Server_Anzeige_sichtbar(True)
        Button_Freigabe()
    End Sub


    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen

        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Haupt)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Haupt)
        FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.Haupt, True)
        FIMANFarben.ButtonAnpassung(btnOK, FormArt.Haupt, True)
        FIMANFarben.ButtonAnpassung(btnServerSuchen, FormArt.Haupt, True)
        FIMANFarben.ButtonAnpassung(btnPfad, FormArt.Haupt, False)

        ' SchriftanpassungenAlle recolours every label, so this one is set back to black to stay
        ' readable on its yellow background.
        lblInfoProvider.ForeColor = Color.Black

    End Sub

    Private Sub Einstellungen_Datenbanken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Info_Zeile("INFO", "Datenbank-Einstellungen wurden aufgerufen", "", False)
            FIMANDatenbank.GSQLServer = FIMANParameter.Parameter_Datenbanken_laden(INI_Mandanten_Namen(GMandant), Hauptmenue_MDIForm.NotifyIcon1)
            'Datenbank-Format
            Select Case MSQLDatenbankFormat
                Case DatenbankFormat.SQLCompact
                    ' Setting Checked here raises that button's CheckedChanged. That stores the
                    ' format, switches the panels and runs Button_Freigabe. It does not raise
                    ' Click, so the server default from RadioButton2_Click is not applied on load.
                    Me.rdbSQLCompact.Checked = True
                Case DatenbankFormat.SQLExpress
                    Me.rdbSQLExpress.Checked = True
                Case DatenbankFormat.SQLServer
                    Me.rdbSQLServer.Checked = True
                ' No button gets checked here, so the panels keep their designer visibility.
                Case Else
            End Select

            'Datenbank-Einstellungen
            txtDatenbankServer.Text = MSQLServerName
            ' The server and name boxes are filled after the format is set. Their TextChanged
            ' handlers then run Button_Freigabe again, so btnOK reflects the loaded values.
            txtDatenbankName.Text = MSQLServerDatabaseName
            txtDatenbankKennwort.Text = MSQLServerUserPW
            txtDatenbankAnwender.Text = MSQLServerUsername

            txtDateiname.Text = MDateiname
            txtPfad.Text = MDateiPfad

            chkDatenbankIntegrierteSicherheit.Checked = MSQLServerintegrierteSicherheit

            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_EinstellungenDatenbanken")
            Me.BringToFront()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Einstellungen_Datenbanken_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_EinstellungenDatenbanken")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServerSuchen.Click

        Try
            ' Uses the shared default instance. The results are read from its properties after
            ' ShowDialog returns.
            Einstellungen_SQL_Server.anlegen = False
            Einstellungen_SQL_Server.Panel_ausblenden(Einstellungen_SQL_Server.PanelInfo)
            Einstellungen_SQL_Server.ShowDialog()
            ' On cancel the current entries, including the password and the integrated security
            ' flag, stay untouched.
            If Einstellungen_SQL_Server.abbrechen = False Then
                txtDatenbankServer.Text = Einstellungen_SQL_Server.Server
                txtDatenbankName.Text = Einstellungen_SQL_Server.Datenbank
                txtDatenbankAnwender.Text = Einstellungen_SQL_Server.Username
                txtDatenbankKennwort.Text = Einstellungen_SQL_Server.Kennwort
                chkDatenbankIntegrierteSicherheit.Checked = Einstellungen_SQL_Server.integrierteSecurity
                Button_Freigabe()
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Einstellungen_Datenbanken:btnSreverSuchen_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Server_Anzeige_sichtbar(ByVal LBoo_Sichtbar As Boolean)

        ' The server panel and the path panel are always shown opposite to each other.
        panServer.Visible = LBoo_Sichtbar
        panPfad.Visible = Not LBoo_Sichtbar

        Label11.Visible = LBoo_Sichtbar
        Label20.Visible = LBoo_Sichtbar
        Label21.Visible = LBoo_Sichtbar
        Label16.Visible = LBoo_Sichtbar

        txtDatenbankServer.Visible = LBoo_Sichtbar
        txtDatenbankName.Visible = LBoo_Sichtbar
        txtDatenbankAnwender.Visible = LBoo_Sichtbar
        txtDatenbankKennwort.Visible = LBoo_Sichtbar
        chkDatenbankIntegrierteSicherheit.Visible = LBoo_Sichtbar

    End Sub


    Public Sub Button_Freigabe()

        Select Case MSQLDatenbankFormat
            Case DatenbankFormat.SQLExpress
                ' OK is enabled only when both server and database name are non-empty. Whitespace
                ' alone counts as non-empty.
                If txtDatenbankServer.Text <> "" And txtDatenbankName.Text <> "" Then
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                End If
                lblInfoProvider.Text =
                    "Sie müssen im Netzwerk einen SQL-Server haben oder lokal SQL-Server-Express installiert haben."
                lblInfoProvider.Visible = True
            Case DatenbankFormat.SQLServer
                If txtDatenbankServer.Text <> "" And txtDatenbankName.Text <> "" Then
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                End If
                lblInfoProvider.Text =
                    "Sie müssen im Netzwerk einen SQL-Server haben oder lokal SQL-Server-Express installiert haben."
                lblInfoProvider.Visible = True
            ' For other formats, btnOK and the info label keep whatever state they last had.
            Case Else
        End Select
    End Sub

    Private Sub Label10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatenbankServer.TextChanged
        Button_Freigabe()
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatenbankName.TextChanged
        Button_Freigabe()
    End Sub


    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSQLExpress.Click
        ' Offers the Express default server only when the stored name is blank after trimming.
        ' Either branch overwrites any unsaved edit in the box.
        If MSQLServerName.Trim = "" Then
            txtDatenbankServer.Text = FIMANDatenbank.GCStr_SQLServerName_Express
        Else
            txtDatenbankServer.Text = MSQLServerName
        End If
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSQLServer.Click
        txtDatenbankServer.Text = MSQLServerName

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub

    Private Sub rdbSQLCompact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSQLCompact.CheckedChanged
        MSQLDatenbankFormat = DatenbankFormat.SQLCompact
        btnServerSuchen.Visible = False
        Server_Anzeige_sichtbar(False)
        Button_Freigabe()
    End Sub

    Private Sub rdbSQLCompact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSQLCompact.Click
        ' Clicking a file-based format restores the stored path and discards a path typed since
        ' loading.
        txtPfad.Text = MDateiPfad
    End Sub

    Private Sub rdbAccess97_Click(sender As Object, e As EventArgs) Handles rdbAccess97.Click
        txtPfad.Text = MDateiPfad
    End Sub

    Private Sub rdbAccess2007_Click(sender As Object, e As EventArgs) Handles rdbAccess2007.Click
        txtPfad.Text = MDateiPfad
    End Sub

    Private Sub btnPfad_Click(sender As Object, e As EventArgs) Handles btnPfad.Click
        Einstellungen_Pfadauswahl.ShowDialog()
        ' An empty result leaves the current path in place.
        If Einstellungen_Pfadauswahl.Pfadname <> "" Then
            txtPfad.Text = Einstellungen_Pfadauswahl.Pfadname
        End If
    End Sub

End Class
