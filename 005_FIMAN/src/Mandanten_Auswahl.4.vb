Partial Public Class Mandanten_Auswahl
    Inherits System.Windows.Forms.Form

#Region "Variablen"

#End Region

    Private Sub Mandant_anlegen()

        Dim LBoo_anlegen_ja As Boolean = True
        Dim LStr_Mandanten_Auswahl_Inhalt As String
        Dim LStr_Mandantenpfad As String
        Dim LStr_Name_Datenbank As String
        Dim LStr_Mandantenname As String = ""

        LStr_Mandantenpfad = ""
        LStr_Mandantenname = ""
        LStr_Name_Datenbank = ""

        ' False is the beginner mode, which reads the labels and nudJahr. True is the professional
        ' mode, which reads the text boxes and Text5. Both Select blocks must keep this mapping in
        ' step.
        Select Case MBoo_Mandanten_Profil
            Case False
                LStr_Mandantenname = lblBenutzername.Text
                LStr_Mandantenpfad = lblPfad.Text
            Case True
                LStr_Mandantenname = TxtBenutzer.Text
                LStr_Mandantenpfad = TxtPfad.Text
        End Select

        GBoo_Mandanten_Anlegen = True

        'neuen Mandant anlegen mit Parameter aus Default.ini
        GMandant.INI_Mandant = INI_Mandant_suche(GInt_Mandanten_NR)

        GMandant.Name = LStr_Mandantenname
        MInt_Mandant_Nr = GInt_Mandanten_NR

        Select Case MBoo_Mandanten_Profil
            Case False
                GStr_Mandanten_Anlegen_Jahr = Trim(ConvertToInteger(nudJahr.Value).ToString)
                GStr_Mandant_Name = Trim(lblBenutzername.Text)
            Case True
                GStr_Mandanten_Anlegen_Jahr = Trim(ConvertToInteger(Text5.Value).ToString)
                GStr_Mandant_Name = Trim(TxtBenutzer.Text)
        End Select

        ' The path must end in a backslash so that path and name can be concatenated directly. For
        ' example, "C:\Daten" becomes "C:\Daten\".
        If RightS(LStr_Mandantenpfad, 1) = "\" Then
            'nicht übertragen!!!
        Else
            LStr_Mandantenpfad = LStr_Mandantenpfad & "\"
        End If

        ' A trailing backslash is removed from the name, so "Muster\" becomes "Muster". Without
        ' this, the joined path would contain a doubled separator.
        If RightS(LStr_Mandantenname, 1) = "\" Then
            LStr_Mandantenname = LeftS(LStr_Mandantenname, Len(LStr_Mandantenname) - 1)
        End If

        ' Comma-separated selection string handed to Datenpfad_ermitteln, e.g.
        ' "C:\Daten\,Muster,2024".
        LStr_Mandanten_Auswahl_Inhalt = Trim(LStr_Mandantenpfad) & "," & Trim(LStr_Mandantenname) & "," & Trim(GStr_Mandanten_Anlegen_Jahr)

        'ist der gewählte Mandant (Pfad + Name) existent?

        If Datenpfad_ermitteln(LStr_Mandanten_Auswahl_Inhalt, False, LvProtokoll) = True Then
            Parameter_Laden(True, Trim(LStr_Mandantenpfad) & Trim(LStr_Mandantenname), NotifyIcon1)
        Else
            'kein Anlegen
        End If
        GBoo_Mandanten_geladen = True

        ' Cleared before closing. BenutzerModul_Anzeige(0) sets the flag True before its own
        ' Close, so this flag is what tells a completed selection apart from a cancelled one.
        mAbbruch = False
        Me.Close()
        Me.Hide()

    End Sub
    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbMandantenProfi.DoubleClick
        List1_Click(sender, e)
        ' The click handler runs first so that the selection state is current. The wizard then
        ' continues only when btnWeiterAssistent is enabled.
        If btnWeiterAssistent.Enabled Then Button1_Click(sender, e)

    End Sub

    Private Sub TaskItem1_Click(sender As Object, e As EventArgs)
        Mandanten_anlegen()
    End Sub

    Private Sub TaskItem2_Click(sender As Object, e As EventArgs)
        'kann hier nie ausgeführt werden, da ein Link sich nicht selektieren lässt
        befehl8_Click()
    End Sub

    Private Sub TaskItem3_Click(sender As Object, e As EventArgs)
        Mandanten_loeschen()
    End Sub

    Private Sub TaskItem4_Click(sender As Object, e As EventArgs)
        Demo_kopieren()
        Mandanten_auflisten()
    End Sub

    Private Sub TaskItem5_Click(sender As Object, e As EventArgs)
        Onlinehilfe_anzeigen("ONLINE_HILFE_Benutzer_anlegen")
    End Sub

    Private Sub TaskItem6_Click(sender As Object, e As EventArgs)
        Modul_beenden()
    End Sub


    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        Info_Zeile("INFO", "Pfade festlegen", "", False)
        Pfadauswahl(TxtPfad)

    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Benutzer_fortsetzen.htm")
    End Sub
    Private Sub CheckBox5_Click(sender As Object, e As EventArgs) Handles CheckBox5.Click
        'checkbox Einsteiger
        MBoo_Mandanten_Profil = False
        Mandanten_Profil_auswaehlen()

    End Sub

    Private Sub CheckBox10_Click(sender As Object, e As EventArgs) Handles CbBenutzerAssistentFortgeschrittene.Click
        'checkbox Fortgeschrittene
        MBoo_Mandanten_Profil = True
        Mandanten_Profil_auswaehlen()

    End Sub

    Public Sub Mandanten_Profil_auswaehlen()

        Select Case MBoo_Mandanten_Profil
            Case False
                PanProfi.Visible = False
                PanEinsteiger.Visible = True
                PanEinsteiger.BringToFront()
                ' Switching to beginner mode always restarts the wizard at step 1.
                MInt_AnfaengerMenueNummer = 1
                BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
            Case True
                PanProfi.Visible = True
                PanEinsteiger.Visible = False
                PanProfi.BringToFront()
        End Select
    End Sub

    Private Sub SSCommand3_Click(sender As Object, e As EventArgs)
        ' MInt_BenutzerWahl is set by the radio buttons: 0 starts client creation, 1 moves to the
        ' client list.
        Select Case MInt_BenutzerWahl
            Case 0
                Mandanten_anlegen()
            Case 1
                MInt_AnfaengerMenueNummer = 2
                BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
        End Select
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles btnWeiter.Click
        ' With GBoo_Menues_anzeigen_FIBU set, the wizard continues to the year step. Otherwise the
        ' client is loaded directly, without creating a year.
        If GBoo_Menues_anzeigen_FIBU Then
            MInt_AnfaengerMenueNummer = 3
            BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
        Else
            Mandant_laden(False)
        End If
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs)
        MInt_AnfaengerMenueNummer = 2
        BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles btnHeute.Click
        ' Setting the current year raises ValueChanged, which re-evaluates Open and Create.
        nudJahr.Value = Val(Format(Now, "yyyy"))
    End Sub

    Private Sub Text5b_ValueChanged(sender As Object, e As EventArgs) Handles nudJahr.ValueChanged
        gewaehltes_Jahr()
    End Sub

    Public Sub gewaehltes_Jahr()
        Dim LStr_Mandantname As String
        Dim LStr_Mandantenpfad As String
        Dim LStr_Jahr As String

        Try
            LStr_Mandantname = lblBenutzername.Text
            LStr_Mandantenpfad = lblPfad.Text

            ' Example: a value of 2024 becomes the string "2024" for the folder name.
            LStr_Jahr = Trim(Val(nudJahr.Value))

            If RightS(LStr_Mandantenpfad, 1) = "\" Then
                'nicht übertragen!!!
            Else
                LStr_Mandantenpfad = LStr_Mandantenpfad & "\"
            End If

            If RightS(LStr_Mandantname, 1) = "\" Then
                LStr_Mandantname = LeftS(LStr_Mandantname, Len(LStr_Mandantname) - 1)
            End If

            ' Dir returns the name of the matching entry, or an empty string when there is none.
            ' Example: path "C:\Daten", name "Muster\" and year 2024 probe "C:\Daten\Muster\2024".
            ' A case-insensitive match on "2024" enables Open, anything else enables Create, so
            ' exactly one of the two buttons is enabled afterwards.
            If UCase(Dir(LStr_Mandantenpfad & LStr_Mandantname & "\" & Trim(LStr_Jahr), FileAttribute.Directory)) = UCase(Trim(LStr_Jahr)) Then
                btnOeffnen.Enabled = True
                btnAnlegen.Enabled = False

            Else
                btnOeffnen.Enabled = False
                btnAnlegen.Enabled = True

            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Mandanten_Auswahl:Text5b_ValueChanged", ex, ex.Message, True, True, False)

        End Try
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs)
        'RadioButton anlegen (' Radiobutton 2)
        MInt_BenutzerWahl = 1
    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs)
        'RadioButton Mandant wählen (Radiobutton 1)
        MInt_BenutzerWahl = 0
    End Sub

    Public Sub BenutzerModul_Anzeige(LInt_Nummer As Integer)

        ' All step panels are hidden first so that exactly one step is visible. A number outside 0
        ' to 3 leaves all of them hidden.
        Module_ausblenden()

        Select Case LInt_Nummer

            ' Steps: 0 cancels and closes, 1 shows the start choices, 2 shows the client list and
            ' 3 shows the year selection.
            Case 0  'nicht anzeigen
                mAbbruch = True
                Me.Close()

            Case 1 'Benutzer anzeigen
                PanEinsteigerAssistent.Visible = True
                LblPfeilZurueck.Enabled = True
                LbLAktivitaetenInfo.Text = "Einstiegshilfe"
            Case 2 'Jahr auswählen
                LblPfeilZurueck.Enabled = True
                PanEinsteigerMandantWaehlen.Visible = True
                LbLAktivitaetenInfo.Text = "Benutzer auswählen"
            Case 3
                ' Step 3 refreshes the display for the stored client index, so the path check and
                ' the year buttons reflect the current selection.
                BenutzerAnzeige_Einsteiger(MInt_aendern)
                LblPfeilZurueck.Enabled = True
                PanEinsteigerJahrWaehlen.Visible = True
                LbLAktivitaetenInfo.Text = "Buchungsjahr auswählen"
        End Select
    End Sub
    Public Sub Module_ausblenden()
        PanEinsteigerAssistent.Visible = False
        PanEinsteigerMandantWaehlen.Visible = False
        PanEinsteigerJahrWaehlen.Visible = False
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles btnZurueck.Click
        MInt_AnfaengerMenueNummer = 1
        BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click
        Mandanten_loeschen()

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles btnAnlegen.Click
        Mandant_anlegen()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnOeffnen.Click
        Oeffnen()
    End Sub
    Public Sub Oeffnen()
        Dim LBoo_anlegen_ja As Boolean = False

        Mandant_laden(LBoo_anlegen_ja)
    End Sub

    Private Sub RadioButton1_MouseDown(sender As Object, e As MouseEventArgs)
        ' A double click selects the option and continues at once, as if the continue button had
        ' been pressed.
        If e.Clicks >= 2 Then
            RadioButton1_Click(sender, e)
            SSCommand3_Click(sender, e)
        End If
    End Sub

    Private Sub RadioButton2_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Clicks >= 2 Then
            RadioButton2_Click(sender, e)
            SSCommand3_Click(sender, e)
        End If
    End Sub

    Private Sub CommandLink1_Click(sender As Object, e As EventArgs) Handles PanAnlegenMetro.Click, LblAnlegenText.Click, LblAnlegenTitel.Click, PicAnlegen.Click
        Mandanten_anlegen()

    End Sub

    Private Sub CommandLink2_Click(sender As Object, e As EventArgs) Handles PanFortsetzenMetro.Click, LblFortsetzenText.Click, LblFortsetzenTitel.Click, PicFortsetzen.Click

        MInt_AnfaengerMenueNummer = 2
        BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)

    End Sub

    Private Sub List1b_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Public Overloads Sub BenutzerAnzeige_Einsteiger(LInt_aendern As Integer)
        '*********************************************
        'VERSION:  FIMAN 2.0
        'NAME   :  BenutzerAnzeige(ByVal LInt_aendern As Integer)
        '**********************************************
        'Funktion:
        'Listen füllen, Menüs zusammenfassen und verstecken.
        'Felder füllen und sperren.
        '**********************************************
        Try
            ' A negative index means no client is selected. The detail panel is then hidden,
            ' Weiter is disabled and the hint label is shown instead.
            If LInt_aendern >= 0 Then

                'bessere Darstellung
                If Not MBoo_Menue_aendern2_hinzugefuegt Then
                    btnAendern.Enabled = True
                    MBoo_Menue_aendern2_hinzugefuegt = True

                End If
                If Not MBoo_Menue_loeschen2_hinzugefuegt Then
                    btnLoeschen.Enabled = True
                    MBoo_Menue_loeschen2_hinzugefuegt = True
                End If

                MInt_aendern = LInt_aendern 'lnb Mandanten Liste

                ' The global client number is what Mandant_anlegen later reads, at the INI lookup
                ' and at MInt_Mandant_Nr. It must therefore be set before a year is created.
                GInt_Mandanten_NR = MInt_aendern

                Mandant_List(MInt_aendern)

                Dim LStr_Pfad As String
                LStr_Pfad = Trim(MandantListe(MInt_aendern).MANDANTEN_PFAD)
                Jahr_Exist(LStr_Pfad, MandantListe(MInt_aendern).MANDANTEN_NAME)

                Label22.Text = MandantListe(MInt_aendern).MANDANTEN_NAME

                'begrenzt genug
                nudJahr.Value = 1900
                ' The value is first set to 1900 and then to the current year because assigning
                ' the value the control already holds raises no ValueChanged. The detour makes
                ' sure gewaehltes_Jahr runs again for the newly selected client, even when the
                ' current year was already shown. 1900 must lie within the control's range,
                ' otherwise the Catch below reports the error.
                nudJahr.Value = Val(Format(Now, "yyyy"))

                'enable Button Weiter
                btnWeiter.Enabled = True


                Dim LStr_Mandant As String

                LStr_Mandant = LStr_Pfad & "\" & MandantListe(MInt_aendern).MANDANTEN_NAME

                'Pfad_Test create true oder false
                If Pfad_Test(LStr_Mandant, False) = False Then
                    'aha False

                    PfadInfo3.Visible = True
                    ' The missing-path state overrides the Weiter enabling above, so the wizard
                    ' cannot advance to the year step for a client whose folder does not exist.
                    btnWeiter.Enabled = False
                Else
                    'aha True

                    PfadInfo3.Visible = False
                    btnWeiter.Enabled = True
                End If


                PanEinsteigerBenutzeranzeige.Visible = True
                LblMandantenAuswahlInfo.Visible = False
            Else
                ' As in the profi list, the selection is the clicked slot, so Löschen finds no client there.
                MInt_aendern = LvBenutzer.SelectedIndices(0)
                GInt_Mandanten_NR = MInt_aendern
                PanEinsteigerBenutzeranzeige.Visible = False
                btnWeiter.Enabled = False
                LblMandantenAuswahlInfo.Visible = True

            End If

        Catch ex As System.Exception
            Mandantenauswahl_Fehler_auflisten(ex)
            Fehler.Anzeige("ERROR", "Mandanten_Auswahl:BenutzerAnzeige_Einsteiger", ex, ex.Message, True, True, False)

        End Try
    End Sub
    Public Overloads Sub Mandantenauswahl_Fehler_auflisten(ex As Exception)
        ' The list becomes visible with the first message and keeps accumulating entries.
        LbFehlerliste.Visible = True
        LbFehlerliste.Items.Add(ex.Message)

    End Sub
    Public Overloads Sub Mandantenauswahl_Fehler_auflisten(LStr_Fehler As String)
        LbFehlerliste.Visible = True
        LbFehlerliste.Items.Add(LStr_Fehler)

    End Sub

    Public Overloads Sub BenutzerAnzeige_Einsteiger()
        Dim LInt_aendern As Integer
        Try
            'LvBenutzer Date Time Picker sind G_Runde
            If LvBenutzer.SelectedItems.Count > 0 Then
                LInt_aendern = Get_Tag(LvBenutzer)

                BenutzerAnzeige_Einsteiger(LInt_aendern)

                If LInt_aendern < 0 Then
                    btnWeiter.Enabled = False
                End If
            End If

        Catch ex As System.Exception
            Mandantenauswahl_Fehler_auflisten(ex)
            Fehler.Anzeige("ERROR", "BenutzerAnzeige_Einsteiger", ex, ex.Message, True, True, False)

        End Try
    End Sub

    Private Sub btnServer_Click(sender As Object, e As EventArgs) Handles btnServer.Click

        Try

            'Stringerlegung
            Einstellungen_Datenbanken.SQLDatenbankFormat = MSQLServer.SQLDatenbankFormat
            Einstellungen_Datenbanken.SQLServerDatabaseName = MSQLServer.SQLServerDatabaseName
            Einstellungen_Datenbanken.SQLServerintegrierteSicherheit = MSQLServer.SQLServerintegrierteSicherheit
            Einstellungen_Datenbanken.SQLServerName = MSQLServer.SQLServerName
            Einstellungen_Datenbanken.SQLServerUsername = MSQLServer.SQLServerUsername
            Einstellungen_Datenbanken.SQLServerUserPW = MSQLServer.SQLServerUserPW

            Einstellungen_Datenbanken.Dateiname = MSQLServer.Dateiname
            Einstellungen_Datenbanken.DateiPfad = MSQLServer.DateiPfad
            Einstellungen_Datenbanken.ShowDialog()

            ' Only the OK result copies the dialog's values back. They land in
            ' MSQLServer_aendern, so MSQLServer stays as it was, and any other ButtonEnde discards
            ' the edits.
            If Einstellungen_Datenbanken.ButtonEnde = ButtonKlickArt.Ok Then

                'Stringzusammenfügen
                MSQLServer_aendern.SQLDatenbankFormat = Einstellungen_Datenbanken.SQLDatenbankFormat
                MSQLServer_aendern.SQLServerDatabaseName = Einstellungen_Datenbanken.SQLServerDatabaseName
                MSQLServer_aendern.SQLServerintegrierteSicherheit = Einstellungen_Datenbanken.SQLServerintegrierteSicherheit
                MSQLServer_aendern.SQLServerName = Einstellungen_Datenbanken.SQLServerName
                MSQLServer_aendern.SQLServerUsername = Einstellungen_Datenbanken.SQLServerUsername
                MSQLServer_aendern.Dateiname = Einstellungen_Datenbanken.Dateiname
                MSQLServer_aendern.DateiPfad = Einstellungen_Datenbanken.DateiPfad
                MSQLServer_aendern.SQLServerUserPW = Einstellungen_Datenbanken.SQLServerUserPW

                Mandant_anzeigen(MInt_aendern, MSQLServer_aendern)

            End If

        Catch ex As System.Exception
            Fehler.Anzeige("ERROR", "Mandanten_Auswahl:btnServer_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub btnAendern_Click(sender As Object, e As EventArgs) Handles btnAendern.Click
        Try
            Dim LStr_Mandantenpfad As String

            GMandant.Datenpfad = QualifyPath(QualifyPath(Trim(MandantListe(MInt_aendern).MANDANTEN_PFAD)) & Trim(MandantListe(MInt_aendern).MANDANTEN_NAME))

            ' Key prefix for the client's database settings, e.g. "Mandant-Muster-".
            LStr_Mandantenpfad = "Mandant-" & Trim(MandantListe(MInt_aendern).MANDANTEN_NAME) & "-"
            ' Format 0 only produces a warning. Both save calls below still run.
            Select Case MSQLServer_aendern.SQLDatenbankFormat
                Case 0
                    Info_Zeile("WARNING", "Es wurde kein Datenbank-Format ausgewählt.", "", False)

                Case Else

            End Select

            Parameter_Datenbanken_Format_speichern(MSQLServer_aendern, NotifyIcon1)
            Parameter_Datenbanken_speichern(LStr_Mandantenpfad, MSQLServer_aendern, NotifyIcon1)

        Catch ex As System.Exception
            Mandantenauswahl_Fehler_auflisten(ex)

            Fehler.Anzeige("ERROR", "Mandanten_Auswahl:btnAendern_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub lbBenutzer_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnHilfe_Click(sender As Object, e As EventArgs) Handles btnHilfe.Click
        Onlinehilfe_anzeigen("ONLINE_HILFE_Benutzer_anlegen")
    End Sub

    Private Sub metoDemoKopieren_Click(sender As Object, e As EventArgs) Handles PanDemoKopieren.Click, LblDemoText.Click, LblDemoTitel.Click, PicDemo.Click
        Demo_kopieren()
        Mandanten_auflisten()
    End Sub

    Private Sub tlvBenutzer_DoubleClick(sender As Object, e As EventArgs)

    End Sub
    Private Sub Buchungsjahre_Click()

        If LbBuchungsjahre.SelectedIndex >= 0 Then

            Try
                ' The list text is converted to a number on assignment. A non-numeric entry ends
                ' up in the Catch.
                nudJahr.Value = LbBuchungsjahre.Text

                ' Called explicitly because nudJahr raises no ValueChanged when the clicked year
                ' equals the year already shown, so the Open/Create buttons would keep the
                ' previous client's state.
                gewaehltes_Jahr()

            Catch ex As System.Exception
                Fehler.Anzeige("ERROR", "tlvBuchungsjahre_Click", ex, ex.Message, True, True, False)

            End Try
        End If
    End Sub

    Private Sub Buchungsjahre_DoubleClick()

        Try

            Buchungsjahre_Click()

            gewaehltes_Jahr()

            ' The double-clicked year is opened if it exists and created otherwise.
            If btnOeffnen.Enabled Then
                Oeffnen()
            ElseIf btnAnlegen.Enabled Then
                Mandant_anlegen()
            End If

        Catch ex As System.Exception
            Fehler.Anzeige("ERROR", "Mandanten_Auswahl:Buchungsjahre_DoubleClick", ex, ex.Message, True, True, False)

        End Try
    End Sub

    Private Sub tlvBenutzer_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnProfiAssistent_Click(sender As Object, e As EventArgs) Handles BtnProfiAssistent.Click
        Mandanten_anlegen()

    End Sub

    Private Sub BtnProfiAendern_Click(sender As Object, e As EventArgs) Handles BtnProfiAendern.Click
        befehl8_Click()
    End Sub

    Private Sub BtnProfiLoeschen_Click(sender As Object, e As EventArgs) Handles BtnProfiLoeschen.Click
        Mandanten_loeschen()
    End Sub

    Private Sub BtnProfiDemo_Click(sender As Object, e As EventArgs) Handles BtnProfiDemo.Click
        Demo_kopieren()
        Mandanten_auflisten()
    End Sub

    Private Sub BtnProfiHilfe_Click(sender As Object, e As EventArgs) Handles BtnProfiHilfe.Click
        Onlinehilfe_anzeigen("ONLINE_HILFE_Benutzer_anlegen")
    End Sub

    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Modul_beenden()
    End Sub

    Private Sub LvBenutzer_Click(sender As Object, e As EventArgs) Handles LvBenutzer.Click
        BenutzerAnzeige_Einsteiger()
    End Sub

    Private Sub LvBenutzer_DoubleClick(sender As Object, e As EventArgs) Handles LvBenutzer.DoubleClick

        BenutzerAnzeige_Einsteiger()

        ' Continues only when the selected client passed the path check, because Weiter is
        ' disabled otherwise.
        If btnWeiter.Enabled Then
            Button9_Click(sender, e)
        End If
    End Sub

    Private Sub LblPfeilZurueck_Click(sender As Object, e As EventArgs) Handles LblPfeilZurueck.Click

        Try
            'immer wieder an die erste Stelle nach oben
            MInt_AnfaengerMenueNummer = MInt_AnfaengerMenueNummer - 1
            ' Going back from step 1 reaches 0, and BenutzerModul_Anzeige(0) closes the dialog as
            ' cancelled. The clamp keeps further clicks at 0 instead of producing negative step
            ' numbers.
            If MInt_AnfaengerMenueNummer < 0 Then
                MInt_AnfaengerMenueNummer = 0
            End If

            BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Mandanten_Auswahl:LblPfeilZurueck_Click", ex, ex.Message, True, True, False)

        End Try

    End Sub

    Private Sub tlvBuchungsjahre_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub LbBuchungsjahre_Click(sender As Object, e As EventArgs) Handles LbBuchungsjahre.Click

        Buchungsjahre_Click()

    End Sub

    Private Sub LbBuchungsjahre_DoubleClick(sender As Object, e As EventArgs) Handles LbBuchungsjahre.DoubleClick

        Buchungsjahre_DoubleClick()

    End Sub
End Class
