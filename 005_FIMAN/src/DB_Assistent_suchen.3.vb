Imports FIMANFassade
Imports VB = Microsoft.VisualBasic
Imports System.IO
Partial Public Class DB_Assistent_suchen
    Inherits System.Windows.Forms.Form

    Public Function Datenbank_anlegen(lbFehler As ListBox) As Boolean
        '----------------------------------------------------------------------------------------
        ' Funktion: Datenbank_anlegen
        '           Datenbank anlegen
        '
        '
        ' Parameter: lbFehler As ListBox
        '  
        'Rückgaben: Datenbank_anlegen
        '
        ' Aufrufende Funktionen:
        '
        ' besondere Hinweise:
        '
        '----------------------------------------------------------------------------------------
        Dim LInt_MsgBox As Integer
        InfoAnzeigen("Datenbank anlegen")

        Datenbank_anlegen = False

        '
        Dim LStr_Datenbank_Datei_Pfad As String = ""
        Dim LStr_DataSource As String
        Dim LStr_DataBaseName As String
        Dim Verlaufsanzeige As Help.Verlaufsanzeige
        Verlaufsanzeige.PanelName = panVerlaufsanzeige
        Verlaufsanzeige.sichtbar = True
        ' Both buttons stay disabled during creation so it cannot be started twice. They are
        ' enabled again after the settings are saved.
        BtnWeiterDBDatei.Enabled = False
        btnSQLServerSuchen.Enabled = False
        '
        FIMANDatenbank.GSQLServer.SQLServerName = txtServer.Text
        FIMANDatenbank.GSQLServer.SQLServerDatabaseName = txtDatenbankName.Text
        FIMANDatenbank.GSQLServer.SQLServerUsername = txtAnwender.Text
        FIMANDatenbank.GSQLServer.SQLServerUserPW = txtKennwort.Text
        FIMANDatenbank.GSQLServer.SQLServerintegrierteSicherheit = CbIntegrierteSicherheit.Checked
        FIMANDatenbank.GSQLServer.DateiPfad = txtDateiPfad.Text
        ' SQLDatenbank
        LStr_DataSource = FIMANDatenbank.GSQLServer.SQLServerName
        LStr_DataBaseName = FIMANDatenbank.GSQLServer.SQLServerDatabaseName
        '
        Select Case FIMANDatenbank.GSQLServer.SQLDatenbankFormat
            ' Access mode is set from the format. Only the Express, local SQL Server and Compact
            ' formats have a creation branch further down.
            Case DatenbankFormat.SQLServerName_Express, DatenbankFormat.SQLServerName_lokal
                FIMANDatenbank.GSQLServer.Zugriffsart = ENUM_DB.SQLSERVER
            Case DatenbankFormat.SQLServerName_Compact
                FIMANDatenbank.GSQLServer.Zugriffsart = ENUM_DB.SQLCompact
            Case DatenbankFormat.SQLServerName_FirebirdDb
                FIMANDatenbank.GSQLServer.Zugriffsart = ENUM_DB.NICHT_FESTGELEGT
        End Select
        ' ---------------------------------------------------------------------------------------------------------------------------------------
        Dim SQLServer As SQLDatenbank = FIMANDatenbank.GSQLServer

        Dim _bSQLCompactEngine As Boolean = True
        ' ---------------------------------------------------------------------------------------------------------------------------------------
        Select Case FIMANDatenbank.GSQLServer.SQLDatenbankFormat
            Case DatenbankFormat.SQLServerName_Express, DatenbankFormat.SQLServerName_lokal
                ' LInt_MsgBox goes in by value and comes back as the last import question's
                ' answer. If no question was asked, it comes back unchanged.
                LInt_MsgBox = Datenbank_anlegen_SQLServer(lbFehler, LInt_MsgBox, LStr_DataSource, LStr_DataBaseName, Verlaufsanzeige, SQLServer)
            Case DatenbankFormat.SQLServerName_Compact
                LStr_Datenbank_Datei_Pfad = Datenbank_anlegen_SQLCompact(lbFehler, SQLServer)
                ' The Compact routine returns txtDateiPfad.Text in every case, so DateiPfad ends
                ' up as the entered folder, whether or not creation ran.
                FIMANDatenbank.GSQLServer.DateiPfad = LStr_Datenbank_Datei_Pfad
        End Select
        ' ---------------------------------------------------------------------------------------------------------------------------------------
        FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, Hauptmenue_MDIForm.NotifyIcon1)
        BtnWeiterDBDatei.Enabled = True
        btnSQLServerSuchen.Enabled = True
        Me.Refresh()
        ' The result is the form field anlegen, set by the format-specific routine, not a local
        ' value. The False set at the start is always overwritten here. For a format without a
        ' creation branch, anlegen keeps whatever it held before.
        Datenbank_anlegen = anlegen
        ' After a creation attempt the form is not treated as cancelled when it closes.
        _abbrechen = False
    End Function

    Private Function Datenbank_anlegen_SQLCompact(lbFehler As ListBox, LSQLServer As SQLDatenbank) As String
        '----------------------------------------------------------------------------------------
        ' Funktion: Datenbank_anlegen_SQLCompact
        '         	  Datenbank für SQL-Compact anlegen
        '
        '
        ' Parameter: lbFehler As ListBox
        '            LSQLServer As SQLDatenbank
        ' Rückgabe: Datenbank_anlegen_SQLCompact
        '           Datenbankpfad
        ' Aufrufende Funktionen:
        '
        ' besondere Hinweise:
        '
        '
        '
        '
        '----------------------------------------------------------------------------------------
        Dim LStr_Datenbank_Datei_Pfad As String
        '
        LStr_Datenbank_Datei_Pfad = txtDateiPfad.Text
        ' Dateiname is set before the name check, so it is FIMAN even when no database is created.
        FIMANDatenbank.GSQLServer.Dateiname = "FIMAN"
        '
        'SQLServer Compact, Datenbank anlegen
        '
        Select Case _MStr_Datenbank_DateiSuche_Name
            ' Creation runs only when the searched name is exactly FIMAN.SDF or FIMAN. For any
            ' other name the path is returned untouched, and anlegen is not changed.
            Case "FIMAN.SDF", "FIMAN"
            Case Else
                ' Datei nicht vorhanden
                Return LStr_Datenbank_Datei_Pfad
        End Select
        ' Datei vorhanden
        Try
            ' Finish stays disabled for the whole creation. It is enabled again only on success,
            ' so a failed attempt cannot be confirmed with Finish.
            BtnFertig.Enabled = False
            ' ---------------------------------------------------------------------------------------------------------------
            '' FiBu 
            ' ---------------------------------------------------------------------------------------------------------------
            FIMANParameter.GStr_FiBu_Pfad = LStr_Datenbank_Datei_Pfad
            '
            Dim LStr_FiBu_Datei_Pfad As String = FIMANParameter.GStr_FiBu_Pfad

            If FIMAN_DB.FiBu_DatenbankAnlegen_Compact(LStr_FiBu_Datei_Pfad, "FIMAN") Then
                FIMAN_DB.GBoo_Datenbank_FiBuSQL_erstellen = True
                FIMANParameter.Parameter_FiBuPfad_speichern(Hauptmenue_MDIForm.NotifyIcon1, LSQLServer)
                anlegen = True
                FIMAN_DB.GBoo_Datenbank_geoeffnet = True
                BtnFertig.Enabled = True
            Else
                OKOFF()

                anlegen = False
                Agenten_Speak("Fehler beim anlegen", "FiBu-Datenbank konnte nicht angelegt werden.", True, True, AgentenSpeakIcons.Information)
            End If
            ' ---------------------------------------------------------------------------------------------------------------
            '' FiBu 
            ' ---------------------------------------------------------------------------------------------------------------

            Panel_anzeigen(10)
        Catch ex As Exception
            ' An exception is only displayed. The path is still returned, and anlegen keeps the
            ' value it had before the failing step.
            Fehler.Anzeige("Error", "DB_Assistent_suchen:Datenbank_anlegen_SQLCompact", ex, ex.Message, True, True, False)
        End Try
        Return LStr_Datenbank_Datei_Pfad
    End Function

    Private Sub Datenbank_anlegen_Access(ByRef LInt_MsgBox As Integer, LStr_DataBaseName As String, ByRef LStr_Datenbank_Datei_Pfad As String, Verlaufsanzeige As Help.Verlaufsanzeige, LSQLServer As SQLDatenbank, LBoo_Neuanlage As Boolean)
        ' Access, 
        LStr_Datenbank_Datei_Pfad = txtDateiPfad.Text
        '
        'Access, Datenbank anlegen
        '

        BtnFertig.Enabled = False

        FIMANParameter.GStr_Aktien_Pfad = LStr_Datenbank_Datei_Pfad

        ' The path is saved before Datenbank_Check, so a failed check still leaves it stored.
        FIMANParameter.Parameter_DatenbankPfad_speichern(Hauptmenue_MDIForm.NotifyIcon1, LSQLServer)

        ' Grundliste.html einbauen
        Dim Protokoll As New FIMANProtokoll
        Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        Protokoll.Protokoll_Art = FIMANProtokoll.Art.ErweitertLog
        Protokoll.PanVerlaufsanzeige = Verlaufsanzeige
        Protokoll.LvProtokoll = LvProtokoll

        ' LBoo_Neuanlage is passed through unchanged from the caller.
        If Datenbank_Check(LSQLServer, LBoo_Neuanlage) Then

            GBoo_Datenbank_MDB_erstellen = True
            anlegen = True
            '
            ' importieren der Dateien Grundliste.html und GrundlisteFonds.html
            '

            ' ---------------------------------------------------------------------------------------------------------------
            ' Import 1
            ' ---------------------------------------------------------------------------------------------------------------
            If Helper.Datei_Test(Konstante.BootPfad(), "HTML/Grundliste.html", False, Hauptmenue_MDIForm.NotifyIcon1) Then
                LInt_MsgBox = MsgBox("Wollen Sie Standard-Datensätze für Aktien anlegen ? Diese werden aus der Datei HTML/Grundliste.html importiert.", MsgBoxStyle.YesNo, "Kurse importieren")

                If LInt_MsgBox = MsgBoxResult.Yes Then

                    Info_Zeile("INFO", "Die Standard-Datensätze werden importiert. Bitte etwas Geduld.", "", False)


                    Automatik_Erkennung("", Konstante.BootPfad() & "HTML/Grundliste.html",
                            False, Protokoll, 5, True, False, LvImportListe, True, LSQLServer)
                End If
            Else
                Agenten_Speak("Grundimport", "Die Datei " & Konstante.BootPfad() & "HTML/Grundliste.html kann nicht gefunden " &
                              "werden, daher kann kein Grundimport durchgeführt werden.", True, True, AgentenSpeakIcons.Information)
            End If

            If Helper.Datei_Test(Konstante.BootPfad(), "HTML/GrundlisteFonds.html", False, Hauptmenue_MDIForm.NotifyIcon1) Then
                LInt_MsgBox = MsgBox("Wollen Sie Standard-Datensätze für Fonds anlegen ? Diese werden aus der Datei HTML/GrundlisteFonds.html importiert.", MsgBoxStyle.YesNo, "Kurse importieren")

                If LInt_MsgBox = MsgBoxResult.Yes Then
                    Info_Zeile("INFO", "Die Standard-Datensätze werden importiert. Bitte etwas Geduld.", "", False)

                    Automatik_Erkennung("", Konstante.BootPfad() & "HTML/GrundlisteFonds.html",
                            False, Protokoll, 5, True, False, LvImportListe, True, LSQLServer)
                End If
            Else
                Agenten_Speak("Grundimport", "Die Datei " & Konstante.BootPfad() & "HTML/GrundlisteFonds.html kann nicht gefunden " &
                              "werden, daher kann kein Grundimport durchgeführt werden.", True, True, AgentenSpeakIcons.Information)
            End If
            BtnFertig.Enabled = True

        Else
            OKOFF()

            anlegen = False
            Agenten_Speak("Fehler beim anlegen", "Aktien-Datenbank konnte nicht angelegt werden.", True, True, AgentenSpeakIcons.Information)
        End If
        Panel_anzeigen(10)
        ' Runs on success and on failure, so Dateiname is always FIMAN after this routine.
        FIMANDatenbank.GSQLServer.Dateiname = "FIMAN"

    End Sub

    Private Function Datenbank_anlegen_SQLServer(lbFehler As ListBox, LInt_MsgBox As Integer, LStr_DataSource As String, LStr_DataBaseName As String, Verlaufsanzeige As Help.Verlaufsanzeige, LSQLServer As SQLDatenbank) As Integer
        '----------------------------------------------------------------------------------------
        ' Funktion: Datenbank_anlegen_SQLServer
        '           
        '
        '
        ' Parameter: lbFehler          As ListBox
        '            LInt_MsgBox       As Integer
        '            LStr_DataSource   As String
        '            LStr_DataBaseName As String
        '            Verlaufsanzeige
        '            LSQLServer        As SQLDatenbank
        '  
        'Rückgaben: Datenbank_anlegen_SQLServer As Integer
        '
        ' Aufrufende Funktionen:
        '
        ' besondere Hinweise:
        '
        '
        '----------------------------------------------------------------------------------------
        Dim LBoo_Erfolgreich As Boolean = True
        ' If the server database cannot be created, the table check and the imports are skipped.
        ' The wizard goes back to panel 6 with anlegen False.
        LBoo_Erfolgreich = SQL_Server_FIMAN_anlegen(FIMANDatenbank.GSQLServer)
        '
        Dim Protokoll As New FIMANProtokoll
        Protokoll.LvProtokoll = LvProtokoll
        Protokoll.Protokoll_Art = FIMANProtokoll.Art.ErweitertLog
        ' wird nicht angezeigt
        Protokoll.PanVerlaufsanzeige = Verlaufsanzeige_Dummy()

        Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        '
        If LBoo_Erfolgreich = True Then

            BtnFertig.Enabled = False
            Panel_anzeigen(10)
            ' The database path is saved before the tables are checked, so it stays stored even if
            ' Datenbank_Check fails.
            FIMANParameter.Parameter_DatenbankPfad_speichern(Hauptmenue_MDIForm.NotifyIcon1, LSQLServer)
            ' ---------------------------------------------------------------------------------------------------------------
            ' SQL_Server_FIMAN_Datenbank_anlegen
            ' ---------------------------------------------------------------------------------------------------------------
            If LBoo_Erfolgreich Then
                '
                'SQLServer, Datenbank anlegen
                ' ---------------------------------------------------------------------------------------------------------------
                ' SQL_Server_FIMAN_Tabellen_anlegen
                ' Create Table, um PStr_Tabelle
                ' ---------------------------------------------------------------------------------------------------------------

                Dim LBoo_Neuanlage As Boolean = True


                ' Datenbank_Check is called with LBoo_Neuanlage True because the server database
                ' has just been created.
                If Datenbank_Check(LSQLServer, LBoo_Neuanlage) Then
                    '
                    ' Grundliste.html einbauen
                    GBoo_Datenbank_MDB_erstellen = True


                    anlegen = True

                    ' ---------------------------------------------------------------------------------------------------------------
                    ' Import 1
                    ' ---------------------------------------------------------------------------------------------------------------
                    If Helper.Datei_Test(Konstante.BootPfad(), "HTML/Grundliste.html", False, Hauptmenue_MDIForm.NotifyIcon1) Then
                        LInt_MsgBox = MsgBox("Wollen Sie Standard-Datensätze für Aktien anlegen ? Diese werden aus der Datei HTML/Grundliste.html importiert.", MsgBoxStyle.YesNo, "Kurse importieren")

                        If LInt_MsgBox = MsgBoxResult.Yes Then

                            Info_Zeile("INFO", "Die Standard-Datensätze werden importiert. Bitte etwas Geduld.", "", False)

                            Automatik_Erkennung("", Konstante.BootPfad() & "HTML/Grundliste.html",
                                        False, Protokoll, 5, True, False, LvImportListe, True, LSQLServer)

                        End If
                    Else
                        Agenten_Speak("Grundimport", "Die Datei " & Konstante.BootPfad() & "HTML/Grundliste.html kann nicht gefunden " &
                                      "werden, daher kann kein Grundimport durchgeführt werden.", True, True, AgentenSpeakIcons.Information)
                    End If

                    If Helper.Datei_Test(Konstante.BootPfad(), "HTML/GrundlisteFonds.html", False, Hauptmenue_MDIForm.NotifyIcon1) Then
                        '
                        LInt_MsgBox = MsgBox("Wollen Sie Standard-Datensätze für Fonds anlegen ? Diese werden aus der Datei HTML/GrundlisteFonds.html importiert.", MsgBoxStyle.YesNo, "Kurse importieren")

                        If LInt_MsgBox = MsgBoxResult.Yes Then
                            Info_Zeile("INFO", "Die Standard-Datensätze werden importiert. Bitte etwas Geduld.", "", False)

                            Automatik_Erkennung("", Konstante.BootPfad() & "HTML/GrundlisteFonds.html",
                                        False, Protokoll, 5, True, False, LvImportListe, True, LSQLServer)
                        End If
                        '
                    Else
                        Agenten_Speak("Grundimport", "Die Datei " & Konstante.BootPfad() & "HTML/GrundlisteFonds.html kann nicht gefunden " &
                                      "werden, daher kann kein Grundimport durchgeführt werden.", True, True, AgentenSpeakIcons.Information)
                    End If

                Else
                    OKOFF()

                    anlegen = False
                    Agenten_Speak("Fehler beim anlegen", "Aktien-Datenbank konnte nicht angelegt werden.", True, True, AgentenSpeakIcons.Information)
                End If
                '
            Else
                OKOFF()

                anlegen = False
                Agenten_Speak("Fehler beim anlegen", "Aktien-Datenbank konnte nicht angelegt werden.", True, True, AgentenSpeakIcons.Information)
            End If

            BtnFertig.Enabled = anlegen
            ' For SQL Server the file name is cleared. The Compact and Access routines set it to
            ' FIMAN instead.
            FIMANDatenbank.GSQLServer.Dateiname = ""
        Else
            anlegen = False
            Panel_anzeigen(6)
        End If
        ' This returns the answer of the last import question, or the incoming value if no
        ' question was shown.
        Return LInt_MsgBox
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles BtnWeiterDBDatei.Click
        ' The wizard closes only if creation succeeded. Otherwise the error is reported and the
        ' form stays open.
        If Datenbank_anlegen(lbFehlerMDB) Then
            Close()
        Else
            Fehler_Datenbank()
        End If
    End Sub
    Public Sub Fehler_Datenbank()
        Agenten_Speak("Fehler beim anlegen", "Die Datenbank wurde nicht angelegt.", True, True, AgentenSpeakIcons.Information)
        FIMANLogging.WriteErrorLog("ERROR", "Fehler_Datenbank", "Die Datenbank wurde nicht angelegt.")
        lbDBanlegen.Items.Add("Fehler beim anlegen: Die Datenbank wurde nicht angelegt.")
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        ' Ziel-Datenbankpfad
        txtZielPfad.Text = _MStr_Datenbank_DateiSuche_Pfad
        Panel_anzeigen(4)
    End Sub

    Private Sub Command13_Click(sender As Object, e As EventArgs) Handles Command13.Click
        InfoAnzeigen("Datenbank suchen")
        '
        Panel_ausblenden()
        PanDatenbankSucheLaufwerkWahl.Visible = True
    End Sub

    Private Sub Command12_Click(sender As Object, e As EventArgs) Handles btnPfadSucheZurueck.Click
        Panel_anzeigen(1)
    End Sub

    Private Sub Command9_Click(sender As Object, e As EventArgs) Handles btnPfadSuche.Click
        Dim LStr_DateitypenSuchen As String
        '
        InfoAnzeigen("Datenbank auswählen")
        OKON()
        ' ---------------------------------------------------------------------------------------------------------------
        LStr_DateitypenSuchen = _MStr_Datenbank_DateiSuche_Name
        '
        Dim LArr_Suchergebnis As New ArrayList
        '
        List1.Items.Clear()

        Info_Zeile("INFO", "Suche Datenbanken", "", False)
        '
        GetFiles(TxtVerzeichnis.Text, LStr_DateitypenSuchen, LArr_Suchergebnis)
        ' The ArrayList holds only path strings, so the typed conversion to String() is valid for
        ' AddRange.
        List1.Items.AddRange(CType(LArr_Suchergebnis.ToArray(GetType(String)), String()))
        '
        Info_Zeile("INFO", "Datenbank-Suche beendet", "", False)
        OKOFF()
        Panel_anzeigen(3)
    End Sub
    Private Sub GetFiles(path As String, pattern As String, ByRef arr As ArrayList)
        ' The Try covers one directory level. An unreadable subdirectory shows an error and is
        ' skipped, and the search then continues with its siblings in the caller's loop.
        Try
            ' Every hit goes into the same list passed ByRef down the recursion. Files of the
            ' parent come before the files of its subdirectories.
            arr.AddRange(System.IO.Directory.GetFiles(path, pattern))
            For Each d As String In System.IO.Directory.GetDirectories(path)
                GetFiles(d, pattern, arr)
                ' DoEvents keeps the form responsive during a long recursive search. It runs only
                ' when the hit count is not a multiple of 4, e.g. at 9 hits but not at 8. While it
                ' runs, other clicks on the form are processed.
                If (arr.Count Mod 4) <> 0 Then Application_DoEvents()

            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "GetFiles", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub roCommand1_Click(sender As Object, e As EventArgs) Handles BtnFertig.Click
        _abbrechen = False
        Close()
    End Sub

    Private Sub Text1_TextChanged(sender As Object, e As EventArgs) Handles txtDateiPfad.TextChanged
        ' A path the user types is checked when the box is left (Text1_Leave), not at every key.
        If Not txtDateiPfad.Focused Then Verzeichnis_Pruefung()
    End Sub

    Private Sub Text1_Leave(sender As Object, e As EventArgs) Handles txtDateiPfad.Leave
        Verzeichnis_Pruefung()
    End Sub

    Public Sub Verzeichnis_Pruefung()
        '--------------------------------------------------------------------------------------------
        ' Prozedur: Verzeichnis_Pruefung
        '
        ' Parameter: -
        '
        '
        '--------------------------------------------------------------------------------------------

        Dim OK As Boolean = True
        Dim LBoo_Erfolgreich As Boolean = False


        ' Accepted forms are a drive path, where characters 2 and 3 are ":\" (e.g. C:\Daten) or an absolute path from "/", or a
        ' network path that starts with \\ and is longer than 6 characters. For example, \\srv\x
        ' (7 characters) passes and \\srv\ (6 characters) fails.
        If Len(txtDateiPfad.Text) >= 3 Then
            If Mid(txtDateiPfad.Text, 2, 2) = ":\" OrElse LeftS(txtDateiPfad.Text, 1) = "/" Then
                ' Laufwerk
                If Len(txtDateiPfad.Text) = 3 Then
                    Agenten_Speak("Pfadlänge", "Es sollte schon ein Laufwerk und Pfad angegeben werden.", True, True, AgentenSpeakIcons.Information)
                End If
                LBoo_Erfolgreich = True
            Else
                ' Netzwerkverzeichnis
                If LeftS(txtDateiPfad.Text, 2) = "\\" And Len(txtDateiPfad.Text) > 6 Then
                    LBoo_Erfolgreich = True
                Else
                    LBoo_Erfolgreich = False
                End If
            End If
        Else
            LBoo_Erfolgreich = False
        End If
        '
        ' ---------------------------------------------------------------------------------------------------------------
        ' -- Datei-Pfad vorhanden File vorhanden ?
        ' ---------------------------------------------------------------------------------------------------------------
        Dim LStr_Datei As String = ""
        Select Case FIMANDatenbank.GSQLServer.SQLDatenbankFormat
            Case DatenbankFormat.SQLServerName_Compact
                ' Only Compact sets a file name to look for. For Express and local SQL Server,
                ' LStr_Datei stays as initialised.
                LStr_Datei = FIMANParameter.GStr_Standard_Datei + ".SDF"
            Case DatenbankFormat.SQLServerName_Express
            Case DatenbankFormat.SQLServerName_lokal
        End Select
        '
        If LBoo_Erfolgreich = False Then
            LblPfadInfo.Text = "Die Pfadangabe muß entweder c:\ oder \\server\freigabe entsprechen"
            LblPfadInfo.Visible = True

        Else
            '
            If LBoo_Erfolgreich = OK Then
                LblPfadInfo.Visible = False
                ' ---------------------------------------------------------------------------------------------------------------
                ' -- Datei-Pfad vorhanden File vorhanden ?
                ' ---------------------------------------------------------------------------------------------------------------


                If Helper.Datei_Test(txtDateiPfad.Text, LStr_Datei, False, Hauptmenue_MDIForm.NotifyIcon1) Then
                    ' -- Datei vorhanden
                    LblInfoVorhandeneDatei.Visible = True
                    ' If the database file is already in the folder, Next stays disabled, so an
                    ' existing file is not created over from this panel.
                    LBoo_Erfolgreich = False

                Else
                    LblInfoVorhandeneDatei.Visible = False
                End If

            End If
        End If

        ' This check runs when the box is left or set and decides whether Next can be clicked.
        BtnWeiterDBDatei.Enabled = LBoo_Erfolgreich
    End Sub


    Private Sub Text2_TextChanged(sender As Object, e As EventArgs) Handles txtZielPfad.TextChanged
        '--------------------------------------------------------------------------------------------
        ' Prozedur: Text2_TextChanged
        '
        ' Parameter: -
        '
        '
        '--------------------------------------------------------------------------------------------

        Dim OK As Boolean = False


        ' Same path rules as Verzeichnis_Pruefung. Here they decide whether the copy target can be
        ' accepted.
        If Len(txtZielPfad.Text) >= 3 Then
            If Mid(txtZielPfad.Text, 2, 2) = ":\" OrElse LeftS(txtZielPfad.Text, 1) = "/" Then
                ' Laufwerk
                If Len(txtZielPfad.Text) = 3 Then
                    Agenten_Speak("Pfadlänge", "Es sollte schon ein Laufwerk und Pfad angegeben werden.", True, True, AgentenSpeakIcons.Information)
                End If
                OK = True
            Else
                ' Netzwerkverzeichnis
                If LeftS(txtZielPfad.Text, 2) = "\\" And Len(txtZielPfad.Text) > 6 Then
                    OK = True
                Else
                    OK = False
                End If
            End If
        Else
            OK = False
        End If
        '
        Select Case OK
            Case True
                PfadInfo2.Visible = False
            Case False
                PfadInfo2.Text = "Die Pfadangabe muß entweder c:\ oder \\server\freigabe entsprechen"
                PfadInfo2.Visible = True
        End Select

        btnZielPfadUebernehmen.Enabled = OK

    End Sub

    Private Sub Command6_Click(sender As Object, e As EventArgs) Handles btnSuchen.Click
        Panel_anzeigen(2)
    End Sub

    Private Sub List1_Click(sender As Object, e As EventArgs) Handles List1.Click
        ' The selected entry is the full path of a found file, and it is used as the copy source.
        MStr_Quell_Pfad = List1.Text
        Text3.Text = MStr_Quell_Pfad
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_DatenbankAssistent")
    End Sub

    Private Sub Label5_TextChanged(sender As Object, e As EventArgs) Handles TxtVerzeichnis.TextChanged
        Dim OK As Boolean = False

        ' Same path rules. Here they decide whether the folder search can start.
        If Len(TxtVerzeichnis.Text) >= 3 Then
            If Mid(TxtVerzeichnis.Text, 2, 2) = ":\" OrElse LeftS(TxtVerzeichnis.Text, 1) = "/" Then
                ' Laufwerk
                If Len(TxtVerzeichnis.Text) = 3 Then
                    Agenten_Speak("Pfadlänge", "Es sollte schon ein Laufwerk und Pfad angegeben werden.", True, True, AgentenSpeakIcons.Information)
                End If
                OK = True
            Else
                ' Netzwerkverzeichnis
                If LeftS(TxtVerzeichnis.Text, 2) = "\\" And Len(TxtVerzeichnis.Text) > 6 Then
                    OK = True
                Else
                    OK = False
                End If
            End If
        Else
            OK = False
        End If

        btnPfadSuche.Enabled = OK
    End Sub

    Private Sub Command10_Click(sender As Object, e As EventArgs) Handles btnZielPfadUebernehmen.Click
        '----------------------------------------------------------------------------------------
        ' Funktion: Command10_Click
        '           Datenbank in den Zielpfad kopieren
        '
        ' Parameter: -
        '
        ' Aufrufende Funktionen:
        '
        ' besondere Hinweise:
        '
        '
        '----------------------------------------------------------------------------------------
        Dim LStr_Mandant As String
        Dim LSQLServer As SQLDatenbank
        '
        InfoAnzeigen("Datenbank kopieren")
        Label13.Text = _MStr_Datenbank_DateiSuche_Name & " wird kopiert. Bitte etwas Geduld ..."
        Me.Refresh()
        ' ---------------------------------------------------------------------------------------------------------------
        If CopyFile(MStr_Quell_Pfad, txtZielPfad.Text, "", _MStr_Datenbank_DateiSuche_Name, 1, 2, False) = True Then
            OKOFF()
            '
            Select Case _MStr_Datenbank_DateiSuche_Name


                ' The search name may carry .MDB, .ACCDB or no extension. Any name not listed here
                ' is copied but no path is stored for it.
                Case "AKTIEN.MDB", "AKTIEN.ACCDB", "AKTIEN"
                    ' -----------------------------------------------------------------------------------------------
                    ' -----------------------------------------------------------------------------------------------
                    ' ---- Aktienschein
                    ' ---------------------------------------------------------------------------------------------------------------
                    ' -----------------------------------------------------------------------------------------------
                    ' -----------------------------------------------------------------------------------------------
                    GBoo_Datenbank_MDB_erstellen = True
                    ' ---------------------------------------------------------------------------------------------------------------
                    FIMANParameter.GStr_Aktien_Pfad = txtZielPfad.Text

                Case "INTRADAY.MDB", "INTRADAY.ACCDB", "INTRADAY"
                    ' ---------------------------------------------------------------------------------------------------------------
                    FIMANParameter.GStr_AktienIntraday_Pfad = txtZielPfad.Text


                '
                Case "BUDGET.MDB", "BUDGET.ACCDB", "BUDGET"
                    ' ---------------------------------------------------------------------------------------------------------------
                    GBoo_Datenbank_BudgetMDB_erstellen = True
                    FIMANParameter.GStr_Budget_Pfad = txtZielPfad.Text

                Case "ADRESSEN.MDB", "ADRESSEN.ACCDB", "ADRESSEN"
                    ' ---------------------------------------------------------------------------------------------------------------
                    GBoo_Datenbank_DravenoMDB_erstellen = True
                    FIMANParameter.GStr_Draveno_Pfad = txtZielPfad.Text

                Case "IMMOBILI.MDB", "IMMOBILI.ACCDB", "IMMOBILI"
                    ' ---------------------------------------------------------------------------------------------------------------
                    GBoo_Datenbank_ImmobilienMDB_erstellen = True
                    FIMANParameter.GStr_Immobilien_Pfad = txtZielPfad.Text

                Case "UEBERWEI.MDB", "UEBERWEI.ACCDB", "UEBERWEI"
                    ' ---------------------------------------------------------------------------------------------------------------
                    Ueberweisungs_Modul.GBoo_Datenbank_ÜberweisungenDB_MDB_erstellen = True
                    FIMANParameter.GStr_Überweisungen_Pfad = txtZielPfad.Text


            End Select
            '
            _abbrechen = False
            ' Close does not leave this handler. The path saving and the second Close below run
            ' after a successful copy.
            Close()
        Else
            ' CopyFile has reported the failure; the wizard stays open on this page.
            Exit Sub
        End If
        '
        If FIMANMandant.GStr_Mandant_Name <> "" Then
            LStr_Mandant = "Mandant-" & FIMANMandant.GStr_Mandant_Name & "-"
        Else
            LStr_Mandant = ""
        End If
        ' -- Standard + Datenbankmuster
        '
        LSQLServer = FIMANDatenbank.GSQLServer
        FIMANParameter.Parameter_Pfade_Speichern(Hauptmenue_MDIForm.NotifyIcon1, LSQLServer)
        '
        OKOFF()
        '
        _abbrechen = False
        Close()
        ' This reset runs last, so the flag set for AKTIEN above does not survive this handler.
        GBoo_Datenbank_MDB_erstellen = False
    End Sub

    Private Sub Command11_Click(sender As Object, e As EventArgs) Handles btnZielPfadZurueck.Click
        InfoAnzeigen("Datenbank auswählen")
        Panel_anzeigen(3)
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnZielPfad.Click
        '-------------------------------------------------------------------------------------------
        ' Prozedur: Pfadauswahl
        '
        ' Parameter: -
        '
        ' Pathauswahl anzeigen und übernehmen
        '
        '-------------------------------------------------------------------------------------------
        Pfadauswahl(txtZielPfad)

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles BtnVerzeichnis.Click
        '-------------------------------------------------------------------------------------------
        ' Prozedur: Pfadauswahl
        '
        ' Parameter: -
        '
        ' Pathauswahl anzeigen und übernehmen
        '
        '-------------------------------------------------------------------------------------------
        Pfadauswahl(txtDateiPfad)

    End Sub
    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles rdbSQLExpress.Click
        ' Eingabefelder anpassen
        FIMANDatenbank.GSQLServer.SQLDatenbankFormat = DatenbankFormat.SQLServerName_Express
        ' Express always starts from the fixed Express server name. Local SQL Server (below) keeps
        ' the name already stored.
        txtServer.Text = FIMANDatenbank.GCStr_SQLServerName_Express
        Button8_Freigabe()
        btnServerSuchen.Visible = True


        Server_Anzeige_sichtbar(True)
        Anzeige_Server()
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles rdbSQLServer.Click
        FIMANDatenbank.GSQLServer.SQLDatenbankFormat = DatenbankFormat.SQLServerName_lokal
        txtServer.Text = FIMANDatenbank.GSQLServer.SQLServerName

        Button8_Freigabe()
        btnServerSuchen.Visible = True


        Server_Anzeige_sichtbar(True)
        Anzeige_Server()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles btnSQLServerSuchen.Click
        ' Datenbank-Server anlegen, bereits erledigt
        ' ---------------------------------------------------------------------------------------------------------------
        InfoAnzeigen("Datenbank anlegen")

        ' -- Datenbank-Format speichern
        FIMANParameter.Parameter_Datenbanken_Format_speichern(FIMANDatenbank.GSQLServer, Hauptmenue_MDIForm.NotifyIcon1)
        ' ---------------------------------------------------------------------------------------------------------------
        Select Case FIMANDatenbank.GSQLServer.SQLDatenbankFormat
            Case DatenbankFormat.SQLServerName_Compact

                Panel_ausblenden()

                ' The Compact database is the client's one file, so its folder is proposed from the
                ' client's data path, not from the module's search path (e.g. the program folder).
                If FIMANMandant.GMandant.Datenpfad <> "" Then
                    _MStr_Datenbank_DateiSuche_Pfad = Helper.QualifyPath(FIMANMandant.GMandant.Datenpfad)
                End If
                ' Setting the text raises TextChanged, so Verzeichnis_Pruefung checks the default
                ' path at once.
                txtDateiPfad.Text = _MStr_Datenbank_DateiSuche_Pfad
                PanDatenbankpfadFestlegen.Visible = True
                ' Panel "Datenbankpfad" anzeigen

            Case DatenbankFormat.SQLServerName_Express
                ' -- SQL-Datenbank anlegen
                GBoo_Datenbank_SQL_erstellen = chkDBanlegen.Checked
                If Datenbank_anlegen(lbDBanlegen) Then
                    Close()
                Else
                    Fehler_Datenbank()
                    Panel_anzeigen(6)
                End If
                ' ---------------------------------------------------------------------------------------------------------------
            Case DatenbankFormat.SQLServerName_lokal

                ' -- SQL-Datenbank anlegen
                GBoo_Datenbank_SQL_erstellen = chkDBanlegen.Checked
                If Datenbank_anlegen(lbDBanlegen) Then
                    Close()
                Else
                    Fehler_Datenbank()
                    Panel_anzeigen(6)
                End If


                ' ---------------------------------------------------------------------------------------------------------------
        End Select

    End Sub


    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles btnSQLServerSuchenZurueck.Click
        ' zurück zu Eingabe Datenbank-Server
        Panel_anzeigen(1)
    End Sub
End Class
