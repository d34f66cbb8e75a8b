Imports System.ComponentModel
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Three-page wizard for choosing a SQL Server and a database. Results are left in the public
''' properties, and abbrechen tells the caller whether the dialog was cancelled.
''' </summary>
Public Class Einstellungen_SQL_Server

#Region "Eigenschaften"

    Public Property Server As String
    Public Property Datenbank As String
    Public Property Username As String
    Public Property Kennwort As String
    Public Property integrierteSecurity As Boolean
    Public Property FIMANgefunden As Boolean     'Wenn True the FIMAN-Datenbank wurde in Verbindung mit dem Start gefunden
    Public Property anlegen As Boolean
    Public Property abbrechen As Boolean

    Private WithEvents mCMservers As CurrencyManager
    Private WithEvents mCMdatabases As CurrencyManager
    Private WithEvents mCMtables As CurrencyManager
    Private WithEvents mDVdata As DataView
    Private WithEvents mCMdata As CurrencyManager
    Private mDTservers As DataTable
    Private mDVservers As DataView

    Private mDTDataBases As DataTable
    Private mDVDataBases As DataView

    Private mDTtables As DataTable
    Private mDVtables As DataView

    Private mDTdata As DataTable
    Private mCon As SqlConnection
    Private mDA As New SqlDataAdapter
    Private mTT As New ToolTip
    Private mTTText As String = "Neue Suche nach SQL-Servern"
    Private WithEvents mBGW As BackgroundWorker   'unsichtbar im WinForms-Designer rein
    Private MInt_AnfaengerMenueNummer As Integer = 0

#End Region

#Region "Handled Events"

    ''' <summary>
    ''' An open connection is closed and disposed when the dialog closes in any way.
    ''' </summary>
    Private Sub Einstellungen_SQL_Server_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If IsOpen(mCon) Then
            mCon.Close()
            mCon.Dispose()
        End If
    End Sub

#End Region

#Region "Methoden Farbe Festlegen"

    ''' <summary>
    ''' Setzt die Properties der Controls, die keinem Forms.Designer (HBCI-Maker) abgespeichert sind.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub

    ''' <summary>
    ''' Die Properties der Controls werden einer zentralen Änderung unterzogen (ab V.10.01.11)
    ''' </summary>
    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        'Transparenz setzen
        Me.Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Kleiner)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Kleiner)

        FIMANFarben.ListBoxAnpassung(Me.lbDatenbanken, True, FormArt.Kleiner, BorderStyle.None, FormName.Keiner)
        FIMANFarben.ListBoxAnpassung(Me.lbServer, True, FormArt.Kleiner, BorderStyle.None, FormName.Keiner)

        FIMANFarben.ButtonAnpassung(Me.btnAbbrechen, FormArt.Kleiner, True)
        FIMANFarben.ButtonAnpassung(Me.btnAbbrechen3, FormArt.Kleiner, True)
        FIMANFarben.ButtonAnpassung(Me.btnFertig, FormArt.Kleiner, True)
        FIMANFarben.ButtonAnpassung(Me.btnListServers, FormArt.Kleiner, True)
        FIMANFarben.ButtonAnpassung(Me.btnVerbinden, FormArt.Kleiner, False)
        FIMANFarben.ButtonAnpassung(Me.btnWeiter1, FormArt.Kleiner, True)
        FIMANFarben.ButtonAnpassung(Me.btnWeiter2, FormArt.Kleiner, True)
        FIMANFarben.ButtonAnpassung(Me.btnZurueck2, FormArt.Kleiner, True)
        FIMANFarben.ButtonAnpassung(Me.btnZurueck3, FormArt.Kleiner, True)

        FIMANFarben.ListViewAnpassung(Me.DGVsrv, True, FormArt.Kleiner)

    End Sub

#End Region

