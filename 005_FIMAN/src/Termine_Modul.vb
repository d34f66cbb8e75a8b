''' <summary>
''' Appointments (Termine): the opener of TerminVerwaltung and TerminAnzeige, the delete used by
''' the screen, and the time stamps of the tasks ("Aufgaben") that TerminVerwaltung lists.
''' </summary>
Module Termine_Modul

    ''' <summary>False after an appointment was added, changed or deleted in TerminVerwaltung.</summary>
    Public GBoo_Termine_Save As Boolean
    ''' <summary>NR of the appointment that change and delete work on.</summary>
    Public GInt_Termin_AEndern As Integer
    ''' <summary>Day (dd.MM.yyyy) TerminVerwaltung shows.</summary>
    Public GStr_Tag As String = ""

    ''' <summary>
    ''' Opens the appointment screen as a maximized MDI child. Needs the right TERMINE.
    ''' </summary>
    Public Sub Termine_aufrufen()
        If GInt_ZugangsBerechtigungs_Code_Nr <= GCInt_User_Max Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).TERMINE Then
                Try
                    TerminVerwaltung.MdiParent = Hauptmenue_MDIForm
                    TerminVerwaltung.WindowState = FormWindowState.Maximized
                    TerminVerwaltung.Show()
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Termine_aufrufen", ex, ex.Message, True, True, False)
                End Try
            Else
                Kein_Zugriff()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the reminder dialog for one appointment.
    ''' </summary>
    Public Sub Termin_anzeigen(LInt_Nr As Integer, LDat_Termin_Datum As Date, LDat_Erinnerungs_Datum As Date, LDat_Erinnerungs_Uhrzeit As Date,
                               LStr_Termin_Text1 As String, LStr_Termin_Text2 As String, LInt_Termin_Art As Integer)
        Try
            Dim LFrm_Anzeige As New TerminAnzeige
            LFrm_Anzeige.Termine_Index = LInt_Nr
            LFrm_Anzeige.Termin_Datum = LDat_Termin_Datum
            LFrm_Anzeige.Erinnerungs_Datum = LDat_Erinnerungs_Datum
            LFrm_Anzeige.Erinnerungs_Uhrzeit = LDat_Erinnerungs_Uhrzeit
            LFrm_Anzeige.Termin_Text1 = LStr_Termin_Text1
            LFrm_Anzeige.Termin_Text2 = LStr_Termin_Text2
            LFrm_Anzeige.Termin_Art = LInt_Termin_Art
            LFrm_Anzeige.Show()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Termin_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Adds an appointment (Art 0 general, 2 receivable, 3 payable); True when it is stored.
    ''' </summary>
    Public Function Termine_hinzufuegen2(LDat_Termin_Datum As Date, LDat_Termin_Uhrzeit As Date, LStr_Termin_Text1 As String, LStr_Termin_Text2 As String,
                                         LDat_Erinnerungs_Datum As Date, LDat_Erinnerungs_Uhrzeit As Date, LInt_Termin_Art As Integer, LBoo_Erinnerung As Boolean) As Boolean
        Try
            Dim LTer_Termin As New FIMANTermin With {
                .Termin_Datum = LDat_Termin_Datum, .Termin_Uhrzeit = LDat_Termin_Uhrzeit,
                .Termin_Text1 = LStr_Termin_Text1, .Termin_Text2 = LStr_Termin_Text2,
                .Erinnerungs_Datum = LDat_Erinnerungs_Datum, .Erinnerungs_Uhrzeit = LDat_Erinnerungs_Uhrzeit,
                .Termin_Art = LInt_Termin_Art, .BildschirmAnsicht = True, .Termin_Erinnerung = LBoo_Erinnerung}
            Return LTer_Termin.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Termine_hinzufuegen2", ex, ex.Message, True, True, False)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Deletes the appointment with this NR; True when it was there and is deleted.
    ''' </summary>
    Public Function Termine_loeschen2(LInt_Nr As Integer) As Boolean
        Try
            Dim LTer_Termin As New FIMANTermin
            If LTer_Termin.Read(LInt_Nr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                Return LTer_Termin.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Termine_loeschen2", ex, ex.Message, True, True, False)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Keeps when a task (e.g. "Buchen", "HBCI_Aktualisierung") was last done, in section
    ''' "Aufgaben" of the user's registry profile; TerminVerwaltung.Aufgaben_auflisten reads it back.
    ''' </summary>
    Public Sub Aufgaben_in_Reg_schreiben(LStr_Aufgabe As String, LDat_Zeitpunkt As Date)
        INIFile.Schreiben("Aufgaben", LStr_Aufgabe, CStr(LDat_Zeitpunkt), INIFile.GISFile)
    End Sub

End Module

Partial Public Class INIFile
    ''' <summary>Profile of the task time stamps (section "Aufgaben"): the user's registry part.</summary>
    Public Const GISFile As Integer = ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4
End Class
