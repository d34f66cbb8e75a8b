#Disable Warning IDE1006 ' Benennungsstile
#Disable Warning IDE0079 ' Unnötige Unterdrückung entfernen
Option Strict Off
Option Explicit On

Imports FIMANFassade
Imports FIMANHost
Partial Public Class DB_Assistent_suchen
    Inherits System.Windows.Forms.Form
#Enable Warning IDE1006 ' Benennungsstile

#Enable Warning IDE0079 ' Unnötige Unterdrückung entfernen

#Region "Eigenschaften"
        Public Property anlegen() As Boolean

        Public Property offen() As Boolean

        Public Property Datenbank_Datei_Name() As String
            Get
                Return _MStr_Datenbank_Datei_Name
            End Get
            Set(ByVal Value As String)
                _MStr_Datenbank_Datei_Name = Value
            End Set
        End Property
        Public Property Datenbank_Datei_Name_Beschriftung() As String
            Get
                Return _MStr_Datenbank_Datei_Name_Beschriftung
            End Get
            Set(ByVal Value As String)
                _MStr_Datenbank_Datei_Name_Beschriftung = Value
            End Set
        End Property


        Public Property Datenbank_DateiSuche_Name() As String
            Get
                Return _MStr_Datenbank_DateiSuche_Name
            End Get
            Set(ByVal Value As String)
                _MStr_Datenbank_DateiSuche_Name = Value
            End Set
        End Property
        Public Property Datenbank_DateiSuche_Pfad() As String
            Get
                Return _MStr_Datenbank_DateiSuche_Pfad
            End Get
            Set(ByVal Value As String)
                _MStr_Datenbank_DateiSuche_Pfad = Value
            End Set
        End Property

        Public Property abbrechen() As Boolean
#End Region

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Abbruch()
    End Sub
    ''' <summary>
    ''' This sets the cancel state, clears the MDB create flag and then closes the form. It is
    ''' public so the dialog can also be cancelled from outside.
    ''' </summary>
    Public Sub Abbruch()
        GBoo_Datenbank_MDB_erstellen = False
        _abbrechen = True
        Me.Close()
    End Sub

#Region "neuer Farbcode"

