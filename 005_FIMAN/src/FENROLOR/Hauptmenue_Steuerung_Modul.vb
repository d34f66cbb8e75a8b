Option Explicit On
Imports FIMAN
Imports ObteNix.ListBox

Namespace Global.FENROLOR
Module Hauptmenue_Steuerung_Modul


    Public Sub Modulaufruf_ShowNewForm()
        Agenten_Speak("Neustart", "Bitte beenden Sie das Programm und starten es neu. (Dieser Menuepunkt dient zur Erleichterung)", True, True, AgentenSpeakIcons.None)
    End Sub

    Public Sub Modulaufruf_OpenFile()
        Agenten_Speak("Datei öffnen", "Bitte beenden Sie das Programm und starten es neu. Dort können Sie einen Benutzer/Mandanten laden. (Dieser Menuepunkt dient zur Erleichterung)", True, True, AgentenSpeakIcons.None)
    End Sub


    Public Function TabSteuerung(pForm As Hauptmenue_MDIForm, ByVal Fenster As Form, ByVal tp As TabPage) As Hauptmenue_MDIForm
        Try
            ' Fenster must sit in a Hauptmenue_MDIForm; otherwise this assignment throws, the
            ' error is shown and the function returns Nothing.
            pForm = Fenster.ParentForm 'Wichtig; die Form vor Fenster.Name parametrisieren
            ' The tab takes its name from the window name, so two windows with the same Name get
            ' tabs with the same name.
            tp.Name = "tp" & Fenster.Name
            tp.Tag = Fenster
            pForm.AddTabPage(tp)
            Return pForm
        Catch ex As Exception
            FIMANFehler.Anzeige(Hauptmenue_MDIForm.NotifyIcon1, Konstanten.Programmname(), "ERROR", "TabSteuerung", ex, ex.Message, True, True, False)
        End Try
        ' Reached only after an exception. TabSteuerungRefresh and TabSteuerungRemove skip a
        ' Nothing form, so passing this result on does not throw there.
        Return Nothing
    End Function
    Public Sub TabSteuerungRefresh(pForm As Hauptmenue_MDIForm, ByVal tp As TabPage)
        Try
            If Not IsNothing(pForm) Then
                pForm.RefreshTabPage(tp)
                tp.Select()
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "TabSteuerungRefresh", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub TabSteuerungRemove(pForm As Hauptmenue_MDIForm, tp As TabPage)
        Try
            If Not IsNothing(pForm) Then
                pForm.RemoveTabPage(tp)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "TabSteuerungRemove", ex, ex.Message, True, True, False)
        End Try
    End Sub



    ''' <summary>
    ''' Returns False when the user confirmed the exit dialog or the prompt is switched off, and
    ''' True when the dialog ended without confirmation.
    ''' </summary>
    Public Function Modulaufruf_Hauptmenue_MDIForm_FormClosing() As Boolean
        '---------------------------------------------------------------------------------------------------------------
        GBoo_Programm_Ende_Option = INI.Read("Allgemein", "Programm_Ende_Option", False, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, GMandant)
        ' When GInt_AbSchluss is 2, every path that returns False first announces the open EBK and
        ' saves it for GStr_BuchungsJahr.
        If GInt_AbSchluss <> 2 Then
            If GBoo_Programm_Ende_Option = False Then
                ProgrammEnde_Form.BringToFront()
                ProgrammEnde_Form.ShowDialog()
                If GBoo_Programm_Ende = True Then
                    Modulaufruf_Hauptmenue_MDIForm_FormClosing = False
                Else
                    Modulaufruf_Hauptmenue_MDIForm_FormClosing = True
                End If

            Else
                Modulaufruf_Hauptmenue_MDIForm_FormClosing = False
            End If

        Else
            If GBoo_Programm_Ende_Option = False Then
                ProgrammEnde_Form.BringToFront()
                ProgrammEnde_Form.ShowDialog()
                If GBoo_Programm_Ende = True Then
                    Agenten_Speak("EBK", "Das EBK wurde noch nicht abgeschlossen. Beim nächsten Start wird dieses wieder angezeigt.", True, True, AgentenSpeakIcons.None)
                    EBK_speichern2(GStr_BuchungsJahr)
                    Modulaufruf_Hauptmenue_MDIForm_FormClosing = False
                Else
                    Modulaufruf_Hauptmenue_MDIForm_FormClosing = True

                End If

            Else
                Agenten_Speak("EBK", "Das EBK wurde noch nicht abgeschlossen. Beim nächsten Start wird dieses wieder angezeigt.", True, True, AgentenSpeakIcons.None)
                EBK_speichern2(GStr_BuchungsJahr)
                Modulaufruf_Hauptmenue_MDIForm_FormClosing = False
            End If
        End If
        ' The setting is written back on every path, after the dialog has closed.
        Dim intErg As Integer = INI.Write("Allgemein", "Programm_Ende_Option", GBoo_Programm_Ende_Option, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, GMandant)

    End Function
    ''' <summary>
    ''' Hilfe anzeigen
    ''' </summary>
    Public Sub Modulaufruf_Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Hauptmenue")
    End Sub

End Module
End Namespace
