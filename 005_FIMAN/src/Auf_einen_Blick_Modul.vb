Imports FIMAN_ErrHandler
Imports FIMAN_KI_Help
Imports FIMAN_USER_CONTROLLS.Kalender_Monat

Module Auf_einen_Blick_Modul

    Public Sub Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten()

        Try

            ' With GBoo_Menues_anzeigen_FIBU set, the page opens only if GBoo_Exist is true.
            ' Otherwise it always opens.
            If GBoo_Menues_anzeigen_FIBU Then

                If GBoo_Exist Then

                    Hauptmenue_MDIForm.PanLeiste_sichtbar(True)

                    ' The parent is assigned before Show so the page opens maximized inside the
                    ' main window rather than as a separate window.
                    Auf_einen_Blick.MdiParent = Hauptmenue_MDIForm
                    Auf_einen_Blick.WindowState = FormWindowState.Maximized
                    Auf_einen_Blick.Show()

                    ' The splash screen is closed only after the page is shown.
                    StartBildschirm.Close()

                End If

            Else

                Hauptmenue_MDIForm.PanLeiste_sichtbar(True)

                Auf_einen_Blick.MdiParent = Hauptmenue_MDIForm
                Auf_einen_Blick.WindowState = FormWindowState.Maximized
                Auf_einen_Blick.Show()

                StartBildschirm.Close()

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Auf_einen_Blick_Fenster_Größe(ByVal LInt_Groesse As Integer)
        ' Nothing happens when GInt_AbSchluss is 2 or GBoo_Exist is false.
        If Not GInt_AbSchluss = 2 Then
            If GBoo_Exist Then
                Auf_einen_Blick.WindowState = System.Windows.Forms.FormWindowState.Maximized
            End If
        End If
    End Sub

    Public Sub Auf_einen_Blick_Unload()
        ' The flag makes Close run only once. Resetting it lets a later load mark the page as open
        ' again.
        If FIMANAufEinenBlick.GBoo_AufEinenBlick_ist_geladen Then
            Auf_einen_Blick.Close()
            FIMANAufEinenBlick.GBoo_AufEinenBlick_ist_geladen = False
        End If
    End Sub

    Public Sub Auf_einen_Blick_Währungs_Index()
        If Not GInt_AbSchluss = 2 Then
            If GBoo_Exist Then
                Auf_einen_Blick.Währung.SelectedIndex = Help.Waehrung_Nr
            End If
        End If
    End Sub

    Public Sub Auf_einen_Blick_Stammdaten()
        Dim LBoo_Stammdaten_auflisten As Boolean
        If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_LIGHT_2005 Then
            If FIMANMandant.GBoo_Mandanten_geladen Then
                LBoo_Stammdaten_auflisten = True
            End If
        Else
            If Not GInt_AbSchluss = 2 Then
                If GBoo_Exist Then
                    LBoo_Stammdaten_auflisten = True
                End If
            End If
        End If
    End Sub

    Public Sub Auf_einen_Blick_Update(ByVal LInt_index As Integer, ByVal LInt_Menue_Anzeige_aendern As Integer, ByVal LBoo_Werte_aktualisieren As Boolean, ByVal LInt_Menue_von As Integer, ByVal LInt_Menue_bis As Integer)
        Dim LBoo_Stammdaten_auflisten As Boolean
        ' For the Boerse versions, the flag depends on loaded clients and
        ' LBoo_Werte_aktualisieren. Other versions check only GInt_AbSchluss.
        If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_LIGHT_2005 Then
            If FIMANMandant.GBoo_Mandanten_geladen And LBoo_Werte_aktualisieren Then
                LBoo_Stammdaten_auflisten = True
            End If
        Else
            If Not GInt_AbSchluss = 2 Then
                LBoo_Stammdaten_auflisten = True
            End If
        End If
    End Sub

    Public Sub Top_Chart_anzeigen()
    End Sub

    Public Sub Top_Werte_anzeigen()
    End Sub

    Public Sub Auf_Einen_Blick_Termine_auflisten(ByVal LStr_Tag As String)
    End Sub

    Public Sub AufEinenBlick_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        ' Commands not listed here are ignored.
        Select Case LAus_Menue_Nummer

            Case Auswahl.NotizenAendern
                AufEinenBlick_Notiz_aendern()

            Case Auswahl.KIChat
                KI.Chat_Eingabe("offlinehilfe")

            Case Auswahl.FIMANAssistent
                Auf_einen_Blick.Hilfe_Assistent()

        End Select

    End Sub

    Public Sub AufEinenBlick_Notiz_aendern()

        ' The setting is filled before the Try, so both the Change and the Add path write the same
        ' text and description.
        Dim setting As New FIMANSettings

        setting.Setting_KeyValue = Auf_einen_Blick.metNotizen.Text
        setting.Setting_KeyID = "Notiz"
        setting.SQLServer = FIMANDatenbank.GSQLServer
        setting.Setting_KeyBez = "Notizen für die Seite 'Auf einen Blick'"

        Try

            ' The note is saved as the setting "Notiz": Change when it already exists, otherwise
            ' Add, so there is only one note row per client. Either way the outcome is shown in
            ' the info line.
            If FIMANSettings.SettingAuslesen("Notiz", FIMANDatenbank.GSQLServer, True) Then

                If setting.Change("Notiz", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                    Info_Zeile("INFO", "Die Notiz wurde gesichert.", "", False)
                Else
                    Info_Zeile("INFO", "Die Notiz konnte nicht gesichert werden.", "", False)
                End If

            Else

                If setting.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                    Info_Zeile("INFO", "Die Notiz wurde gesichert.", "", False)
                Else
                    Info_Zeile("INFO", "Die Notiz konnte nicht gesichert werden.", "", False)
                End If

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AufEinenBlick_Notiz_aendern", ex, ex.Message, True, True, False)
        End Try

    End Sub

End Module
