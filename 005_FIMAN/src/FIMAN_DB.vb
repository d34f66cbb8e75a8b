Imports FIMANHost

Module FIMAN_DB
    Public GBoo_Datenbank_geoeffnet As Boolean = False
    Public GBoo_FiBuDatenbank_geprueft As Boolean = False
    Public GBoo_Datenbank_FiBuMDB_erstellen As Boolean
    Public GBoo_Datenbank_FiBuSQL_erstellen As Boolean
    Public GBoo_FiBuDatenbank_beiStart_geprueft_Datenfelder1 As Boolean
    Public GBoo_FiBuDatenbank_beiStart_geprueft_Indizierung As Boolean

    Public GBoo_FiBu_AFA_Anzeige As Boolean = False
    ''' <summary>
    ''' Returns the server settings loaded from the client parameters, or Nothing if an exception
    ''' occurs before they are assigned. Without the KONTENPLAN right it returns them unchecked
    ''' after Kein_Zugriff. Callers can treat format Keine on the result as the sign that no
    ''' database could be opened.
    ''' </summary>
    Public Function FiBu_Datenbank_oeffnen(ByVal LBoo_Modal As Boolean, ByVal LBoo_ansehen As Boolean, ByVal LEnu_Modul As ENU_FORMMODULE,
                                           ByVal LvFehler As ListView, ByVal LBoo_Neuanlage As Boolean) As SQLDatenbank
        FiBu_Datenbank_oeffnen = Nothing
        Try
            WriteInfoZeile_FIMAN(Konstanten.Programmname, "DEBUG", "FiBu_Datenbank_oeffnen(in):" + Now.ToLongTimeString, "")
            Dim LBoo_Datei_Gefunden As Boolean = False
            Dim LBoo_Datenbankerstellung_OK As Boolean = False
            Dim LStr_Dateiname As String = ""


            ' The settings are reloaded on every call, so a format reset at the end of a failed
            ' call is not kept for the next call.
            GSQLServer = Parameter_Datenbanken_laden(INI_Mandanten_Namen, Hauptmenue_MDIForm.NotifyIcon1)


            FiBu_Datenbank_oeffnen = GSQLServer

            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).KONTENPLAN = True Then

                ' An empty database name gets a default built from the client name, e.g. client
                ' "Nord" gives "FIMANNord"; with no client name it is just "FIMAN".
                If FiBu_Datenbank_oeffnen.SQLServerDatabaseName = "" Then FiBu_Datenbank_oeffnen.SQLServerDatabaseName = "FIMAN" + GStr_Mandant_Name
                ' A format not above zero counts as not found, so the search wizard opens.
                If FiBu_Datenbank_oeffnen.SQLDatenbankFormat > 0 Then
                    Select Case FiBu_Datenbank_oeffnen.SQLDatenbankFormat
                        Case DatenbankFormat.SQLExpress
                            ' An empty server name counts as not found without contacting any
                            ' server.
                            If FiBu_Datenbank_oeffnen.SQLServerName = "" Then
                                LBoo_Datei_Gefunden = False
                            Else
                                SQL_Server_FIMAN_DATABASE_suchen(FiBu_Datenbank_oeffnen)
                                If FiBu_Datenbank_oeffnen.SQLServerFIMANgefunden = False Then
                                    LBoo_Datei_Gefunden = False
                                Else
                                    LBoo_Datei_Gefunden = True
                                End If
                            End If
                        Case DatenbankFormat.SQLite, DatenbankFormat.SQLCompact
                            'Da kann ich die Datei suchen
                            LStr_Dateiname = Datenbank_Pfad_pruefen(FiBu_Datenbank_oeffnen, True, True)
                            LBoo_Datei_Gefunden = FileExist(LStr_Dateiname)
                            LBoo_Datei_Gefunden = FileExist(LStr_Dateiname)
                    End Select


                Else
                    LBoo_Datei_Gefunden = False
                End If


                If LBoo_Datei_Gefunden = False Then
                    Select Case FiBu_Datenbank_oeffnen.SQLDatenbankFormat
                        Case DatenbankFormat.SQLite
                            DB_Assistent_suchen.Datenbank_DateiSuche_Name = Datenbank_Pfad_pruefen(FiBu_Datenbank_oeffnen, True, False)
                        Case DatenbankFormat.SQLCompact, DatenbankFormat.SQLExpress
                            DB_Assistent_suchen.Datenbank_DateiSuche_Name = "FIMAN"
                        Case DatenbankFormat.Keine
                            DB_Assistent_suchen.Datenbank_DateiSuche_Name = "FIMAN"
                        Case Else
                    End Select
                    DB_Assistent_suchen.Datenbank_DateiSuche_Pfad = GStr_FiBu_Pfad
                    DB_Assistent_suchen.Datenbank_Datei_Name = LStr_Dateiname
                    DB_Assistent_suchen.Datenbank_Datei_Name_Beschriftung = "Finanzen-Datenbank"
                    DB_Assistent_suchen.TopMost = True
                    DB_Assistent_suchen.ShowDialog()

                    ' After the wizard, success is read only from
                    ' GBoo_Datenbank_FiBuSQL_erstellen. For format Keine the result stays False
                    ' even when the wizard was not cancelled.
                    If DB_Assistent_suchen.abbrechen = False Then 'Datenbank wurde gefunden oder angelegt
                        Select Case FiBu_Datenbank_oeffnen.SQLDatenbankFormat
                            Case DatenbankFormat.SQLite, DatenbankFormat.SQLCompact, DatenbankFormat.SQLExpress
                                If GBoo_Datenbank_FiBuSQL_erstellen = True Then
                                    LBoo_Datenbankerstellung_OK = True
                                Else
                                    LBoo_Datenbankerstellung_OK = False
                                End If

                        End Select

                    Else
                    End If

                Else

                    ' The check runs once per session. Once GBoo_FiBuDatenbank_geprueft is True,
                    ' later calls skip it and report success.
                    If GBoo_FiBuDatenbank_geprueft = False Then
                        ' The stored flags must be loaded before the check, because the index step
                        ' below depends on the Indizierung flag.
                        Parameter_FiBuDB_Check_laden()

                        If (FiBu_DatenbankAnlegen_Testen(False, FiBu_Datenbank_oeffnen, LBoo_Neuanlage) = True) Then
                            GBoo_FiBuDatenbank_geprueft = True
                            GBoo_FiBuDatenbank_beiStart_geprueft_Datenfelder1 = True
                            LBoo_Datenbankerstellung_OK = True
                            Parameter_FiBuDB_Check_speichern()
                        Else

                            LBoo_Datenbankerstellung_OK = False
                        End If

                        ' The index step runs only when the stored Indizierung flag was not set.
                        If GBoo_FiBuDatenbank_beiStart_geprueft_Indizierung = False Then
                            If FiBu_DatenbankAnlegen_Index() = True Then
                                GBoo_FiBuDatenbank_geprueft = LBoo_Datenbankerstellung_OK
                                GBoo_FiBuDatenbank_beiStart_geprueft_Indizierung = True
                                Parameter_FiBuDB_Check_speichern()
                            End If
                        End If

                    Else
                        LBoo_Datenbankerstellung_OK = True
                    End If
                    ' This is set whenever the database was found, even if the check failed.
                    GBoo_Datenbank_geoeffnet = True

                End If

                If LBoo_Datenbankerstellung_OK = True Then

                    ' Of all modules, only FiBu_AFA opens a form here. The other cases do nothing.
                    If LBoo_ansehen = True Then
                        Select Case LEnu_Modul

                            Case ENU_FORMMODULE.FiBu_AFA
                                ' The display flag is reset before the view is shown as a
                                ' maximised MDI child.
                                GBoo_FiBu_AFA_Anzeige = False
                                AFA_Verwaltung.MdiParent = Hauptmenue_MDIForm
                                AFA_Verwaltung.WindowState = FormWindowState.Maximized
                                AFA_Verwaltung.Show()

                            Case ENU_FORMMODULE.FiBu_Dauerbuchungen
                            Case ENU_FORMMODULE.FiBu_Journal
                            Case ENU_FORMMODULE.FiBu_Konten
                            Case ENU_FORMMODULE.FiBu_Kontenplan
                            Case ENU_FORMMODULE.FiBu_Monatsabschluss
                            Case ENU_FORMMODULE.FiBu_Saldenliste
                            Case ENU_FORMMODULE.FiBu_Vorbuchungen
                            Case ENU_FORMMODULE.FiBu_BuchungsjahrLaden
                        End Select
                    Else
                    End If
                Else
                    ' This point is reached after a cancelled wizard, a failed wizard run or a
                    ' failed check.
                    Agenten_Speak("Finanzverwaltung", "Es kann keine Datenbank gefunden werden. Bitte erneut das Modul aufrufen und mit dem Assistenten anlegen lassen.", True, True, AgentenSpeakIcons.Bestaetigung)
                    FiBu_Datenbank_oeffnen.SQLDatenbankFormat = DatenbankFormat.Keine
                End If
            Else
                Kein_Zugriff()
            End If
            WriteInfoZeile_FIMAN(Konstanten.Programmname, "DEBUG", "FiBu_Datenbank_oeffnen(out):" + Now.ToLongTimeString, "")
        Catch ex As Exception
            ' Errors are shown, not rethrown. The caller gets whatever was assigned before the
            ' error.
            Fehler.Anzeige("ERROR", "FiBu_Datenbank_oeffnen", ex, ex.Message, True, True, False)
        End Try
    End Function

    ''' <summary>
    ''' Builds a file path only for the file formats SQLite and SQL Compact. Every other format returns "". ".SDF" is appended as is,
    ''' so Dateiname must come without an extension, e.g. "FiBu" gives "FiBu.SDF" in the qualified
    ''' folder when both flags are True.
    ''' </summary>
    Public Function Datenbank_Pfad_pruefen(ByVal LSQLServer As SQLDatenbank, ByVal LBoo_Endung_Rueckmelden As Boolean, ByVal LBoo_Pfad_ergaenzen As Boolean) As String
        Datenbank_Pfad_pruefen = ""
        Try

            Select Case LSQLServer.SQLDatenbankFormat
                Case DatenbankFormat.SQLite, DatenbankFormat.SQLCompact
                    Datenbank_Pfad_pruefen = LSQLServer.Dateiname
                    If LBoo_Pfad_ergaenzen = True Then Datenbank_Pfad_pruefen = QualifyPath(LSQLServer.DateiPfad) + Datenbank_Pfad_pruefen
                    If LBoo_Endung_Rueckmelden = True Then Datenbank_Pfad_pruefen = Datenbank_Pfad_pruefen + ".SDF"
                Case Else
            End Select

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Datenbank_Pfad_pruefen", ex, ex.Message, True, True, False)
        End Try

    End Function

    ''' <summary>
    ''' OKOFF is reached after an error as well, because the Catch does not leave the function.
    ''' </summary>
    Public Function FiBu_DatenbankAnlegen_Index() As Boolean
        OKON()
        FiBu_DatenbankAnlegen_Index = False

        Try
            Info_Zeile("INFO", "Erweitere Finanzen-Datenbank mit der Indizierung", "", False)
            OKON()
            FiBu_DatenbankAnlegen_Index = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FiBu_DatenbankAnlegen_Testen6", ex, ex.Message, True, True, False)
        End Try

        OKOFF()
    End Function
    ''' <summary>
    ''' Flags are kept per client. Client "Nord" reads section "Mandant-Nord-FiBu"; with no client
    ''' name the section is "FiBu".
    ''' </summary>
    Public Sub Parameter_FiBuDB_Check_laden()
        Dim LStr_Bereich As String = ""
        If GStr_Mandant_Name <> "" Then
            LStr_Bereich = "Mandant-" & GStr_Mandant_Name & "-"
        Else
            LStr_Bereich = ""
        End If

        GBoo_FiBuDatenbank_beiStart_geprueft_Datenfelder1 = INIFile.Auslesen(LStr_Bereich & "FiBu", "FiBuDatenbank_beiStart_geprueft_Datenfelder1", False, 4)
        GBoo_FiBuDatenbank_beiStart_geprueft_Indizierung = INIFile.Auslesen(LStr_Bereich & "FiBu", "FiBuDatenbank_beiStart_geprueft_Indizierung", False, 4)

    End Sub
    ''' <summary>
    ''' Must build the same section name as Parameter_FiBuDB_Check_laden, or saved flags are never
    ''' read back.
    ''' </summary>
    Public Sub Parameter_FiBuDB_Check_speichern()
        Dim LStr_Bereich As String = ""
        If GStr_Mandant_Name <> "" Then
            LStr_Bereich = "Mandant-" & GStr_Mandant_Name & "-"
        Else
            LStr_Bereich = ""
        End If


        Dim LInt_Check As Integer = INIFile.Schreiben(LStr_Bereich & "FiBu", "FiBuDatenbank_beiStart_geprueft_Datenfelder1", GBoo_FiBuDatenbank_beiStart_geprueft_Datenfelder1, 4)
        LInt_Check = INIFile.Schreiben(LStr_Bereich & "FiBu", "FiBuDatenbank_beiStart_geprueft_Indizierung", GBoo_FiBuDatenbank_beiStart_geprueft_Indizierung, 4)

    End Sub
    Public Function FiBu_DatenbankAnlegen_Testen(ByVal LBoo_Export As Boolean, ByVal LSQLServer As SQLDatenbank, ByVal LBoo_Neuanlage As Boolean) As Boolean
        FiBu_DatenbankAnlegen_Testen = False
        Return Datenbank_Check(LSQLServer, LBoo_Neuanlage)
    End Function
    ''' <summary>
    ''' Works on GSQLServer, not on the arguments. A format other than the three listed returns True
    ''' without a check.
    ''' </summary>
    Public Function FiBu_DatenbankAnlegen_SQLDB(ByVal LStr_DataSource As String,
                                                        ByVal LStr_DatabaseName As String,
                                               ByVal LStr_DatenbankPfad As String,
                                               ByVal LBoo_Neuanlage As Boolean) As Boolean
        FiBu_DatenbankAnlegen_SQLDB = True
        Info_Zeile("INFO", "Finanzen-Datenbank wird angelegt.", "", False)

        Select Case GSQLServer.SQLDatenbankFormat
            Case DatenbankFormat.SQLite
                ' ACHTUNG Connection muss im Dialogfenster noch angepasst werden vorher darf nichts geöffnet sein
                Try

                    Try

                        FiBu_DatenbankAnlegen_SQLDB = FiBu_DatenbankAnlegen_Testen(False, GSQLServer, LBoo_Neuanlage)
                    Catch ex As Exception
                        Fehler.Anzeige("Error", "FiBu_DatenbankAnlegen7", ex, ex.Message, True, True, False)
                        FiBu_DatenbankAnlegen_SQLDB = False
                    End Try


                Catch ex As Exception
                    Fehler.Anzeige("Error", "FIMAN_DB:FiBu_DatenbankAnlegen_SQLDB", ex, ex.Message, True, True, False)
                    FiBu_DatenbankAnlegen_SQLDB = False
                End Try
            ' Only the server formats mark the check as done and save the flags. The SQLite branch
            ' leaves them unchanged.
            Case DatenbankFormat.SQLCompact, DatenbankFormat.SQLExpress

                Try
                    Try
                        If (FiBu_DatenbankAnlegen_Testen(False, GSQLServer, LBoo_Neuanlage) = True) Then
                            GBoo_FiBuDatenbank_geprueft = True
                            GBoo_FiBuDatenbank_beiStart_geprueft_Datenfelder1 = True
                            FiBu_DatenbankAnlegen_SQLDB = True
                            Parameter_FiBuDB_Check_speichern()
                        Else

                            FiBu_DatenbankAnlegen_SQLDB = False
                        End If

                    Catch ex As Exception
                        Fehler.Anzeige("Error", "FiBu_DatenbankAnlegen7", ex, ex.Message, True, True, False)
                        FiBu_DatenbankAnlegen_SQLDB = False
                    End Try


                Catch ex As Exception
                    Fehler.Anzeige("Error", "FiBu_DatenbankAnlegen8", ex, ex.Message, True, True, False)
                    FiBu_DatenbankAnlegen_SQLDB = False
                End Try
        End Select


    End Function
    ''' <summary>
    ''' The result reflects only the file creation. The outcome of the following check is not part
    ''' of it.
    ''' </summary>
    Public Function FiBu_DatenbankAnlegen_Compact(ByVal LStr_Pfad As String, ByVal LStr_Dateiname_ohneEndung As String) As Boolean
        FiBu_DatenbankAnlegen_Compact = False

        Try
            FiBu_DatenbankAnlegen_Compact = Create_DB_SQLCompact(LStr_Pfad, LStr_Dateiname_ohneEndung, GSQLServer)

            If FiBu_DatenbankAnlegen_Compact = True Then
                FiBu_DatenbankAnlegen_SQLDB(GSQLServer.SQLServerName, LStr_Dateiname_ohneEndung, LStr_Pfad, True)
            End If

        Catch ex As Exception

            Fehler.Anzeige("Error", "FIMAN_DB:FiBu_DatenbankAnlegen_Compact", ex, ex.Message, True, True, False)


        End Try
    End Function
    ''' <summary>
    ''' Flips the Kontrolle flag of one bank statement. If the read fails, nothing is written and
    ''' False is returned.
    ''' </summary>
    Public Function Kontrolle_anpassen(ByVal LInt_KontoauszugID As Integer, ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LDbKontoauszug As FIMANKontoauszug = New FIMANKontoauszug
        Kontrolle_anpassen = False

        Kontrolle_anpassen = LDbKontoauszug.Read(LInt_KontoauszugID, LSQLServer, GMandant)
        If Kontrolle_anpassen = True Then

            If LDbKontoauszug.Kontrolle = True Then
                LDbKontoauszug.Kontrolle = False
            Else
                LDbKontoauszug.Kontrolle = True
            End If

            Kontrolle_anpassen = LDbKontoauszug.Change(LInt_KontoauszugID, LSQLServer, GMandant)

        End If

    End Function

End Module
