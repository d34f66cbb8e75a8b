Imports Microsoft.Win32
Module Budget_Modul


    Public GStr_DatenbankBudget_Datei_Name As String

    Public GBoo_Datenbank_BudgetMDB_erstellen As Boolean
    Public GBoo_Datenbank_BudgetSQL_erstellen As Boolean

    Private MInt_Budget_Erweiterung1_getestet As Integer
    Public GBoo_Datenbank_geöffnet_Budget As Boolean

    Public GBoo_Budget_Anzeige As Boolean
    ''' <summary>
    ''' These globals mirror one BUDGET row. Bugdet_Werte_uebergeben copies them into
    ''' GT_Budget_Daten, and Budget_Wert_lesen fills them back from it.
    ''' </summary>
    Public GInt_Budget_Jahr As Integer
    Public GInt_Budget_Monat As Integer
    Public GStr_Budget_Konto As String
    Public GStr_Budget_Kurzzeichen As String
    Public GDou_Budget_BETRAG_PLANUNG As Double
    Public GDou_Budget_BETRAG_IST As Double
    Public GStr_Budget_TEXT1 As String
    Public GStr_Budget_TEXT2 As String
    Public GStr_Budget_TEXT3 As String
    Public GInt_Budget_ART As Integer
    Public GInt_Budget_RESERVE1 As Integer
    Public GDou_Budget_RESERVE2 As Double
    Public GStr_Budget_Waehrung As String

    ''' <summary>
    ''' A single shared record used for every read and write in this module.
    ''' </summary>
    Public GT_Budget_Daten As New FIMANBudget
    ''' <summary>
    ''' The row written is whatever GT_Budget_Daten holds at call time, so Bugdet_Werte_uebergeben
    ''' must run first. Returns False when Change fails or throws; an exception is also shown to the
    ''' user.
    ''' </summary>
    Public Function Budget_Wert_aendern(ByVal LInt_Jahr As Integer, ByVal LInt_Monat As Integer, ByVal LStr_Konto As String, ByVal LSQLServer As SQLDatenbank) As Boolean
        Budget_Wert_aendern = False

        Try
            '
            ' Abfrage an SQL absetzen und Ergebnis anzeigen lassen
            '
            Budget_Wert_aendern = GT_Budget_Daten.Change(LSQLServer, FIMANMandant.GMandant)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Budget_Wert_aendern", ex, ex.Message, True, True, False)
        End Try
    End Function

    ''' <summary>
    ''' Like Budget_Wert_aendern, this writes the current content of GT_Budget_Daten and returns
    ''' False on failure or exception.
    ''' </summary>
    Public Function Budget_Wert_hinzufuegen(ByVal LInt_Jahr As Integer, ByVal LInt_Monat As Integer, ByVal LStr_Konto As String, ByVal LSQLServer As SQLDatenbank) As Boolean
        Budget_Wert_hinzufuegen = False

        Try
            '
            ' Abfrage an SQL absetzen und Ergebnis anzeigen lassen
            '
            Budget_Wert_hinzufuegen = GT_Budget_Daten.Add(LSQLServer, FIMANMandant.GMandant)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Budget_Wert_schreiben", ex, ex.Message, True, True, False)
        End Try
    End Function
    Public Sub BudgetStamm_pruefen()

        ' In VB, = Nothing on a String is also true for "", so both empty and missing texts get a
        ' placeholder. All text columns of BUDGET are NOT NULL.
        If GT_Budget_Daten.KONTO = Nothing Then GT_Budget_Daten.KONTO = "?"
        If GT_Budget_Daten.KURZZEICHEN = Nothing Then GT_Budget_Daten.KURZZEICHEN = "?"
        If GT_Budget_Daten.TEXT1 = Nothing Then GT_Budget_Daten.TEXT1 = " "
        If GT_Budget_Daten.TEXT2 = Nothing Then GT_Budget_Daten.TEXT2 = " "
        If GT_Budget_Daten.TEXT3 = Nothing Then GT_Budget_Daten.TEXT3 = " "
        GT_Budget_Daten.Waehrung = LaengePruefungWaehrung(GT_Budget_Daten.Waehrung)

        If GStr_Budget_Konto = "" Then GStr_Budget_Konto = " "
        If GStr_Budget_Kurzzeichen = "" Then GStr_Budget_Kurzzeichen = "?"
        If GStr_Budget_TEXT1 = "" Then GStr_Budget_TEXT1 = " "
        If GStr_Budget_TEXT2 = "" Then GStr_Budget_TEXT2 = " "
        If GStr_Budget_TEXT3 = "" Then GStr_Budget_TEXT3 = " "
        GStr_Budget_Waehrung = LaengePruefungWaehrung(GStr_Budget_Waehrung)
    End Sub
    Public Sub Budget_Save(ByVal LInt_Jahr As Integer, ByVal LInt_Monat As Integer)

        Dim LInt_Counter As Integer

        OKON()
        ' T_BudgetPlanung is used 1-based; with GInt_Budget_Anzahl at 0, nothing is saved. Unlike
        ' Budget_Load, rows with an empty account are not skipped.
        For LInt_Counter = 1 To GInt_Budget_Anzahl
            GStr_Budget_Waehrung = T_BudgetPlanung(LInt_Counter).Waehrung
            GInt_Budget_Jahr = LInt_Jahr
            GInt_Budget_Monat = LInt_Monat
            GStr_Budget_Konto = T_BudgetPlanung(LInt_Counter).Konto
            GStr_Budget_Kurzzeichen = T_BudgetPlanung(LInt_Counter).KURZZEICHEN
            GDou_Budget_BETRAG_PLANUNG = T_BudgetPlanung(LInt_Counter).BETRAG_SOLL
            GDou_Budget_BETRAG_IST = T_BudgetPlanung(LInt_Counter).BETRAG_IST
            GStr_Budget_TEXT1 = T_BudgetPlanung(LInt_Counter).Text1
            GStr_Budget_TEXT2 = T_BudgetPlanung(LInt_Counter).Text2
            GStr_Budget_TEXT3 = T_BudgetPlanung(LInt_Counter).Text3
            GInt_Budget_ART = T_BudgetPlanung(LInt_Counter).ART
            ' The reserve fields are always passed as 0 from this loop.
            GInt_Budget_RESERVE1 = 0
            GDou_Budget_RESERVE2 = 0
            Bugdet_Werte_uebergeben()
            ' The ignore flag stops the read from overwriting the globals, which at this point
            ' hold the planning row to save.
            If Budget_Wert_lesen(LInt_Jahr, LInt_Monat, GStr_Budget_Konto, "", True) = True Then
                ' The read may have refilled GT_Budget_Daten from the database. Copying the
                ' globals in again puts the row's own values back before Change writes them.
                Bugdet_Werte_uebergeben()
                If Budget_Wert_aendern(LInt_Jahr, LInt_Monat, GStr_Budget_Konto, GSQLServer) = False Then
                    Agenten_Speak("Budget ändern", "Budget-Wert konnte nicht geändert werden: " & GStr_Budget_Konto, True, False)
                End If
            Else
                ' A failed read can still have touched GT_Budget_Daten, so the row is copied in
                ' again before Add.
                Bugdet_Werte_uebergeben()
                If Budget_Wert_hinzufuegen(LInt_Jahr, LInt_Monat, GStr_Budget_Konto, GSQLServer) = False Then
                    Agenten_Speak("Budget schreiben", "Budget-Wert konnte nicht geschrieben werden: " & GStr_Budget_Konto, True, False)
                End If
            End If
        Next
        OKOFF()
    End Sub
    Public Sub Bugdet_Werte_uebergeben()

        ' NR is not copied, so GT_Budget_Daten keeps the NR from the last read or reset.
        GT_Budget_Daten.JAHR = GInt_Budget_Jahr
        GT_Budget_Daten.MONAT = GInt_Budget_Monat
        GT_Budget_Daten.KONTO = GStr_Budget_Konto
        GT_Budget_Daten.KURZZEICHEN = GStr_Budget_Kurzzeichen
        GT_Budget_Daten.BETRAG_PLANUNG = GDou_Budget_BETRAG_PLANUNG
        GT_Budget_Daten.BETRAG_IST = GDou_Budget_BETRAG_IST
        GT_Budget_Daten.TEXT1 = GStr_Budget_TEXT1
        GT_Budget_Daten.TEXT2 = GStr_Budget_TEXT2
        GT_Budget_Daten.TEXT3 = GStr_Budget_TEXT3
        GT_Budget_Daten.ART = GInt_Budget_ART
        GT_Budget_Daten.RESERVE1 = GInt_Budget_RESERVE1
        GT_Budget_Daten.RESERVE2 = GDou_Budget_RESERVE2
        GT_Budget_Daten.Waehrung = GStr_Budget_Waehrung

    End Sub
    Public Sub Budget_Load(ByVal LInt_Jahr As Integer, ByVal LInt_Monat As Integer, ByVal LBoo_Budget_Meldung As Boolean)

        Dim LInt_Counter As Integer

        OKON()
        For LInt_Counter = 1 To GInt_Budget_Anzahl
            ' Rows without an account are skipped and keep their values.
            If Trim(T_BudgetPlanung(LInt_Counter).Konto) <> "" Then

                Budget_Wert_lesen(LInt_Jahr, LInt_Monat, T_BudgetPlanung(LInt_Counter).Konto)
                ' The return value of Budget_Wert_lesen is not used here. A failed read sets
                ' GStr_Budget_Konto to "", and that is what this test detects. Without a stored
                ' row, the planning row keeps its current values.
                If Trim(GStr_Budget_Konto) <> "" Then

                    ' These come from GT_Budget_Daten, not from the trimmed globals, so the text
                    ' fields keep the values exactly as read.
                    T_BudgetPlanung(LInt_Counter).Konto = GT_Budget_Daten.KONTO
                    T_BudgetPlanung(LInt_Counter).KURZZEICHEN = GT_Budget_Daten.KURZZEICHEN
                    T_BudgetPlanung(LInt_Counter).BETRAG_SOLL = GT_Budget_Daten.BETRAG_PLANUNG
                    T_BudgetPlanung(LInt_Counter).BETRAG_IST = GT_Budget_Daten.BETRAG_IST
                    T_BudgetPlanung(LInt_Counter).Text1 = GT_Budget_Daten.TEXT1
                    T_BudgetPlanung(LInt_Counter).Text2 = GT_Budget_Daten.TEXT2
                    T_BudgetPlanung(LInt_Counter).Text3 = GT_Budget_Daten.TEXT3
                    T_BudgetPlanung(LInt_Counter).ART = GT_Budget_Daten.ART
                    T_BudgetPlanung(LInt_Counter).Waehrung = GT_Budget_Daten.Waehrung
                End If

            End If
        Next LInt_Counter
        OKOFF()

    End Sub

    Public Function Budget_Datenbank_oeffnen(ByVal LBoo_Modal As Boolean, ByVal LBoo_ansehen As Boolean, ByVal LvFehler As System.Windows.Forms.ListView, ByVal LBoo_Neuanlage As Boolean) As SQLDatenbank

        Dim LBoo_DB_gefunden As Boolean
        Dim LStr_Datei_Name As String
        Dim LBoo_Datenbank_geöffnet As Boolean

        LBoo_DB_gefunden = False
        LStr_Datei_Name = ""
        LBoo_Datenbank_geöffnet = False

        '
        ' Parameter laden
        '
        GSQLServer = Parameter_Datenbanken_laden(INI_Mandanten_Namen, Hauptmenue_MDIForm.NotifyIcon1)
        ' The return value is set before any check, so every early exit still returns the loaded
        ' parameters. This includes the no-access case.
        Budget_Datenbank_oeffnen = GSQLServer

        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then

            If Budget_Datenbank_oeffnen.SQLServerDatabaseName = "" Then
                ' The default database name is "FIMAN" plus the client name; for example, "Haus"
                ' gives "FIMANHaus".
                Budget_Datenbank_oeffnen.SQLServerDatabaseName = "FIMAN" & GStr_Mandant_Name
            End If

            '**************************************************************
            '
            ' Wenn Datenbank im Statusproject angegeben,
            ' dann gleich das Objekt anlegen und öffnen
            '
            If Budget_Datenbank_oeffnen.SQLDatenbankFormat > 0 Then
                Select Case Budget_Datenbank_oeffnen.SQLDatenbankFormat
                    Case DatenbankFormat.SQLite, DatenbankFormat.SQLCompact
                        LStr_Datei_Name = Datenbank_Pfad_pruefen(Budget_Datenbank_oeffnen, True, True)
                        LBoo_DB_gefunden = FileExist(LStr_Datei_Name)
                    Case DatenbankFormat.MICROSOFT_TRANSACTION_SERVER
                        ' This only shows a message. LBoo_DB_gefunden stays False, so the wizard
                        ' opens next and the not-found message follows.
                        Noch_Nicht("Diese Datenbank wird noch nicht unterstützt")

                    Case DatenbankFormat.MICROSOFT_SQL_SERVER

                        ' An empty server name counts as not found and leads to the wizard.
                        If Budget_Datenbank_oeffnen.SQLServerName = "" Then
                            LBoo_DB_gefunden = False
                        Else
                            ' The search reports its result through SQLServerFIMANgefunden on the
                            ' same object.
                            SQL_Server_FIMAN_DATABASE_suchen(Budget_Datenbank_oeffnen)
                            If Budget_Datenbank_oeffnen.SQLServerFIMANgefunden = False Then

                                LBoo_DB_gefunden = False
                            Else
                                LBoo_DB_gefunden = True
                            End If
                        End If

                    Case DatenbankFormat.SQL_LOCALDB
                        '
                        ' Es wird auf einem lokalen Gerät eine Instanz gesucht.
                        '
                        If Budget_Datenbank_oeffnen.SQLServerName = "" Then
                            LBoo_DB_gefunden = False
                        Else
                            SQL_Server_FIMAN_DATABASE_suchen(Budget_Datenbank_oeffnen)
                            If Budget_Datenbank_oeffnen.SQLServerFIMANgefunden = False Then

                                LBoo_DB_gefunden = False
                            Else
                                LBoo_DB_gefunden = True
                            End If
                        End If

                End Select
            Else
                ' A format of 0 or less means none is configured, which also leads to the wizard.
                LBoo_DB_gefunden = False
            End If

            If LBoo_DB_gefunden = False Then
                '
                ' Wenn nicht erfolgreich eingelesen, dann suchen
                '
                Select Case Budget_Datenbank_oeffnen.SQLDatenbankFormat
                    ' All three formats use the same search name. Any other format leaves
                    ' Datenbank_DateiSuche_Name as it was from an earlier call.
                    Case DatenbankFormat.MICROSOFT_TRANSACTION_SERVER
                        DB_Assistent_suchen.Datenbank_DateiSuche_Name = GStr_Budget_Datei

                    Case DatenbankFormat.MICROSOFT_SQL_SERVER
                        DB_Assistent_suchen.Datenbank_DateiSuche_Name = GStr_Budget_Datei

                    Case DatenbankFormat.SQL_LOCALDB
                        DB_Assistent_suchen.Datenbank_DateiSuche_Name = GStr_Budget_Datei

                End Select

                DB_Assistent_suchen.Datenbank_DateiSuche_Pfad = GStr_Budget_Pfad
                ' LStr_Datei_Name is the file looked for (SQLite, Compact), else "".
                DB_Assistent_suchen.Datenbank_Datei_Name = LStr_Datei_Name
                DB_Assistent_suchen.Datenbank_Datei_Name_Beschriftung = "Budget-Datenbank"
                DB_Assistent_suchen.ShowDialog()

                Select Case Budget_Datenbank_oeffnen.SQLDatenbankFormat
                    Case DatenbankFormat.MICROSOFT_TRANSACTION_SERVER
                        Noch_Nicht("Diese Datenbank wird noch nicht unterstützt")

                    Case DatenbankFormat.MICROSOFT_SQL_SERVER
                        ' Without the creation flag from the wizard, the function returns here
                        ' with no further message. With it, nothing is opened in this call either:
                        ' LBoo_Datenbank_geöffnet stays False and the not-found message below asks
                        ' the user to start the module again.
                        If GBoo_Datenbank_BudgetSQL_erstellen = False Then
                            Exit Function
                        End If

                    Case DatenbankFormat.SQL_LOCALDB
                        If GBoo_Datenbank_BudgetSQL_erstellen = False Then
                            Exit Function
                        End If

                End Select
            Else
                '
                ' Datei gefunden, dann im [NEU]-Mode oeffnen
                '
                If Datenbank_Check(Budget_Datenbank_oeffnen, LBoo_Neuanlage) Then
                    LBoo_Datenbank_geöffnet = True
                Else
                    LBoo_Datenbank_geöffnet = False
                End If

            End If

            ' Only the found-and-checked branch can set this to True.
            If LBoo_Datenbank_geöffnet = True Then
                GBoo_Datenbank_geöffnet_Budget = True
                If LBoo_ansehen = True Then
                    GBoo_Budget_Anzeige = True
                    Budget_Anzeige.MdiParent = Hauptmenue_MDIForm
                    Budget_Anzeige.WindowState = System.Windows.Forms.FormWindowState.Maximized
                    Budget_Anzeige.Show()
                    ' Show opens the view non-modally, so the modal flag is cleared.
                    GBoo_Modale_Ansicht = False
                End If
            Else
                Agenten_Speak("Budgetverwaltung", "Es kann keine Datenbank gefunden werden. Bitte erneut das Modul aufrufen und mit dem Assistenten anlegen lassen.", True, True)
            End If
        Else
            Kein_Zugriff()
        End If
    End Function
    Public Sub Parameter_Budget_laden(Optional LStr_INI As String = "")

        Exit Sub

    End Sub
    ''' <summary>
    ''' SQL Server and LocalDB get the same text, with NR as IDENTITY(1,1), so inserts there must
    ''' leave NR out. For any other format value, the result is only "CREATE TABLE BUDGET " with no
    ''' column list.
    ''' </summary>
    Public Function SQL_Text_BUDGET(ByVal LSQLServer As SQLDatenbank) As String

        SQL_Text_BUDGET = "CREATE TABLE BUDGET "

        Select Case LSQLServer.SQLDatenbankFormat
            Case DatenbankFormat.MICROSOFT_SQL_SERVER
                SQL_Text_BUDGET = SQL_Text_BUDGET & "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "JAHR                         INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "MONAT                        INT NOT NULL,"
                ' KONTO holds at most 15 characters; the other text columns hold 40.
                SQL_Text_BUDGET = SQL_Text_BUDGET & "KONTO                        VARCHAR(15) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "KURZZEICHEN                  VARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "BETRAG_PLANUNG               FLOAT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "BETRAG_IST                   FLOAT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT1                        VARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT2                        VARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT3                        VARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "ART                          INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "RESERVE1                     INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "RESERVE2                     FLOAT NOT NULL)"
            Case DatenbankFormat.SQL_LOCALDB
                SQL_Text_BUDGET = SQL_Text_BUDGET & "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "JAHR                         INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "MONAT                        INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "KONTO                        VARCHAR(15) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "KURZZEICHEN                  VARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "BETRAG_PLANUNG               FLOAT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "BETRAG_IST                   FLOAT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT1                        VARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT2                        VARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT3                        VARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "ART                          INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "RESERVE1                     INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "RESERVE2                     FLOAT NOT NULL)"
            Case DatenbankFormat.MICROSOFT_TRANSACTION_SERVER
                ' Here NR has no IDENTITY, and the text columns are NVARCHAR instead of VARCHAR.
                SQL_Text_BUDGET = SQL_Text_BUDGET & "(NR                          INT PRIMARY KEY NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "JAHR                         INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "MONAT                        INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "KONTO                        NVARCHAR(15) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "KURZZEICHEN                  NVARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "BETRAG_PLANUNG               FLOAT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "BETRAG_IST                   FLOAT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT1                        NVARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT2                        NVARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "TEXT3                        NVARCHAR(40) NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "ART                          INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "RESERVE1                     INT NOT NULL,"
                SQL_Text_BUDGET = SQL_Text_BUDGET & "RESERVE2                     FLOAT NOT NULL)"

        End Select
    End Function
    Public Sub BudgetNamen_leer()
        GT_Budget_Daten.NR = 0
        GT_Budget_Daten.JAHR = 0
        GT_Budget_Daten.MONAT = 0
        GT_Budget_Daten.KONTO = ""
        GT_Budget_Daten.KURZZEICHEN = ""
        GT_Budget_Daten.BETRAG_PLANUNG = 0
        GT_Budget_Daten.BETRAG_IST = 0
        GT_Budget_Daten.TEXT1 = ""
        GT_Budget_Daten.TEXT2 = ""
        GT_Budget_Daten.TEXT3 = ""
        GT_Budget_Daten.ART = 0
        GT_Budget_Daten.RESERVE1 = 0
        GT_Budget_Daten.RESERVE2 = 0
        ' The currency is reset to the default, not to an empty string.
        GT_Budget_Daten.Waehrung = Konstanten.Waehrung_Standard()
    End Sub

    Public Sub BudgetGesamtÜbersicht_aufrufen()

        ' Without the household-book license, nothing is shown.
        If GBoo_Lizenz_Haushaltsbuch = True Then
            Info_Zeile("INFO", "Gesamtübersicht wird geladen. Bitte etwas Geduld.", "", False)
            Budget_GesamtÜbersicht.MdiParent = Hauptmenue_MDIForm
            Budget_GesamtÜbersicht.WindowState = System.Windows.Forms.FormWindowState.Maximized
            Budget_GesamtÜbersicht.Show()
            Vordergrund(Budget_GesamtÜbersicht, VordergrundArt.BringToFront)

        End If

    End Sub
    Public Sub Budget_aufrufen(ByVal LvFehler As System.Windows.Forms.ListView,
                               ByVal LBoo_Neuanlage As Boolean)


        ' Code numbers above 10 return silently, without the no-access message.
        If GInt_ZugangsBerechtigungs_Code_Nr > 10 Then Exit Sub
        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then

            GSQLServer = Budget_Datenbank_oeffnen(False, True, LvFehler, LBoo_Neuanlage)

        Else
            Kein_Zugriff()
            Exit Sub
        End If
    End Sub
    Public Function Budget_Wert_lesen(ByVal LInt_Jahr As Integer, ByVal LInt_Monat As Integer, ByVal LStr_Konto As String, Optional ByVal LStr_SQL_Text As String = "", Optional ByVal LBoo_gelesene_Werte_ignorieren As Boolean = False) As Boolean

        Dim LBoo_Datei_gelesen As Boolean

        LBoo_Datei_gelesen = False


        Try

            Try
                ' An exception from Read is shown and treated as not found, so the globals are
                ' reset below.
                LBoo_Datei_gelesen = GT_Budget_Daten.Read(LInt_Jahr, LInt_Monat, LStr_Konto, GSQLServer, FIMANMandant.GMandant)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Budget_Wert_lesen", ex.Message, True, True, False)
            End Try

            ' With the ignore flag set, the globals stay as they were, whether or not a row was
            ' found.
            If LBoo_gelesene_Werte_ignorieren = False Then
                If LBoo_Datei_gelesen = False Then
                    ' Assigning Nothing to an Integer or Double gives 0.
                    GInt_Budget_Jahr = Nothing
                    GInt_Budget_Monat = Nothing
                    GStr_Budget_Konto = ""
                    GStr_Budget_Kurzzeichen = ""
                    GDou_Budget_BETRAG_PLANUNG = Nothing
                    GDou_Budget_BETRAG_IST = Nothing
                    GStr_Budget_TEXT1 = ""
                    GStr_Budget_TEXT2 = ""
                    GStr_Budget_TEXT3 = ""
                    GInt_Budget_ART = Nothing
                    GInt_Budget_RESERVE1 = Nothing
                    GDou_Budget_RESERVE2 = Nothing
                    GStr_Budget_Waehrung = Konstanten.Waehrung_Standard()
                Else
                    If LBoo_Datei_gelesen = True Then

                        GInt_Budget_Jahr = GT_Budget_Daten.JAHR
                        GInt_Budget_Monat = GT_Budget_Daten.MONAT
                        ' Only the globals are trimmed; GT_Budget_Daten keeps the values as read.
                        GStr_Budget_Konto = Trim(GT_Budget_Daten.KONTO)
                        GStr_Budget_Kurzzeichen = Trim(GT_Budget_Daten.KURZZEICHEN)
                        GDou_Budget_BETRAG_PLANUNG = GT_Budget_Daten.BETRAG_PLANUNG
                        GDou_Budget_BETRAG_IST = GT_Budget_Daten.BETRAG_IST
                        GStr_Budget_TEXT1 = Trim(GT_Budget_Daten.TEXT1)
                        GStr_Budget_TEXT2 = Trim(GT_Budget_Daten.TEXT2)
                        GStr_Budget_TEXT3 = Trim(GT_Budget_Daten.TEXT3)
                        GInt_Budget_ART = GT_Budget_Daten.ART
                        GInt_Budget_RESERVE1 = GT_Budget_Daten.RESERVE1
                        GDou_Budget_RESERVE2 = GT_Budget_Daten.RESERVE2
                        GStr_Budget_Waehrung = GT_Budget_Daten.Waehrung

                    End If
                End If
            End If

        Catch ex As Exception
            ' This catch clears GT_Budget_Daten but not the globals, and the result keeps whatever
            ' Read returned.
            BudgetNamen_leer()
            Fehler.Anzeige("ERROR", "Budget_Wert_lesen9", ex, ex.Message, True, True, False)
        End Try

        Return LBoo_Datei_gelesen
    End Function

End Module
