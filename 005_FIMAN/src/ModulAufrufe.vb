Module ModulAufrufe

    ''' <summary>
    ''' Start des TaschenRechner+
    ''' </summary>
    Public Sub TaschenRechner_aufrufen()

        TaschenRechner.Show()
        Vordergrund(TaschenRechner, FIMAN.VordergrundArt.BringToFront)

    End Sub

    ''' <summary>
    ''' Aufruf der verschiedenen Bereiche im Menü und damit Aufruf der verschiedenen Kennzahlen
    ''' </summary>
    Public Sub Bilanzkennzahlen_Ribbon_auflisten(ByVal LAus_Menue_Nummer As Auswahl)

        ' Only Beenden and the key-figure views act; Drucken just shows a notice, and the help
        ' entries and any other value do nothing.
        Select Case LAus_Menue_Nummer

            Case Auswahl.Beenden
                BilanzKennZahlen_auflisten.Modul_beenden()

            Case Auswahl.Aktion1
                BilanzKennZahlen_auflisten.Allgemein()

            Case Auswahl.Aktion2
                BilanzKennZahlen_auflisten.Rentabilität()

            Case Auswahl.Aktion3
                BilanzKennZahlen_auflisten.CashFlow()

            Case Auswahl.Aktion4
                BilanzKennZahlen_auflisten.Wirtschaftlichkeit()

            Case Auswahl.Aktion5
                BilanzKennZahlen_auflisten.Liquidität()

            Case Auswahl.Aktion6
                BilanzKennZahlen_auflisten.Anlagendeckung()

            Case Auswahl.Drucken
                Noch_Nicht("Hier gibt es keinen Ausdruck")

            Case Auswahl.Hilfe_neuen_Bericht_Anlegen
                ' Nothing

            Case Auswahl.Hilfe_Kontext
                ' Nothing

            Case Auswahl.Hilfe_Online
                ' Nothing

            Case Auswahl.Hilfe_Offline
                ' Nothing
        End Select

    End Sub

    ''' <summary>
    ''' Aufrufen des Modul "Bilanzerklärung" aus einem Ribbon heraus
    ''' </summary>
    Public Sub SchlussBilanz_Ribbon_Auflisten(ByVal LAus_Menue_Nummer As Auswahl)

        ' Values other than these three are ignored.
        Select Case LAus_Menue_Nummer

            Case Auswahl.Beenden
                Schlußbilanz_erstellen.Modul_beenden()

            Case Auswahl.Drucken
                Schlußbilanz_erstellen.Drucken()

            Case Auswahl.Hilfe_Assistent
                Schlußbilanz_erstellen.Hilfe_Assistent()

        End Select

    End Sub


    ''' <summary>
    ''' Start der "Bilanzerklärung"
    ''' </summary>
    Public Sub SchlussBilanz_aufrufen()

        ' Without the household-book licence the call returns silently, with no message.
        If GBoo_Lizenz_Haushaltsbuch Then
            Try
                ' Parent and window state are set before Show so the window opens maximized inside
                ' the main MDI window; a failure in any step is reported, not thrown.
                Schlußbilanz_erstellen.MdiParent = Hauptmenue_MDIForm
                Schlußbilanz_erstellen.WindowState = FormWindowState.Maximized
                Schlußbilanz_erstellen.Show()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "SchlussBilanz_aufrufen", ex, ex.Message, True, True, False)
            End Try
        End If

    End Sub

    Public Sub Aufrufen_DDBAC_Check()
        ' Unlike the other openers, this has no Try, so an exception from Show reaches the caller.
        If GBoo_Lizenz_Banking Then
            DDBAC_Check.Show()
        End If
    End Sub

    Public Sub Aufrufen_HBCI_Monitor()

        ' Without the banking licence nothing opens and nothing is reported.
        If GBoo_Lizenz_Banking Then
            Try
                HBCI_Monitor.Show()
                Vordergrund(HBCI_Monitor, FIMAN.VordergrundArt.BringToFront)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "GradientNavigationButton2_Click", ex, ex.Message, True, True, False)
            End Try
        End If

    End Sub

    Public Sub Aufrufen_Salden_Summen()

        If GBoo_Lizenz_Haushaltsbuch Then
            Salden_Summen.Show()
            Vordergrund(Salden_Summen, FIMAN.VordergrundArt.BringToFront)
        End If

    End Sub

    Public Sub Aufrufen_MiniEinkommenssteuererklärung(ByVal LvFehler As ListView, ByVal LBoo_Neuanlage As Boolean)

        ' Codes above 10 return without calling Kein_Zugriff; only codes up to 10 are looked up in
        ' T_Code.
        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then

            ' Access depends on the ESTERKLAERUNG flag of the user's code; no licence is checked
            ' here.
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).ESTERKLAERUNG Then

                Try
                    EinkommensSteuer_Erklärung.Show()
                Catch ex As System.Exception
                    Fehler.Anzeige("ERROR", "Aufrufen_MiniEinkommenssteuererklärung", ex, ex.Message, True, True, False)
                End Try

            Else

                Kein_Zugriff()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Start der Bilanzverhältnissen
    ''' </summary>
    Public Sub Aufrufen_Grafik_Bilanzverhältnisse()

        If GBoo_Lizenz_Haushaltsbuch Then

            Try
                Grafik_Bilanzverhältnisse.MdiParent = Hauptmenue_MDIForm
                Grafik_Bilanzverhältnisse.WindowState = FormWindowState.Maximized
                Grafik_Bilanzverhältnisse.Show()
                Vordergrund(Grafik_Bilanzverhältnisse, FIMAN.VordergrundArt.BringToFront)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aufrufen_Grafik_Bilanzverhältnisse", ex, ex.Message, True, True, False)
            End Try

        End If

    End Sub


    Public Sub Aufrufen_Monatsabschluß_Grafik_Anzeige(ByVal LStr_Jahr As String)

        If GBoo_Lizenz_Haushaltsbuch Then

            Try
                Monatsabschluß_Grafik_Anzeige.MdiParent = Hauptmenue_MDIForm
                Monatsabschluß_Grafik_Anzeige.WindowState = FormWindowState.Maximized
                ' The year string is passed on unchecked and assigned before Show.
                Monatsabschluß_Grafik_Anzeige.Jahr = LStr_Jahr
                Monatsabschluß_Grafik_Anzeige.Show()
                Vordergrund(Monatsabschluß_Grafik_Anzeige, FIMAN.VordergrundArt.BringToFront)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aufrufen_Monatsabschluß_Grafik_Anzeige", ex, ex.Message, True, True, False)
            End Try

        End If

    End Sub


    ''' <summary>
    ''' Aufrufen des Support Fensters
    ''' </summary>
    Public Sub Support_Aufrufen()

        ' Support opens with no licence or access check, as does logging below.
        Try
            Support_Fenster.Show()
            Vordergrund(Support_Fenster, FIMAN.VordergrundArt.BringToFront)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Support_Aufrufen", ex, ex.Message, True, True, False)
        End Try

    End Sub


    ''' <summary>
    ''' Start des LOGGINGs
    ''' </summary>
    Public Sub Logging_Aufrufen()

        Try
            Logging.MdiParent = Hauptmenue_MDIForm
            Logging.WindowState = FormWindowState.Maximized
            Logging.Show()
            Vordergrund(Logging, FIMAN.VordergrundArt.BringToFront)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Logging_Aufrufen", ex, ex.Message, True, True, False)
        End Try


    End Sub


    ''' <summary>
    ''' Aufrufen der Registrierung
    ''' </summary>
    Public Sub Registrierung_Aufrufen(LBoo_modal As Boolean)

        ' False opens non-modal and returns at once; True blocks until the window closes. The two
        ' error labels tell which path failed.
        If LBoo_modal = False Then
            Try
                Registrier_Hinweis.Show()
                Vordergrund(Registrier_Hinweis, FIMAN.VordergrundArt.BringToFront)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Registrierung_Aufrufen1", ex, ex.Message, True, True, False)
            End Try
        Else
            Try
                Registrier_Hinweis.ShowDialog()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Registrierung_Aufrufen2", ex, ex.Message, True, True, False)
            End Try

        End If

    End Sub


End Module
