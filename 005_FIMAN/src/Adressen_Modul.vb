''' <summary>
''' The address book (table DRAVENO): the address in work, GT_Adressen_Daten, which the address
''' manager (DravenoMANager_Form) and the booking screens fill and read, and its reading, checking
''' and writing. Draveno_Datenbank_oeffnen opens the database and, when asked, the address manager.
''' </summary>
Partial Public Module Adressen_Modul

    Public GT_Adressen_Daten As New FIMANAdresse

    ''' <summary>
    ''' Reloads the database settings of the Mandant. With LBoo_ansehen the address manager is shown,
    ''' as a dialog when LBoo_Modal; an address taken over there is left in the INI section
    ''' "Draveno_Zwischenspeicher".
    ''' </summary>
    Public Function Draveno_Datenbank_oeffnen(LBoo_Modal As Boolean, LBoo_ansehen As Boolean) As SQLDatenbank
        Try
            FIMANDatenbank.GSQLServer = FIMANParameter.Parameter_Datenbanken_laden(INI.INI_Mandanten_Namen(), Hauptmenue_MDIForm.NotifyIcon1)
            If LBoo_ansehen Then
                If LBoo_Modal Then
                    DravenoMANager_Form.ShowDialog()
                Else
                    DravenoMANager_Form.MdiParent = Hauptmenue_MDIForm
                    DravenoMANager_Form.Show()
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Adressen_Modul:Draveno_Datenbank_oeffnen", ex, ex.Message, True, True, False)
        End Try
        Return FIMANDatenbank.GSQLServer
    End Function

    ''' <summary>Reads the address with this number into GT_Adressen_Daten; False when there is none.</summary>
    Public Function Adresse_aus_DB_lesen(LInt_Nr As Integer) As Boolean
        Try
            Return GT_Adressen_Daten.Read(LInt_Nr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Adressen_Modul:Adresse_aus_DB_lesen", ex, ex.Message, True, True, False)
            Return False
        End Try
    End Function

    ''' <summary>Tells the user when the key or the surname of GT_Adressen_Daten is empty.</summary>
    Public Sub DravenoStamm_pruefen()
        If Trim(GT_Adressen_Daten.SCHLUESSEL) = "" Then
            Agenten_Speak("Adresse prüfen", "Bitte geben Sie einen Schlüssel für die Adresse ein.", True, True, AgentenSpeakIcons.Info)
        ElseIf Trim(GT_Adressen_Daten.NACHNAME) = "" Then
            Agenten_Speak("Adresse prüfen", "Bitte geben Sie einen Namen für die Adresse ein.", True, True, AgentenSpeakIcons.Info)
        End If
    End Sub

    ''' <summary>Writes GT_Adressen_Daten over the address of its number.</summary>
    Public Function DravenoStamm_aendern(LSQLServer As SQLDatenbank) As Boolean
        Try
            Return GT_Adressen_Daten.Change(LSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Adressen_Modul:DravenoStamm_aendern", ex, ex.Message, True, True, False)
            Return False
        End Try
    End Function

    ''' <summary>Adds GT_Adressen_Daten as a new address.</summary>
    Public Function DravenoStamm_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Try
            Return GT_Adressen_Daten.Add(LSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Adressen_Modul:DravenoStamm_schreiben", ex, ex.Message, True, True, False)
            Return False
        End Try
    End Function

End Module