''' <summary>
''' This applies the application's colour scheme to the form, the list and each button.
''' </summary>
Public Sub FarbenFestlegen()

    ' Double buffering cuts flicker while the panels are swapped.
    DoubleBuffered = True
    Me.Opacity = FIMANFarben.Opacity_auslesen()
    FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Hauptmasken)
    FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Hauptmasken)
        FIMANFarben.ListBoxAnpassung(List1, True, FormArt.Hauptmasken, System.Windows.Forms.BorderStyle.None, FormName.keine)
    FIMANFarben.ButtonAnpassung(btnCancel, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(Button2, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(BtnWeiterDBDatei, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnZielPfad, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(BtnVerzeichnis, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnServerSuchen, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnSQLServerSuchenZurueck, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(Me.Button9, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(Me.btnFormatAuswahl, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(Me.BtnServerSuchen2, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(Me.Button13, FormArt.Hauptmasken, True)

    FIMANFarben.ButtonAnpassung(btnErstellen, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(Command2, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnSuchen, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnPfadSuche, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnZielPfadUebernehmen, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnZielPfadZurueck, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnPfadSucheZurueck, FormArt.Hauptmasken, True)


    FIMANFarben.ButtonAnpassung(Command13, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnSQLServerSuchen2, FormArt.Hauptmasken, True)
    FIMANFarben.ButtonAnpassung(btnSQLServerSuchen, FormArt.Hauptmasken, True)

    FIMANFarben.ButtonAnpassung(BtnFertig, FormArt.Hauptmasken, True)
    ' These colours are set after the scheme is applied, so the provider notice stays black on
    ' yellow whatever the scheme sets.
    lblInfoProvider.ForeColor = Color.Black
    lblInfoProvider.BackColor = Color.Yellow

End Sub
#End Region


Private Sub DB_Assistent_suchen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Info_Zeile("INFO", "Datenbanken anlegen oder suchen", "", False)
    ' The radio button is preselected from the stored format. A format not listed here leaves
    ' every button unchecked.
    Select Case FIMANDatenbank.GSQLServer.SQLDatenbankFormat
        Case DatenbankFormat.SQLServerCompact
            rdbSQLCompact.Checked = True
        Case DatenbankFormat.Access97
            rdbAccess97.Checked = True
        Case DatenbankFormat.SQLServerExpress
            rdbSQLExpress.Checked = True
        Case DatenbankFormat.SQLServerFull
            rdbSQLServer.Checked = True
    End Select
    ' The dialog always opens on page 1, whatever the stored format is.
    Panel_anzeigen(1)


    Me.LabelTitel.BackColor = Color.Transparent

    Label1.BackColor = Color.Transparent
    ' These values are read once at load time, so the search path and name must be set before the
    ' form is shown.
    txtDateiPfad.Text = _MStr_Datenbank_DateiSuche_Pfad
    Label14.Text = _MStr_Datenbank_DateiSuche_Name
    Label9.Text = _MStr_Datenbank_DateiSuche_Name
    Label9.Text = _MStr_Datenbank_DateiSuche_Name
    Label1.Text = _MStr_Datenbank_DateiSuche_Name
    Label4.Text = "Es wird folgender Pfad für die " & _MStr_Datenbank_DateiSuche_Name & " herangezogen:"

    ' All the button captions share this one word, so changing it renames all of them together.
    Dim strDB As String = "Datenbank"
    btnZielPfadUebernehmen.Text = strDB & " kopieren"
    Command2.Text = strDB & " übernehmen"
    btnPfadSuche.Text = strDB & " suchen"
    btnSuchen.Text = strDB & " suchen"
    btnErstellen.Text = strDB & " neu anlegen"

    Anzeige_Server()
    ' The caption comes from the label property and is built only when the form loads, so later
    ' changes to the property do not update it.
    Me.Text = Datenbank_Datei_Name_Beschriftung & "-Datenbank suchen/anlegen"
    HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_DatenbankAssistent")

    Me.BringToFront()
End Sub

    Public Sub InfoAnzeigen(ByVal txtAufgabe As String)
        LabelTitel.Text = txtAufgabe
    End Sub

    ''' <summary>
    ''' This resets the path box to the search path before showing the create page (panel 6), so
    ''' edits made earlier are dropped.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnErstellen.Click
        txtDateiPfad.Text = _MStr_Datenbank_DateiSuche_Pfad
        Panel_anzeigen(6)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Panel_anzeigen(1)
    End Sub


    ''' <summary>
    ''' Copies the entries on the server page into the shared GSQLServer settings, saves them and
    ''' closes the dialog. Only the full and Express server formats take this path; the Compact
    ''' format only shows a notice, and any other format does nothing and leaves the dialog open.
    ''' </summary>
    Public Sub Datenbank_uebernehmen()

        With FIMANDatenbank.GSQLServer
            Select Case .SQLDatenbankFormat
                Case DatenbankFormat.SQLServerFull, DatenbankFormat.SQLServerExpress
                    ' This path always uses the FiBu database name for the search name.
                    _MStr_Datenbank_DateiSuche_Name = GStr_FiBu_Datei


                    .SQLServerName = txtServerSuchen.Text
                    .SQLServerDatabaseName = txtDatenbankNameSuchen.Text

                    .SQLServerUsername = txtAnwenderSuchen.Text
                    .SQLServerUserPW = txtKennwortSuchen.Text

                    .SQLServerintegrierteSicherheit = chkDBanlegenSuchen.Checked

                    ' This flag is cleared before the settings are saved, because this path takes
                    ' over an existing database rather than creating one.
                    GBoo_Datenbank_SQL_erstellen = False

                    ' The connection parameters are saved before the database path, with progress
                    ' panel 10 shown in between.
                    Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, Hauptmenue_MDIForm.NotifyIcon1)
                    ' Finish stays disabled while the path is being saved and is enabled again
                    ' only after the save call returns.
                    BtnFertig.Enabled = False
                    Panel_anzeigen(10)
                    Parameter_DatenbankPfad_speichern(Hauptmenue_MDIForm.NotifyIcon1, FIMANDatenbank.GSQLServer)
                    BtnFertig.Enabled = True
                    btnSQLServerSuchen2.Enabled = True

                    ' This repaints the form so the progress panel is drawn before the dialog
                    ' closes.
                    Me.Refresh()
                    ' This is the opposite of Abbruch, so after the dialog closes, a completed
                    ' takeover can be told apart from a cancel.
                    _abbrechen = False
                    Me.Close()

                Case DatenbankFormat.SQLServerCompact
                    FIBU_Global.Noch_Nicht("Diese Datenbank wird noch nicht unterstützt")

            End Select
        End With
    End Sub

End Class
