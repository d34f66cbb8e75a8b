Imports FIMAN.FIMANDatenbank
Imports FIMAN.FIMAN_DB
Imports FIMAN.Help
Imports System.Data.SqlClient

Module DB_allg_Modul
    Private mCnn As SqlClient.SqlConnection

    Public Enum ENU_DATENQUELLE
        TEXTDATEI
        DATENBANK
    End Enum
    Private WithEvents mCMdatabases As CurrencyManager
    Private mDTservers As DataTable
    Private mDVservers As DataView
    Private WithEvents mCMservers As CurrencyManager

    Public Const Laenge_Journal_Text = 40
    Public Const Laenge_Kontoauszug_Text = 40
    Public GBoo_Datenbank_MDB_erstellen As Boolean
    Public GBoo_Datenbank_SQL_erstellen As Boolean
    Public GBoo_Datenbank_DravenoMDB_erstellen As Boolean
    Public GBoo_Datenbank_ImmobilienMDB_erstellen As Boolean
    ''' <summary>The Access (MDB) formats under the names of the old format numbers.</summary>
    Public Const DatenbankFormat_MDB1997 As DatenbankFormat = DatenbankFormat.Access97
    Public Const DatenbankFormat_MDB2000 As DatenbankFormat = DatenbankFormat.Access
    Public Const DatenbankFormat_MDB2003 As DatenbankFormat = DatenbankFormat.Access
    ''' <summary>
    ''' The values are fixed explicitly. VersionsCheckLesen uses the member name as its key, so
    ''' renaming a member changes which stored entry is read.
    ''' </summary>
    Public Enum ENU_DBTest
        Allgemein = 0
        Aktien = 1
        Fibu = 2
        OnlineBanking = 3
        AnlagenVerwaltung = 4
        Wirtschaftsdatenbank = 5  '= Wirtschaftsdatenbank
        Settings = 6   '= Sonstige Einstellungen
        Logging = 7
        Steuern = 8
        Immobilien = 9
        Fuhrpark = 10
        Lager = 11
    End Enum
    Function DB_Auslesen(LInt_db_Satz As Object, LBoo_Rückgabe_als_Text As Boolean) As String
        ' A database NULL (DBNull) becomes "" when text is wanted and "0" otherwise, so callers
        ' can convert the result without a null check. Other values are only right-trimmed, e.g.
        ' "Meier   " gives "Meier".
        If VarType(LInt_db_Satz) = VariantType.Null Then
            If LBoo_Rückgabe_als_Text Then
                Return ""
            Else
                Return "0"
            End If
        Else
            Return RTrim(LInt_db_Satz)
        End If
    End Function
    ''' <summary>
    ''' Empty input, and Nothing because VB compares it equal to "", becomes a single space rather
    ''' than an empty string. Longer text is cut to LInt_Max_Länge characters, e.g. 45 characters
    ''' with a maximum of 40 keep the first 40. A negative maximum makes Left throw.
    ''' </summary>
    Function DB_Inhalt_Test(LStr_Test As String, LInt_Max_Länge As Integer) As String
        If LStr_Test = "" Then
            LStr_Test = Space(1)
        Else
            If Len(LStr_Test) > LInt_Max_Länge Then
                LStr_Test = Left(LStr_Test, LInt_Max_Länge)
            End If
        End If
        Return LStr_Test
    End Function
    Function FileExist(LStr_DateiName As String) As Boolean
        'Prüft, ob das übergebene File vorhanden ist
        'Returnvalue: true = Datei vorhanden
        '             false = Datei nicht vorhanden
        FileExist = False
        ' A path naming a directory rather than a file returns False.
        If My.Computer.FileSystem.FileExists(LStr_DateiName) Then
            FileExist = True
        Else
            FileExist = False
        End If
    End Function
    ''' <summary>
    ''' Returns "" for any format other than the three MDB formats. It also returns "" when an
    ''' exception occurs, because the error is shown here and not rethrown.
    ''' </summary>
    Function DatenbankFormat_Steuern(LSQLServer As SQLDatenbank, ByVal LEnu_ZugriffsArt As ENUM_DB) As String
        'Erstellung eines Datenbanklinkservers für den Provider OLE DB, Pfad der Datenbank prüfen
        DatenbankFormat_Steuern = ""
        Try
            Select Case LSQLServer.SQLDatenbankFormat
                Case DatenbankFormat_MDB1997, DatenbankFormat_MDB2000
                    DatenbankFormat_Steuern = DatenbankProvider_Access(Datenbank_Pfad_pruefen(LSQLServer, False, True), LSQLServer, False, LEnu_ZugriffsArt)
                Case DatenbankFormat_MDB2003
                    DatenbankFormat_Steuern = DatenbankProvider_Access(Datenbank_Pfad_pruefen(LSQLServer, False, True), LSQLServer, False, LEnu_ZugriffsArt)
                Case Else
                    '26.02.07: Problem kann jetzt nicht auftreten. JET 3 ist nicht kompatibel für den Zugriff auf Word, Excel.
                    'Aber eigentlich könnte das Steuerprogramm die MDB 97 Version nutzen, dann hat man kein Berechtigungsproblem in Win XP.
                    'Im Moment einstellen, dass man bei besonderen Berechtigungen die bestehenden Tabellen in Win XP übers CODEMODUL löschen muss

                    'Datenbankformat 4: Access 2003 bis sp.3 , Format 5: 2007
            End Select
        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(DatenbankFormat_Steuern), ex, ex.Message, True, True, False)
        End Try
    End Function

    ''' <summary>
    ''' Same rule as DatenbankFormat_Steuern: "" for non-MDB formats and after a displayed error.
    ''' </summary>
    Function DatenbankFormat_FiBu(LSQLServer As SQLDatenbank, ByVal LEnu_ZugriffsArt As ENUM_DB) As String
        'Erstellung eines Datenbanklinkservers für den Provider OLE DB, Pfad der Datenbank prüfen
        DatenbankFormat_FiBu = ""
        Try
            Select Case LSQLServer.SQLDatenbankFormat
                Case DatenbankFormat_MDB1997, DatenbankFormat_MDB2000
                    DatenbankFormat_FiBu = DatenbankProvider_Access(Datenbank_Pfad_pruefen(LSQLServer, False, True), LSQLServer, False, LEnu_ZugriffsArt)
                Case DatenbankFormat_MDB2003
                    DatenbankFormat_FiBu = DatenbankProvider_Access(Datenbank_Pfad_pruefen(LSQLServer, False, True), LSQLServer, False, LEnu_ZugriffsArt)

                Case Else
                    'Datenbankformat 4: Access 2003 bis sp.3 , Format 5: 2007

            End Select
        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(DatenbankFormat_FiBu), ex, ex.Message, True, True, False)
        End Try
    End Function
    Function DatenbankFormat_Intraday(LSQLServer As SQLDatenbank) As String
        'Erstellung eines Datenbanklinkservers für den Provider OLE DB, Pfad der Datenbank prüfen
        DatenbankFormat_Intraday = ""
        DatenbankFormat_Intraday = FIMANDatenbank.DatenbankFormat_Aktien(LSQLServer)
    End Function

    Sub SQL_Server_FIMAN_DATABASE_suchen(ByVal LSQLServer As SQLDatenbank)
        Dim LStr_Meldung As String
        Try
            ' An open connection is closed before it is replaced, so mCnn holds only one
            ' connection. If ConnectServer throws, mCnn keeps the previous, now closed connection.
            If IsOpen(mCnn) Then
                mCnn.Close()
                mCnn = ConnectServer(LSQLServer)
            Else
                mCnn = ConnectServer(LSQLServer)
            End If
        Catch ex As Exception
            ' The whole message is compared as exact text, so only this exact German wording of
            ' the Named Pipes error 40 shows the configuration hint. Any other wording or language
            ' falls through to the plain error display in the Else branch.
            If ex.Message = "Netzwerkbezogener oder instanzspezifischer Fehler beim Herstellen einer Verbindung mit SQL Server. Der Server wurde nicht gefunden, oder auf ihn kann nicht zugegriffen werden. Überprüfen Sie, ob der Instanzname richtig ist und ob SQL Server Remoteverbindungen zulässt. (provider: Named Pipes Provider, error: 40 - Verbindung mit SQL Server konnte nicht geöffnet werden)" Then
                Fehler.Anzeige("Error", NameOf(SQL_Server_FIMAN_DATABASE_suchen), ex, ex.Message, True, True, False)
                Dim LStr_Meldung_1 As String = "Wenn Sie folgenden Fehler erhalten:" & NewLine() &
                    "Netzwerkbezogener oder instanzspezifischer Fehler beim Herstellen einer Verbindung mit SQL Server. " & NewLine() &
                    "Der Server wurde nicht gefunden, oder auf ihn kann nicht zugegriffen werden. Überprüfen Sie, ob der" & NewLine() &
                    "Instanzname richtig ist und ob SQL Server Remoteverbindungen zulässt. " & NewLine() &
                    "(provider: Named Pipes Provider, error: 40 - Verbindung mit SQL Server konnte nicht geöffnet werden)" & NewLine()

                Dim LStr_Meldung_2 As String = NewLine() & "gibt es die Empfehlung, im " & NewLine() & "SQL Server Konfigurations-Manager" & NewLine() & "folgendes einzustellen:" & NewLine() &
                "SQL Server-Netzwerkkonfiguration > Named Pipes aktiviert" & NewLine() &
                "SQL Server-Netzwerkkonfiguration > TCP / IP aktiviert" & NewLine()
                LStr_Meldung = LStr_Meldung_1 + LStr_Meldung_2

                Dim LStr_Meldung_3 As String = NewLine() & "Empfehlung danach: Serverdienste neu starten / SQL-Server neu starten" & NewLine()
                LStr_Meldung = LStr_Meldung & LStr_Meldung_3
                HelperModul.Tip_des_Tages_aufrufen(2, LStr_Meldung)
            ElseIf ex.Message = "Es konnte eine Verbindung mit dem Server hergestellt werden, doch während des Anmeldevorgangs trat ein Fehler auf. (provider: Shared Memory Provider, error: 0 - Kein Prozess ist am anderen Ende der Pipe.)" Then
                Fehler.Anzeige("Error", NameOf(SQL_Server_FIMAN_DATABASE_suchen), ex, ex.Message, True, True, False)
                Dim LStr_Meldung_1 As String = "Wenn Sie folgenden Fehler erhalten:" & NewLine() &
                    "Es konnte eine Verbindung mit dem Server hergestellt werden, doch während des Anmeldevorgangs trat ein Fehler auf. " & NewLine() &
                    "(provider: Shared Memory Provider, error: 0 - Kein Prozess ist am anderen Ende der Pipe.)" & NewLine()

                Dim LStr_Meldung_2 As String = NewLine() & "gibt es die Empfehlung, den Serverdienst neu zu starten. " & NewLine()
                LStr_Meldung = LStr_Meldung_1 + LStr_Meldung_2

                HelperModul.Tip_des_Tages_aufrufen(2, LStr_Meldung)
            Else
                Fehler.Anzeige("Error", NameOf(SQL_Server_FIMAN_DATABASE_suchen), ex, ex.Message, True, True, False)
            End If
        End Try
    End Sub
    Function SQL_Server_FIMAN_anlegen(LSQLServer As SQLDatenbank) As Boolean
        Try
            SQL_Server_FIMAN_anlegen = FIMANDatenbank.SQL_Server_FIMAN_anlegen(LSQLServer)
            ' This line is written as soon as the creation call returns without an exception,
            ' before the field check runs.
            HelperModul.Info_Zeile("INFO", "Datenbank " & LSQLServer.SQLServerDatabaseName & " wurde erfolgreich angelegt", "", False)
            'Wenn neu angelegt wird, dann muss jetzt die Datenbank auf die vorh. Felder geprüft werden!!!!
            Dim LBoo_Meldung_senden As Boolean = False

            SQL_Server_FIMAN_anlegen = FIMANCreateDatenbank.Datenbank_Check(LSQLServer, LBoo_Meldung_senden, "24.04.22.2061", GStr_Mandant_Name, GMandant, GStr_BuchungsJahr)
            If SQL_Server_FIMAN_anlegen Then HelperModul.Info_Zeile("INFO", "Datenbank wurde auf die vorhandenen Datenfelder geprüft.", "", False)
        Catch ex As Exception
            ' Any exception from creation or from the field check ends here with False after the
            ' error is shown.
            SQL_Server_FIMAN_anlegen = False
            '26.02.07: Kann erstmal außer acht gelassen werden
            Fehler.Anzeige("ERROR", NameOf(SQL_Server_FIMAN_anlegen), ex, ex.Message, True, True, False)
        End Try
    End Function
    Function OLEDB_Wahl(LSQLServer As SQLDatenbank) As ENUM_DB
        'Diese Funktion wird für das Access - Internet FIMAN verwendet

        Select Case LSQLServer.SQLDatenbankFormat
            Case DatenbankFormat_MDB1997, DatenbankFormat_MDB2000
                OLEDB_Wahl = ENUM_DB.OLEDB
            Case DatenbankFormat_MDB2003
                OLEDB_Wahl = ENUM_DB.OLEDB
        End Select
    End Function
    ''' <summary>
    ''' The current settings are copied into the dialog first. They are copied back into GSQLServer
    ''' only when the dialog ends with OK, so Cancel leaves GSQLServer and the stored parameters
    ''' unchanged.
    ''' </summary>
    Sub Datenbank_einstellen()
        Einstellungen_Datenbanken.SQLDatenbankFormat = GSQLServer.SQLDatenbankFormat
        Einstellungen_Datenbanken.SQLServerDatabaseName = GSQLServer.SQLServerDatabaseName
        Einstellungen_Datenbanken.SQLServerintegrierteSicherheit = GSQLServer.SQLServerintegrierteSicherheit
        Einstellungen_Datenbanken.SQLServerName = GSQLServer.SQLServerName
        Einstellungen_Datenbanken.SQLServerUsername = GSQLServer.SQLServerUsername
        Einstellungen_Datenbanken.SQLServerUserPW = GSQLServer.SQLServerUserPW
        Einstellungen_Datenbanken.DateiPfad = GSQLServer.DateiPfad
        Einstellungen_Datenbanken.Dateiname = GSQLServer.Dateiname
        ' ShowDialog is modal, so the values below are read only after the dialog has closed.
        Einstellungen_Datenbanken.ShowDialog()
        If Einstellungen_Datenbanken.ButtonEnde = ButtonKlickArt.Ok Then
            GSQLServer.SQLDatenbankFormat = Einstellungen_Datenbanken.SQLDatenbankFormat
            GSQLServer.SQLServerDatabaseName = Einstellungen_Datenbanken.SQLServerDatabaseName
            GSQLServer.SQLServerintegrierteSicherheit = Einstellungen_Datenbanken.SQLServerintegrierteSicherheit
            GSQLServer.SQLServerName = Einstellungen_Datenbanken.SQLServerName
            GSQLServer.SQLServerUsername = Einstellungen_Datenbanken.SQLServerUsername
            GSQLServer.SQLServerUserPW = Einstellungen_Datenbanken.SQLServerUserPW
            GSQLServer.Dateiname = Einstellungen_Datenbanken.Dateiname
            GSQLServer.DateiPfad = Einstellungen_Datenbanken.DateiPfad
            ' The format is saved before the other parameters, and the menu is refreshed only
            ' after both have been saved.
            Parameter_Datenbanken_Format_speichern(GSQLServer, Hauptmenue_MDIForm.NotifyIcon1)
            Parameter_Datenbanken_speichern(GSQLServer, Hauptmenue_MDIForm.NotifyIcon1)
            Menue_Update()
        End If
    End Sub
    Function VersionsCheckLesen(LVersion As DB_allg_Modul.ENU_DBTest, LStr_Mandant As String) As String

        ' LVersion.ToString yields the member name, e.g. "Fibu" for ENU_DBTest.Fibu, not the
        ' number 2. The section name is built per mandant.
        VersionsCheckLesen = INIFile.Auslesen("DatenbankVersion_" & LStr_Mandant, LVersion.ToString, "", 0)
    End Function
    Function Datenbank_Check(LSQLServer As SQLDatenbank, LBoo_Neuanlage As Boolean) As Boolean

        Datenbank_Check = False

        ' The info line is written before the check. The success line follows only when the check
        ' returns True.
        Info_Zeile("INFO", "Prüfe, ob alle wichtigen Datenfelder Datenbank vorhanden sind.", "", False)
        Datenbank_Check = FIMANCreateDatenbank.Datenbank_Check(LSQLServer, LBoo_Neuanlage, "24.04.22.2061", GStr_Mandant_Name, GMandant, GStr_BuchungsJahr)
        If Datenbank_Check Then Info_Zeile("INFO", "Datenbank wurde auf die vorhandenen Datenfelder geprüft.", "", False)

    End Function

    Sub DB_Info_anzeigen(LSQLServer As SQLDatenbank, LStr_Infotext As String, LBoo_Meldung_senden As Boolean)
        ' The text includes server, format, database and user name, but not the password. The same
        ' text is used for the debug line and for the mail body.
        Dim LStr_Info As String = LStr_Infotext & ":  Servername:" & LSQLServer.SQLServerName & " DB-Format:" & LSQLServer.SQLDatenbankFormat.ToString & " DB-Name:" & LSQLServer.SQLServerDatabaseName & " User-Name:" & LSQLServer.SQLServerUsername & " Zugriffsart:" & LSQLServer.Zugriffsart.ToString
        Info_Zeile("DEBUG", LStr_Info)
        If LBoo_Meldung_senden Then
            ' The subject carries the time to the minute in the form dd.MM.yyyy  HH:mm, with two
            ' spaces between date and time.
            Dim LStr_Betreff As String = Konstanten.Programmname() & "-Datenbank-Fehler " & Format(Now, "dd.MM.yyyy  HH:mm")
            Dim LStr_Nachricht As String = "Es gibt evtl. einen Datenbank-Fehler (" & LStr_Info & ")"
            Mail_versenden_allgemein(LStr_Betreff, LStr_Nachricht)
        End If
    End Sub

End Module