#Region "Methoden"

    Private Sub Einstellungen_SQL_Server_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.lbServer.Items.Clear()

            Me.lbDatenbanken.Items.Clear()
            ' The password is masked in the text box.
            Me.txtPwd.UseSystemPasswordChar = True

            Try
                With Me.mTT
                    .AutomaticDelay = 300
                    .AutoPopDelay = 3000
                    .InitialDelay = 300
                    .IsBalloon = True
                    .ShowAlways = True
                    .ToolTipIcon = ToolTipIcon.Info
                    .ToolTipTitle = "SQL-Server suchen"
                End With
                Me.mTT.SetToolTip(Me.btnListServers, Me.mTTText)

                'DataGridView konfigurieren 
                With Me.DGVsrv
                    .AllowUserToDeleteRows = False
                    .AllowUserToOrderColumns = False
                    .AllowUserToResizeRows = False
                    .ReadOnly = True
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .MultiSelect = False
                End With


                ' anlegen is read only here, so the caller must set it before the form loads.
                If anlegen = False Then
                    panDatenbanken.Enabled = True
                Else
                    panDatenbanken.Enabled = False
                End If


                btnVerbinden.Enabled = False
                btnListServers.Enabled = False
                ' Setting Checked raises CheckStateChanged, which disables the user and password
                ' fields for Windows login.
                chkIntSec.Checked = True

                Panel_ausblenden(PanelInfo)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Einstellungen_SQL_Server:Load", ex, ex.Message, True, True, False)

            End Try

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_SQL_Server:Load2", ex, ex.Message, True, True, False)

        End Try
    End Sub

    Private Sub cmdListServers_Click(sender As Object, e As EventArgs) _
        Handles btnListServers.Click
        Try

            ' The old server list is unbound before the search, so stale rows do not stay visible
            ' if the search fails.
            DGVsrv.DataSource = Nothing
            lbServer.DataSource = Nothing
            DGVsrv.Invalidate()
            lbServer.Invalidate()
            FindSQLservers()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_SQL_Server:btnListServers_Click", ex, ex.Message, True, True, False)

        End Try
    End Sub

    Private Sub mCMservers_PositionChanged(sender As Object,
        e As EventArgs) _
        Handles mCMservers.PositionChanged

        ' Position is -1 when the server list is empty.
        btnVerbinden.Enabled = mCMservers.Position > -1
    End Sub

    Private Sub cmdConnect_Click(sender As Object, e As EventArgs) _
        Handles btnVerbinden.Click
        ' One button serves both actions. When connected it disconnects and resets the database
        ' step; otherwise it connects. SetMode afterwards sets the caption from the real state, so
        ' a failed connect still shows "Verbinden".
        If IsOpen(mCon) Then
            mCon.Close()

            Me.lbDatenbanken.DataSource = Nothing
            Me.lbDatenbanken.Enabled = False
            Me.lbDatenbanken.Enabled = False
            Me.lblDBnichtGefunden.Visible = False
            Me.lblDBgefunden.Visible = False
            Me.btnFertig.Enabled = False
            Me.Command3.Enabled = False

            Me.lbDatenbanken.Enabled = False

            Me.btnWeiter2.Enabled = False

        Else
            ConnectServer(sender, e)
            Me.lbDatenbanken.Enabled = True

            ' When anlegen is False, Weiter and Fertig stay disabled until a database is clicked
            ' in lbDatenbanken_Click.
            If anlegen = False Then
                Me.btnWeiter2.Enabled = False
                Me.btnFertig.Enabled = False
            Else
                Me.btnWeiter2.Enabled = IsOpen(mCon)
                Me.btnFertig.Enabled = IsOpen(mCon)
            End If
        End If

        SetMode()
    End Sub

    Private Sub chkIntSec_CheckStateChanged(sender As Object, e As EventArgs) _
        Handles chkIntSec.CheckStateChanged
        txtUserID.Enabled = Not chkIntSec.Checked
        txtPwd.Enabled = txtUserID.Enabled
    End Sub

    Private Sub mCMdatabases_PositionChanged(sender As Object,
        e As EventArgs) _
        Handles mCMdatabases.PositionChanged

        Dim Cnn As SqlConnection = OpenConnection()
        If Cnn IsNot Nothing Then
            Dim DT As DataTable = Cnn.GetSchema("Tables", Nothing)

            ' The previous connection is closed before being replaced, so mCon holds at most one
            ' open connection. If OpenConnection fails, mCon is left unchanged.
            If IsOpen(mCon) Then mCon.Close()
            mCon = Cnn

        End If

    End Sub

    Private Sub mDVdata_ListChanged(sender As Object,
        e As ListChangedEventArgs) _
        Handles mDVdata.ListChanged
        ' Each list change is written straight to the server through mDA. GetChanges returns
        ' Nothing when nothing changed. AcceptChanges follows Update so the same rows are not sent
        ' again.
        Dim DT As DataTable = mDTdata.GetChanges()
        If DT IsNot Nothing Then
            If DT.Rows.Count > 0 Then
                mDA.Update(DT)
                mDTdata.AcceptChanges()
            End If
        End If
    End Sub

    Private Sub cmdListServers_MouseDown(sender As Object,
        e As MouseEventArgs)
        Me.mTT.Hide(Me.btnListServers)
    End Sub

    Private Sub cmdListServers_MouseEnter(sender As Object,
        e As EventArgs)
        Me.mTT.Show(Me.mTTText, Me.btnListServers,
            Me.btnListServers.ClientSize.Width - 4,
            Me.btnListServers.ClientSize.Height - 4, 3000)
    End Sub

    Private Sub cmdListServers_MouseLeave(sender As Object,
        e As EventArgs)
        Me.mTT.Hide(Me.btnListServers)
    End Sub

    Private Function IsOpen(Cnn As SqlConnection) As Boolean
        Dim Open As Boolean = False
        If Cnn IsNot Nothing Then
            ' ConnectionState is tested as a bit flag, so any state that includes Open counts as
            ' open.
            Open = (Cnn.State And ConnectionState.Open) = ConnectionState.Open
        End If
        Return Open
    End Function

    Private Sub FindSQLservers()
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.btnListServers.Enabled = False
            Me.btnVerbinden.Enabled = False
            Me.lblInfoText.Text = "Suche SQL-Server, bitte warten..."
            ' GetDataSources blocks the UI thread, so the label is painted before the search
            ' starts.
            Me.lblInfoText.Refresh()

            Dim dsources As SqlDataSourceEnumerator = SqlDataSourceEnumerator.Instance
            Me.mDTservers = dsources.GetDataSources

            Me.mDVservers = New DataView(Me.mDTservers)
            ' Assigning the WithEvents field attaches PositionChanged to the manager of the new
            ' view; every search builds a new DataView and so gets a new manager.
            Me.mCMservers = CType(Me.BindingContext(Me.mDVservers), CurrencyManager)
            With Me.mDVservers
                .AllowNew = False
                .AllowEdit = False
                .AllowDelete = False
            End With

            With Me.DGVsrv
                .Enabled = Me.mDVservers.Count > 0
                .DataSource = Me.mDVservers
                .ReadOnly = True
            End With

            With Me.lbServer
                .Enabled = Me.mDVservers.Count > 0
                .DataSource = Me.mDVservers
                .DisplayMember = Me.mDVservers.Table.Columns(0).ColumnName
            End With
            Me.Cursor = Cursors.Default

            If Me.mDVservers.Count > 0 Then
                ' A new CurrencyManager over a non-empty list may already sit at 0, so
                ' PositionChanged may not fire; the handler is called directly so btnVerbinden
                ' still gets enabled.
                Me.mCMservers.Position = 0
                Me.mCMservers_PositionChanged(Me.mCMservers, New EventArgs)
            End If

            Me.btnListServers.Enabled = True
            Me.lblInfoText.Text = "Ende der Datenbank-Suche"

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.btnListServers.Enabled = True
            Fehler.Anzeige("ERROR", "Einstellungen_SQL_Servers:FinSQLservers", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Function OpenConnection() As SqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim Host As String
        Dim Builder As New SqlConnectionStringBuilder
        With Builder
            ' Column 0 of the enumerator table is the server name and column 1 the instance name,
            ' which is DBNull for a default instance. For example "PC1" with instance "SQLEXPRESS"
            ' becomes "PC1\SQLEXPRESS", while "PC1" with DBNull stays "PC1". Position must be
            ' above -1 here.
            Host = Me.mDVservers(Me.mCMservers.Position)(0).ToString
            Dim instName As Object = Me.mDVservers(Me.mCMservers.Position)(1)
            If instName IsNot DBNull.Value Then
                Host &= "\" & instName.ToString
            End If

            .DataSource = Host

            ' On the first connect the database list is still unbound and empty, so no
            ' InitialCatalog is set and the login's default database is used.
            If Me.lbDatenbanken.Text.Length > 0 Then
                .InitialCatalog = Me.lbDatenbanken.Text
            End If
            .IntegratedSecurity = Me.chkIntSec.Checked
            ' With PersistSecurityInfo False, the password is not returned by ConnectionString
            ' once the connection is open.
            .PersistSecurityInfo = False

            If .IntegratedSecurity = False Then
                .UserID = Me.txtUserID.Text
                .Password = Me.txtPwd.Text
            End If
        End With

        Dim conStr As String = Builder.ConnectionString
        Dim Cnn As New SqlConnection(conStr)
        Try
            Cnn.Open()
        Catch ex As Exception
            Me.ShowMsgBox(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure the message is shown and Nothing is returned, so every caller has to
            ' check for Nothing. The cursor is reset in both cases.
            Cnn = Nothing
        End Try
        Me.Cursor = Cursors.Default
        Return Cnn
    End Function

    Private Sub ConnectServer(sender As Object, e As EventArgs)

        Dim Cnn As SqlConnection = OpenConnection()
        Dim ZaehlerTest As Integer = 0

        If Cnn IsNot Nothing Then
            Try
                ' The first column of the "Databases" schema table is database_name, which is used
                ' below as DisplayMember.
                Dim DT As DataTable = Cnn.GetSchema("DataBases")

                mDTDataBases = DT
                mDVDataBases = New DataView(mDTDataBases)

                mCMdatabases = CType(Me.BindingContext(Me.mDVDataBases), CurrencyManager)
                mCon = Cnn
                ' Server is taken from the open connection, so it holds the host string built in
                ' OpenConnection, including any "\instance".
                Server = Cnn.DataSource

                With Me.lbDatenbanken
                    .DisplayMember = Me.mDTDataBases.Columns(0).ColumnName
                    .DataSource = Me.mDVDataBases
                    .Enabled = Me.mCMdatabases.Count > 0
                End With

                For Each row As DataRow In DT.Rows
                    Dim DatenbankName As String = row("database_name").ToString

                    If DatenbankName = "FIMAN" Then
                    End If

                Next

                If Me.mCMdatabases.Count > 0 Then
                    ' The database list is now bound, so lbDatenbanken.Text is the first database.
                    ' The handler reopens the connection with that database as InitialCatalog and
                    ' replaces mCon.
                    Me.mCMdatabases_PositionChanged(Nothing, Nothing)
                End If
                ' On success the connection stays open as mCon. Only the failure path below closes
                ' it and clears the list.
                Return
            Catch ex As Exception
                Me.ShowMsgBox(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            If IsOpen(Cnn) Then Cnn.Close()
        End If
        Me.lbDatenbanken.DataSource = Nothing
        Me.lbDatenbanken.Invalidate()


    End Sub

    Private Function ShowMsgBox(ByVal Msg As String,
    Optional ByVal Buttons As MessageBoxButtons = MessageBoxButtons.OK,
    Optional ByVal Icon As MessageBoxIcon = MessageBoxIcon.Information) _
    As DialogResult
        ' The message box caption is the executable's file name.
        Return MessageBox.Show(Me, Msg,
            Path.GetFileName(Application.ExecutablePath),
            Buttons, Icon)

    End Function

    Private Sub OpenTable()

        'Read Tabledata into DataTable
        If Me.cboTables.SelectedIndex > -1 Then
            If IsOpen(mCon) Then

                Dim Str As String = "SELECT * From " & New SqlCommandBuilder().QuoteIdentifier(cboTables.Text)

                Me.mDA.SelectCommand = New SqlCommand(Str, Me.mCon)

                Dim Builder As New SqlCommandBuilder(Me.mDA)
                Builder.ConflictOption = ConflictOption.OverwriteChanges
                Dim DT As New DataTable

                Try
                    Me.mDA.MissingMappingAction = MissingMappingAction.Passthrough
                    Me.mDA.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    ' With AddWithKey, FillSchema loads the primary key. SqlCommandBuilder needs
                    ' that key to generate update and delete commands.
                    Me.mDA.FillSchema(DT, SchemaType.Source)
                    Me.mDA.Fill(DT)
                Catch ex As Exception
                    Me.ShowMsgBox("Sub OpenTable" & ControlChars.CrLf & ex.Message,
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End Try
                Me.mDTdata = DT
                Me.mDVdata = New DataView(Me.mDTdata)
                Me.mCMdata = CType(Me.BindingContext(Me.mDVdata),
                CurrencyManager)
                If Me.mDTdata.PrimaryKey.Length < 1 Then _
                    Me.ShowMsgBox("Tabelle '" & Me.cboTables.Text & "' " &
                        "enthält kein Primärschlüsselfeld." & ControlChars.CrLf &
                        "Änderungen an den Daten dieser Tabelle sind nicht " &
                        "möglich.", MessageBoxButtons.OK,
                    MessageBoxIcon.Information)
                ' Editing can only be switched on when a primary key exists. The grid always
                ' starts read-only.
                Me.chkReadOnly.Enabled = Me.mDTdata.PrimaryKey.Length > 0
                Me.chkReadOnly.Checked = True
                With Me.DGV
                    .DataSource = Me.mDVdata
                    .AutoResizeColumns()
                    .Enabled = True
                    .Visible = True
                    .ReadOnly = Me.chkReadOnly.Checked
                    .AllowUserToAddRows = Not .ReadOnly
                    .AllowUserToDeleteRows = .AllowUserToAddRows
                End With
            End If
        End If
    End Sub

    Private Sub SetMode()
        'Toggle Buttons
        Dim Oper() As String = {"Verbinden", "Trennen"}
        If IsOpen(mCon) Then
            Me.btnVerbinden.Text = Oper(1)
        Else
            Me.btnVerbinden.Text = Oper(0)
        End If

        ' Bool is True while disconnected. Server choice and login fields can only be changed
        ' then.
        Dim Bool As Boolean = Not IsOpen(mCon)

        'Toggle Server selection
        Me.btnListServers.Enabled = Bool
        Me.DGVsrv.Enabled = Bool
        Me.lbServer.Enabled = Bool

        'Toggle Entry for security, database and tables
        Me.chkIntSec.Enabled = Bool
        Me.txtUserID.Enabled = Bool AndAlso Not Me.chkIntSec.Checked
        Me.txtPwd.Enabled = Bool AndAlso Not Me.chkIntSec.Checked


    End Sub

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        abbrechen = False
        Modul_Ende()
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnAbbrechen3.Click
        Modul_Abbrechen()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnFertig.Click
        abbrechen = False
        Modul_Ende()
    End Sub

    Public Sub Modul_Abbrechen()

        _Server = ""
        _Datenbank = ""
        _Username = ""
        _Kennwort = ""
        _integrierteSecurity = False
        _FIMANgefunden = False   'Wenn True, wurde in Verbindung mit dem Start die FIMAN-Datenbank gefunden
        FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, Hauptmenue_MDIForm.NotifyIcon1)
        abbrechen = True
        Me.Close()

    End Sub

    Public Sub Modul_Ende()
        ' Server is not set here; it keeps the value from the last successful connect. User name
        ' and password are copied even for Windows login, so callers should check
        ' integrierteSecurity.
        _Datenbank = lbDatenbanken.Text
        _Username = txtUserID.Text
        _Kennwort = txtPwd.Text
        _integrierteSecurity = chkIntSec.Checked
        _FIMANgefunden = False    'Wenn True, wurde in Verbindung mit dem Start die FIMAN-Datenbank gefunden

        Me.Close()
    End Sub

    Private Sub cboTables_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cboTables.SelectedIndexChanged
        If Me.cboTables.SelectedIndex > -1 Then OpenTable()
    End Sub

    Private Sub chkReadOnly_CheckStateChanged(sender As Object, e As EventArgs) _
    Handles chkReadOnly.CheckStateChanged
        With Me.DGV
            .ReadOnly = Me.chkReadOnly.Checked
            .AllowUserToAddRows = Not .ReadOnly
            .AllowUserToDeleteRows = .AllowUserToAddRows
        End With
    End Sub

    ''' <summary>
    ''' Exactly one of the three wizard panels is visible after this call.
    ''' </summary>
    Public Sub Panel_ausblenden(ByVal pan As Panel)
        PanelInfo.Visible = False
        PanelServerSuche.Visible = False
        PanelServerAnlegen.Visible = False

        pan.Visible = True
    End Sub

#End Region

#Region "Behandel Events 4.05"

    ''' <summary>
    ''' Modul_Abbrechen, called through Command2_Click, also sets abbrechen to True and closes the
    ''' form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        abbrechen = True
        Command2_Click(sender, e)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnWeiter1.Click
        Try

            MInt_AnfaengerMenueNummer = 2
            BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
            ' Show and Refresh paint the search panel before FindSQLservers blocks the UI thread.
            Me.Show()
            Me.Refresh()

            FindSQLservers()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_SQL_Server:btnWeiter1_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles btnZurueck3.Click
        Panel_ausblenden(PanelServerSuche)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs)
        Panel_ausblenden(PanelServerAnlegen)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs)
        Panel_ausblenden(PanelServerSuche)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnZurueck2.Click
        Panel_ausblenden(PanelInfo)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnWeiter2.Click
        MInt_AnfaengerMenueNummer = 3
        BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
    End Sub

    Private Sub lbServer_Click(sender As Object, e As EventArgs) Handles lbServer.Click
        btnVerbinden.Enabled = True
    End Sub

    Private Sub lbDatenbanken_Click(sender As Object, e As EventArgs) Handles lbDatenbanken.Click

        ' The chosen database is stored on click, before Modul_Ende copies it again.
        _Datenbank = lbDatenbanken.Text

        btnWeiter2.Enabled = True
        btnFertig.Enabled = True

    End Sub

    ''' <summary>
    ''' 1 shows the info page, 2 the server search and 3 the finish page. Any other number changes
    ''' nothing.
    ''' </summary>
    Public Sub BenutzerModul_Anzeige(LInt_Nummer As Integer)

        Select Case LInt_Nummer
            Case 1
                Panel_ausblenden(PanelInfo)
                LblPfeilZurueck.Enabled = False
                Label24.Text = "Datenbank"
            Case 2
                LblPfeilZurueck.Enabled = True
                Panel_ausblenden(PanelServerSuche)
                Label24.Text = "Server suchen"
            Case 3
                LblPfeilZurueck.Enabled = True
                Panel_ausblenden(PanelServerAnlegen)
                Label24.Text = "Assistenten beenden"

        End Select

    End Sub

#End Region


End Class
