Module ScriptEditorModul

    ''' <summary>
    ''' The array bound is taken once, when the module starts. Changing this field later does not
    ''' resize GStr_ScriptTextZeile, which holds indexes 0 to 1000.
    ''' </summary>
    Public CInt_ScriptMaxZeilen As Integer = 1000
    Public GStr_ScriptTextZeile(CInt_ScriptMaxZeilen) As String
    Public GStr_ScriptText As String
    Public GStr_ScriptBefehl As String
    Public GInt_ScriptZeilen As Integer
    Public GStr_ScriptDatei As String
    Public GBoo_ScriptAutostart As Boolean
    Public GStr_ScriptDatei_Autostart As String

    ''' <summary>
    ''' LInt_Art 0 shows an open dialog and 1 a save dialog. Any other value, and a cancelled
    ''' dialog, return "".
    ''' </summary>
    Public Function FileAbfrage(ByVal LStr_File_Titel As String, ByVal LStr_File_Vorgabe As String, ByVal LStr_File_Muster As String, ByVal LInt_Art As Integer) As String
        Dim DialogOpenFile As New OpenFileDialog
        Dim DialogSaveFile As New SaveFileDialog
        Dim OpenDialog As System.Windows.Forms.DialogResult
        Dim Antwort As String = ""

        Select Case LInt_Art
            Case 0
                With DialogOpenFile
                    .Title = LStr_File_Titel
                    .InitialDirectory = LStr_File_Vorgabe
                    ' LStr_File_Muster is the extension without its dot, e.g. "FIS" gives "*.FIS".
                    .Filter = "Alle Dateien|*." & LStr_File_Muster
                    .Multiselect = False
                    .SupportMultiDottedExtensions = True
                End With
                OpenDialog = DialogOpenFile.ShowDialog()
                If OpenDialog = Windows.Forms.DialogResult.OK Then
                    Antwort = DialogOpenFile.FileName
                End If

            Case 1
                With DialogSaveFile
                    .Title = LStr_File_Titel
                    .InitialDirectory = LStr_File_Vorgabe
                    .Filter = "Alle Dateien|*." & LStr_File_Muster
                    .SupportMultiDottedExtensions = True
                End With
                OpenDialog = DialogSaveFile.ShowDialog()
                If OpenDialog = Windows.Forms.DialogResult.OK Then
                    Antwort = DialogSaveFile.FileName
                End If

        End Select

        Return Antwort
    End Function

    Public Sub ScriptRUN(ByVal Browser As WebBrowser, ByVal panVerlaufsanzeige As Help.Verlaufsanzeige, ByVal LvProtokoll As ListView, ByVal BtnAbbrechen As Button)
        ' Code numbers above 10 leave without any message. At 10 or below, AUSWERTUNGEN decides
        ' between running and Kein_Zugriff.
        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                Dim LStr_Pfad As String = FIMANMandant.GMandant.Boot_EigeneDateien & "FIMAN_SCRIPT_RUN.FIS"
                Dim LStr_Zeile As String

                ' The current editor text is first written to a fixed file in the client's own
                ' documents folder and then read back. So the run uses GStr_ScriptText, not a file
                ' saved earlier. ScriptSave also sets GStr_ScriptDatei to this path.
                ScriptSave(LStr_Pfad)
                ' Reset before reading, so the run covers only the lines read now.
                GInt_ScriptZeilen = 0
                Try
                    Dim Datei As Integer = FreeFile()
                    Try
                        FileClose(Datei)
                        FileOpen(Datei, LStr_Pfad, OpenMode.Input, OpenAccess.Read)
                        LStr_Zeile = LineInput(Datei)
                        If LeftS(LStr_Zeile, 15) = "FIMAN-SCRIPT, V" Then
                            ' Only the last three characters of the header are compared, as
                            ' strings. "V0001" gives "001" and passes. A header ending in "002"
                            ' counts as newer, so no line is read and nothing runs.
                            If RightS(LStr_Zeile, 3) <= "001" Then
                                While Not EOF(Datei)
                                    ' This is checked before each line is read. On cancel the file
                                    ' is closed here, because Exit Sub skips the FileClose below,
                                    ' and no command runs.
                                    If GBoo_Berechnungs_Abbruch = True Then
                                        FileClose(Datei)
                                        Exit Sub
                                    End If
                                    LStr_Zeile = LineInput(Datei)
                                    ' Lines are stored from index 1 upward; index 0 is not filled
                                    ' here.
                                    GStr_ScriptTextZeile(GInt_ScriptZeilen + 1) = LStr_Zeile
                                    GInt_ScriptZeilen += 1
                                End While
                            Else
                                Agenten_Speak("Script-Ladefehler", "Es wurde ein neueres Script geladen. Es könnten Kompatibilitätsprobleme entstehen.", True, True, AgentenSpeakIcons.Keine)
                            End If
                        Else
                            Agenten_Speak("Script-Ladefehler", "Es wurde kein passendes Script geladen.", True, True, AgentenSpeakIcons.Keine)
                        End If
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "ScriptRUN", ex, ex.Message, True, True, False)
                    End Try
                    ' This sits outside the inner Try so the file is also closed after a read
                    ' error.
                    FileClose(Datei)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "ScriptRUN/2", ex, ex.Message, True, True, False)
                End Try

                ' The count stays zero when the file is empty, the header is rejected or reading
                ' failed.
                If GInt_ScriptZeilen > 0 Then
                    ScriptRUN_Auswertung(Browser, panVerlaufsanzeige, LvProtokoll, BtnAbbrechen)
                Else
                    Agenten_Speak("Scriptausführung", "Es gibt kein Script.", True, False, AgentenSpeakIcons.Keine)
                End If

            Else
                Kein_Zugriff()
            End If
        End If
    End Sub

    Public Sub ScriptRUN_Auswertung(ByVal Browser As WebBrowser, ByVal panVerlaufsanzeige As Help.Verlaufsanzeige, ByVal LvProtokoll As ListView, ByVal BtnAbbrechen As Button)
        Dim LInt_Zeile As Integer

        Info_Zeile("INFO", "Führe Script aus.", "", False)
        ' The loop starts at 0, so element 0 is passed as a command as well. A blank entry matches
        ' no Case and does nothing.
        For LInt_Zeile = 0 To GInt_ScriptZeilen
            GStr_ScriptBefehl = GStr_ScriptTextZeile(LInt_Zeile)
            ScriptRUN_Ausfuehren(GStr_ScriptBefehl, Browser, panVerlaufsanzeige, LvProtokoll, Hauptmenue_MDIForm.LvImportListe, False, BtnAbbrechen)
        Next
    End Sub

    Public Sub ScriptLoad(Optional ByVal LStr_Pfad As String = "")
        Dim LStr_ZeilenText As String
        Dim LStr_Zeile As String

        Info_Zeile("INFO", "aktuelles Script wird geladen.", "", False)
        If LStr_Pfad = "" Then
            GStr_ScriptDatei = FileAbfrage("Script laden", GStr_ScriptDatei, "FIS", 0)
        Else
            GStr_ScriptDatei = LStr_Pfad
        End If
        ' A cancelled dialog leaves GStr_ScriptDatei empty, and nothing is read.
        If GStr_ScriptDatei = "" Then
            Exit Sub
        End If

        Dim Datei As Integer = FreeFile()
        Try
            FileClose(Datei)
            FileOpen(Datei, GStr_ScriptDatei, OpenMode.Input, OpenAccess.Read)
            LStr_Zeile = LineInput(Datei)
            If LeftS(LStr_Zeile, 15) = "FIMAN-SCRIPT, V" Then
                If RightS(LStr_Zeile, 3) <= "001" Then
                    LStr_ZeilenText = ""
                    While Not EOF(Datei)
                        LStr_Zeile = LineInput(Datei)
                        ' Lines are joined with vbLf, the editor's line break. ScriptSave writes them
                        ' as one PrintLine, and LineInput splits them again when the file is read back.
                        LStr_ZeilenText &= LStr_Zeile & vbLf
                    End While
                    ' An empty body leaves GStr_ScriptText unchanged.
                    If Len(LStr_ZeilenText) > 0 Then
                        GStr_ScriptText = LStr_ZeilenText
                        Info_Zeile("INFO", "aktuelles Script ist geladen.", "", False)
                    Else
                        Info_Zeile("INFO", "im geladenen Script steht nichts.", "", False)
                    End If
                Else
                    Agenten_Speak("Script-Ladefehler", "Es wurde ein neueres Script geladen. Es könnten Kompatibilitätsprobleme entstehen.", True, True, AgentenSpeakIcons.Keine)
                End If
            Else
                Agenten_Speak("Script-Ladefehler", "Es wurde kein passendes Script geladen.", True, True, AgentenSpeakIcons.Keine)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ScriptRUN", ex, ex.Message, True, True, False)
            Info_Zeile("INFO", "Fehler beim laden des Scriptes.", ex.Message, False)
        End Try
        FileClose(Datei)
    End Sub

    Public Sub ScriptSave(Optional ByVal LStr_Pfad As String = "")

        Info_Zeile("INFO", "aktuelles Script wird gespeichert.", "", False)
        If LStr_Pfad = "" Then
            GStr_ScriptDatei = FileAbfrage("Script speichern", GStr_ScriptDatei, "FIS", 1)
        Else
            GStr_ScriptDatei = LStr_Pfad
        End If
        ' A cancelled dialog leaves GStr_ScriptDatei empty, and nothing is written.
        If GStr_ScriptDatei = "" Then
            Exit Sub
        End If
        ' "Test" becomes "Test.FIS"; a name already ending in ".FIS" is kept.
        If UCase(RightS(GStr_ScriptDatei, 4)) <> ".FIS" Then
            GStr_ScriptDatei &= ".FIS"
        End If

        Dim Datei As Integer = FreeFile()
        Try
            FileClose(Datei)
            FileOpen(Datei, GStr_ScriptDatei, OpenMode.Output, OpenAccess.Write)
            ' This header must start with "FIMAN-SCRIPT, V" and end in "001" or lower to pass the
            ' checks in ScriptLoad and ScriptRUN.
            PrintLine(Datei, "FIMAN-SCRIPT, V0001")
            ' The whole text goes out in one PrintLine; its vbLf separators become the line
            ' breaks.
            PrintLine(Datei, GStr_ScriptText)
            Info_Zeile("INFO", "aktuelles Script ist gespeichert.", "", False)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ScriptRUN", ex, ex.Message, True, True, False)
            Info_Zeile("ERROR", "Fehler beim laden des Scriptes.", ex.Message, False)
        End Try
        FileClose(Datei)
    End Sub

    Public Sub ScriptDelete()
        Dim LInt_Zeile As Integer

        GStr_ScriptText = ""
        ' Only entries up to the current line count are cleared. The file on disk and
        ' GStr_ScriptDatei stay as they are.
        For LInt_Zeile = 0 To GInt_ScriptZeilen
            GStr_ScriptTextZeile(LInt_Zeile) = ""
        Next
        GInt_ScriptZeilen = 0
        GStr_ScriptBefehl = ""
        Info_Zeile("INFO", "aktuelles Script ist gelöscht.", "", False)
    End Sub

    Public Sub ScriptRUN_Ausfuehren(ByVal LStr_Befehl As String, ByVal Browser As WebBrowser, ByVal panVerlaufsanzeige As Help.Verlaufsanzeige, ByVal LvProtokoll As ListView, ByVal LvGitter_ImportListe As ListView, ByVal LBoo_UebernahmeInStammdaten As Boolean, ByVal BtnAbbrechen As Button)
        Dim LStr_Querverweis_Gruppe As String
        Dim LStr_Querverweis_Befehl As String
        Dim LInt_Pos As Integer
        Dim LClsProtokoll As FIMANProtokoll

        Try
            LClsProtokoll = New FIMANProtokoll
            LClsProtokoll.Protokoll_Art = FIMANProtokoll.Art.Eingeschraenkt
            LClsProtokoll.LBoo_Fenster_nach_vorne_bringen = True
            LClsProtokoll.PanVerlaufsanzeige = panVerlaufsanzeige
            ' Each command gets its own log object, which writes to Protokoll_DummyLV() and not to
            ' the LvProtokoll passed in.
            LClsProtokoll.LvProtokoll = Protokoll_DummyLV()

            LStr_Befehl = Trim(LStr_Befehl)
            LInt_Pos = InStr(LStr_Befehl, " ")
            ' Without a space the whole line is the group and the command is empty, as with
            ' "refresh".
            If LInt_Pos > 0 Then
                LStr_Querverweis_Gruppe = Trim(LeftS(LStr_Befehl, LInt_Pos))
                ' This takes the rest after the first word. For "show modFIBUJournal" the length
                ' is 19; minus 4 for "show" gives the last 15 characters, trimmed to
                ' "modFIBUJournal".
                LStr_Querverweis_Befehl = Trim(RightS(LStr_Befehl, Len(LStr_Befehl) - Len(LStr_Querverweis_Gruppe)))
            Else
                LStr_Querverweis_Gruppe = Trim(LStr_Befehl)
                LStr_Querverweis_Befehl = ""
            End If
            Select Case LStr_Querverweis_Gruppe
                ' Only a lone apostrophe, or one followed by a space, lands here. Any other
                ' unknown group, including "'text", falls through the Select and is ignored as
                ' well.
                Case "'"
                    'Kommentar, nichts machen in der Auswertung
                Case "show"
                    Select Case LStr_Querverweis_Befehl
                        'FIBU
                        Case "modFIBUKontenplan" : Chat_Eingabe("kontenplan")
                        Case "modFIBUSaldenliste" : Chat_Eingabe("saldenliste")
                        Case "modFIBUVermoegensSpiegel" : Chat_Eingabe("vermoegensspiegel")
                        Case "modFIBUBuchen" : Chat_Eingabe("buchen")
                        Case "modFIBUAfa" : Chat_Eingabe("afa")
                        Case "modFIBUBilanzgliederung" : Chat_Eingabe("bilanzgliederung")
                        Case "modFIBUBilanzgliederungExport" : Chat_Eingabe("bilanzgliederungexport")
                        Case "modFIBUBuchenAssistent" : Chat_Eingabe("buchenassistent")
                        Case "modFIBUBudget" : Chat_Eingabe("budget")
                        Case "modFIBUDauerbuchen" : Chat_Eingabe("dauerbuchen")
                        Case "modFIBUVergleichErfolgskonten" : Chat_Eingabe("vergleicherfolgskonten")
                        Case "modFIBUBilanzVerhaeltnisse" : Chat_Eingabe("bilanzverhaeltnisse")
                        Case "modFIBUJournal" : Chat_Eingabe("journal")
                        Case "modFIBUKassenbuch" : Chat_Eingabe("kassenbuch")
                        Case "modFIBUKontenplanExport" : Chat_Eingabe("kontenplanexport")
                        Case "modFIBUMonatsabschlussGrafik" : Chat_Eingabe("monatsabschlussgrafik")
                        Case "modFIBUMonatsabschluss" : Chat_Eingabe("monatsabschluss")
                        Case "modFIBUOPD" : Chat_Eingabe("opd")
                        Case "modFIBUOP" : Chat_Eingabe("opk")
                        Case "modFIBUSaldenSummen" : Chat_Eingabe("saldensummen")
                        Case "modFIBUSchlussBilanz" : Chat_Eingabe("schlussbilanz")
                        Case "modFIBUStatistik" : Chat_Eingabe("statistik")
                        Case "modFIBUZwischenBilanz" : Chat_Eingabe("zwischenBilanz")
                        Case "modFIBUVorbuchen" : Chat_Eingabe("vorbuchen")
                        'BÖRSE
                        Case "modBOERSEHeute" : Chat_Eingabe("heute")
                        Case "modBOERSEDepotVerwaltung" : Chat_Eingabe("depotverwaltung")
                        Case "modBOERSEFavoriten" : Chat_Eingabe("favoriten")
                        Case "modBOERSEImport" : Chat_Eingabe("import")
                        Case "modBOERSEKursVerwaltung" : Chat_Eingabe("kursverwaltung")
                        Case "modBOERSENewsMelden" : Chat_Eingabe("newsmelden")
                        Case "modBOERSENewsVerwalten" : Chat_Eingabe("newsverwalten")
                        Case "modBOERSEWachstumswerte" : Chat_Eingabe("wachstumswerte")
                        Case "modBOERSEChartVergleich" : Chat_Eingabe("chartvergleich")
                        Case "modBOERSEInternetTV" : Chat_Eingabe("internet")
                        Case "modBOERSEDauerauftraege" : Chat_Eingabe("dauerauftraege")
                        Case "modBOERSEBoersenGlobus" : Chat_Eingabe("boersenglobus")
                        Case "modBOERSEKI" : Chat_Eingabe("ki")
                        'BANKING
                        Case "modBANKINGBankkonten" : Chat_Eingabe("bankkonten")
                        Case "modBANKINGDDBACCheck" : Chat_Eingabe("ddbaccheck")
                        Case "modBANKINGHBCIMonitor" : Chat_Eingabe("hbcimonitor")
                        Case "modBANKINGDTA" : Chat_Eingabe("dta")
                        Case "modBANKINGFormular" : Chat_Eingabe("formular")
                        Case "modBANKINGDatenbank" : Chat_Eingabe("datenbank")
                        'IMMOBILIEN
                        Case "modIMMOBILIENVerwaltung" : Chat_Eingabe("Immobilienverwaltung")
                        'EXTRAS
                        Case "modEXTRASAdressen" : Chat_Eingabe("adressen")
                        Case "modEXTRASArtikelVerwaltung" : Chat_Eingabe("artikelverwaltung")
                        Case "modEXTRASInventur" : Chat_Eingabe("inventur")
                        Case "modEXTRASDarlehensentwicklung" : Chat_Eingabe("darlehensentwicklung")
                        Case "modEXTRASEinkommensSteuer" : Chat_Eingabe("einkommenssteuer")
                        Case "modEXTRASInternet" : Chat_Eingabe("internet")
                        Case "modEXTRASKontokorrent" : Chat_Eingabe("kontokorrent")
                        Case "modEXTRASStammdaten" : Chat_Eingabe("stammdaten")
                        Case "modEXTRASTaschenrechner" : Chat_Eingabe("taschenrechner")
                        Case "modEXTRASTerminVerwaltung" : Chat_Eingabe("termine")
                        Case "modEXTRASWirtschaftsdatenbank" : Chat_Eingabe("wirtschaftsdatenbank")
                    End Select
                ' Load lines need no action at run time.
                Case "load" 'wurde schon im Hauptprogramm ausgeführt beim Start
                Case "refresh"
                    Menue_Update()
                Case "update"
                    Select Case LStr_Querverweis_Befehl
                        Case "modBOERSEIMPORT", "modBOERSEImport" 'alle Parameter wie bei einer Buttonauslösung einsetzen
                            ' The progress parts get new controls that are placed on no form.
                            Dim LClsProcessBar As Help.Progressbar_OnVista
                            LClsProcessBar.Pb_ProgressBar = New ProgressBar
                            LClsProcessBar.Lbl_InfoText = New Label
                            LClsProcessBar.Lbl_Pfad_Anzeige = New Label
                            Hauptprotokoll_anzeigen("DEBUG", LClsProtokoll, "DEBUG:ScriptEditorModul/ScriptRUN_Ausfuehren/update.", AgentenSpeakIcons.Warnung)
                            Internet_Updates_aufrufen(AufrufArt.NoFenster, Browser, False, LClsProtokoll, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, GSQLServer, False, BtnAbbrechen, LClsProcessBar)
                        Case "modFIBUSALDENLISTE", "modFIBUSaldenliste"
                            ' Recalculates for the current booking year in GStr_BuchungsJahr.
                            SaldenListe_berechnen(GStr_BuchungsJahr, GSQLServer)
                    End Select
            End Select
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ScriptRUN_Ausfuehren", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub ScriptEditor_aufrufen()
        ' Same access rule as ScriptRUN.
        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                ScriptEditor.MdiParent = Hauptmenue_MDIForm
                ScriptEditor.WindowState = FormWindowState.Maximized
                ScriptEditor.Show()
            Else
                Kein_Zugriff()
            End If
        End If
    End Sub

    Public Sub ScriptParameter_laden()

        Try
            ' The section name is built from INI_Mandanten_Namen(), so each client keeps its own
            ' autostart settings. ScriptParameter_speichern must use the same section and keys.
            GBoo_ScriptAutostart = INIFile.Auslesen(INI_Mandanten_Namen() & "Script", "ScriptAutostart", False, 4)
            GStr_ScriptDatei_Autostart = INIFile.Auslesen(INI_Mandanten_Namen() & "Script", "ScriptDatei_Autostart", "", 4)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ScriptParameter_laden", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub ScriptParameter_speichern()

        Try
            INIFile.Schreiben(INI_Mandanten_Namen() & "Script", "ScriptAutostart", GBoo_ScriptAutostart, 4)
            INIFile.Schreiben(INI_Mandanten_Namen() & "Script", "ScriptDatei_Autostart", GStr_ScriptDatei_Autostart, 4)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ScriptParameter_speichern", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub ScriptEditor_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.Programm_Reiter_Beenden
                ScriptEditor.Modul_beenden()
            Case Auswahl.Reiter_File_Neu
                ScriptEditor.Script_neu()
            Case Auswahl.Reiter_File_Oeffnen
            Case Auswahl.Reiter_File_Drucken
            Case Auswahl.Reiter_File_Loeschen
                ScriptEditor.Script_loeschen()
            Case Auswahl.Reiter_File_Laden
                ScriptEditor.Script_laden()
            Case Auswahl.Reiter_File_Speichern
                ScriptEditor.Script_speichern()
            ' The search entry of the ribbon starts the script run.
            Case Auswahl.Reiter_File_Suchen_Finden
                ScriptEditor.Script_ausfuehren()
            Case Auswahl.Reiter_Einstellungen_Programm
                Einstellungen_Script.ShowDialog()
            Case Auswahl.Reiter_Hilfe_Hilfe
                ScriptEditor.Offline_Hilfe_anzeigen()
            Case Auswahl.Reiter_Info_Ausdruck
                Noch_Nicht("Hier gibt es keinen Ausdruck")
            Case Auswahl.Reiter_Info_Assistenten
                ScriptEditor.Hilfe_Assistent()
        End Select
    End Sub

End Module
