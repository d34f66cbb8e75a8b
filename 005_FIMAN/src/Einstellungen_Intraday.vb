Public Class Einstellungen_Intraday

    ''' <summary>
    ''' Each option writes its global as soon as it is clicked, not when OK is pressed.
    ''' </summary>
    Private Sub Option20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbBoerseHeuteManuell.Click
        GInt_Update_Automatik = 0
    End Sub
    Private Sub Option21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbBoerseHeuteAutomatisch.Click
        GInt_Update_Automatik = 1
    End Sub
    Private Sub Option40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbSchlusskurseManuell.Click
        GInt_Schlußkurse_Automatik = 0
        Text6.Enabled = False
    End Sub

    Private Sub Option41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbSchlusskurseAktualisierung.Click
        GInt_Schlußkurse_Automatik = 1
        Text6.Enabled = True
    End Sub
    Private Sub Option50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbQuelleDatenbank.Click
        GInt_Update_Quelle = 0
    End Sub

    Private Sub Option51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbQuelleWKN.Click
        GInt_Update_Quelle = 1
    End Sub
    Private Sub Option52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbQuelleISIN.Click
        GInt_Update_Quelle = 2
    End Sub
    Private Sub Option60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option60.Click
        GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 0
    End Sub

    Private Sub Option61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option61.Click
        GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 1
    End Sub
    Private Sub Option62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option62.Click
        GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 2
    End Sub
    Private Sub Uebernehmen()
        Dim section As String
        Dim localMandant As FIMANMandant
        localMandant = FIMANMandant.GMandant
        ' Example: client name "Privat" gives section "Mandant-Privat-Intraday". An empty name
        ' gives plain "Intraday" and "Fenster".
        If Not FIMANMandant.GStr_Mandant_Name = "" Then
            section = "Mandant-" & FIMANMandant.GStr_Mandant_Name & "-"
        Else
            section = ""
        End If
        Dim sqlserver = FIMANDatenbank.GSQLServer
        'Intraday
        GInt_Boerse_heute_Update_Intervall_Intraday = CInt(Val(txtIntervallIntraday.Text))
        GInt_Boerse_heute_Update_Intervall_AktualisierungNachrichten = CInt(Val(TxtIntervallAktualisierungNachrichten.Text))
        GInt_Boerse_heute_Update_Intervall_AktualisierungKurse = CInt(Val(TxtIntervallAktualisierungKurse.Text))
        GBoo_Boerse_heute_Update_AutoImport = ChkAutomatischerImport.Checked
        GBoo_Boerse_heute_Update_FTP = ChkFtpUpload.Checked
        GInt_Boerse_heute_BoersenzeitName = Helper.Get_Tag(CbBoersenoeffnungszeit)
        GStr_Boerse_heute_BoersenschlussZeit1 = txtBoersenschlussZeit1.Text
        GStr_Boerse_heute_BoersenschlussZeit2 = txtBoersenschlussZeit2.Text
        GInt_Boerse_heute_BoersenschlussDownloadzeit = Helper.Get_Tag(CbBoersenoeffnungszeitenDownloadzeit)
        GStr_Boerse_heute_Update_Pfad = Text5.Text
        GBoo_Kurs_Direkt_Update_heute = Me.ChkAutomatischeAktualisierung.Checked
        ' Every global this dialog owns is assigned above before this call, and the call receives
        ' only the server.
        Parameter_speichern_Intraday(sqlserver)

        Dim nRet As Integer
        nRet = INI.Write(section & "Intraday", "Intraday_Update_Wochentag1", Check_Wochentag1.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Intraday", "Intraday_Update_Wochentag2", Check_Wochentag2.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Intraday", "Intraday_Update_Wochentag3", Check_Wochentag3.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Intraday", "Intraday_Update_Wochentag4", Check_Wochentag4.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Intraday", "Intraday_Update_Wochentag5", Check_Wochentag5.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Intraday", "Intraday_Update_Wochentag6", Check_Wochentag6.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Intraday", "Intraday_Update_Wochentag7", Check_Wochentag7.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Intraday", "Intraday_Stelenexport", chkStelenexport.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Intraday", "Intraday_Stelenpfad", txtStelenPfad.Text, Nothing, localMandant)

        nRet = INI.Write(section & "Fenster", "INTRADAY_DarstellenMiniChart", Check1016.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Fenster", "INTRADAY_DarstellenIndexliste", Check1013.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Fenster", "INTRADAY_DarstellenFavoriten", Check1014.Checked, Nothing, localMandant)
        nRet = INI.Write(section & "Fenster", "INTRADAY_DarstellenNachrichten", Check109.Checked, Nothing, localMandant)

    End Sub
    ''' <summary>
    ''' Cancel only closes the form. Globals already set by the option Click handlers and
    ''' Check9_Click stay changed, and news providers added or deleted were already saved.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Uebernehmen()

        Me.Close()
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Vorlage)
        SchriftanpassungenAlle(Me, FormArt.Vorlage)
        ButtonAnpassung(btnAbbrechen, FormArt.Vorlage, True)
        ButtonAnpassung(btnKursanbieter, FormArt.Vorlage, False)
        ButtonAnpassung(btnOK, FormArt.Vorlage, True)
        ButtonAnpassung(Button2, FormArt.Vorlage, True)
        Label40.ForeColor = Color.Blue
        Label47.ForeColor = Color.Blue
        Label41.ForeColor = Color.Blue
        Label44.ForeColor = Color.Blue
        Label39.ForeColor = Color.Blue
        Label45.ForeColor = Color.Blue
        Label42.ForeColor = Color.Blue
        Label43.ForeColor = Color.Blue
        Label28.ForeColor = Tablet_ForeColor_Hervorheben()
        TabPage1.BackColor = Tablet_Backcolor(FormArt.Vorlage)
        TabPage2.BackColor = Tablet_Backcolor(FormArt.Vorlage)
        TabPage3.BackColor = Tablet_Backcolor(FormArt.Vorlage)
        TabPage4.BackColor = Tablet_Backcolor(FormArt.Vorlage)
        TabPage5.BackColor = Tablet_Backcolor(FormArt.Vorlage)
        TabPage6.BackColor = Tablet_Backcolor(FormArt.Vorlage)

        ListBoxAnpassung(lbNewsanbieter, True, FormArt.Vorlage, BorderStyle.None, FormName.Einstellungen)

        ButtonAnpassung(BtnOeffnungszeiten, FormArt.Standard, True)
    End Sub

    '********************
    ' Procedure Beim Laden
    '********************

    Private Sub Einstellungen_Intraday_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An exception is reported and leaves every control not yet filled at its designer
        ' default.
        Try

            Info_Zeile("INFO", "Einstellungen wurden aufgerufen", "", False)

            Dim lngIndex As Integer
            Dim section As String
            If Not FIMANMandant.GStr_Mandant_Name = "" Then
                section = "Mandant-" & FIMANMandant.GStr_Mandant_Name & "-"
            Else
                section = ""
            End If

            Dim sqlserver = FIMANDatenbank.GSQLServer
            ' Parameters are loaded first so the controls below are filled from current values.
            Parameter_laden_Intraday(Hauptmenue_MDIForm.NotifyIcon1, sqlserver)
            NewsAnbieter_laden()
            NewsAnbieter_auflisten()

            ' Str puts a leading space before non-negative numbers, for example " 15". Val ignores
            ' that space when the value is saved.
            txtIntervallIntraday.Text = Str(GInt_Boerse_heute_Update_Intervall_Intraday)
            TxtIntervallAktualisierungNachrichten.Text = Str(GInt_Boerse_heute_Update_Intervall_AktualisierungNachrichten)
            TxtIntervallAktualisierungKurse.Text = Str(GInt_Boerse_heute_Update_Intervall_AktualisierungKurse)
            txtBoersenschlussZeit1.Text = GStr_Boerse_heute_BoersenschlussZeit1
            txtBoersenschlussZeit2.Text = GStr_Boerse_heute_BoersenschlussZeit2
            BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeitenDownloadzeit, GInt_Boerse_heute_BoersenschlussDownloadzeit)
            BoersenOeffnungszeiten_auflisten(CbBoersenoeffnungszeit, GInt_Boerse_heute_BoersenzeitName)
            Text5.Text = GStr_Boerse_heute_Update_Pfad
            ' A value outside 0 to 2 leaves none of these options checked, because the designer
            ' checks none of them.
            Select Case GInt_Anbieter_Kennung
                Case 0 : Option30.Checked = True
                Case 1 : Option31.Checked = True
                Case 2 : Option32.Checked = True
            End Select
            Select Case GInt_Schlußkurse_Automatik
                Case 0 : RbSchlusskurseManuell.Checked = True
                Case 1 : RbSchlusskurseAktualisierung.Checked = True
            End Select
            ' A value other than 0 or 1 keeps the designer default, which is manual.
            Select Case GInt_Update_Automatik
                Case 0 : RbBoerseHeuteManuell.Checked = True
                Case 1 : RbBoerseHeuteAutomatisch.Checked = True
            End Select
            Select Case GInt_Update_Quelle
                Case 0 : Me.RbQuelleDatenbank.Checked = True
                Case 1 : Me.RbQuelleWKN.Checked = True
                Case 2 : Me.RbQuelleISIN.Checked = True
            End Select
            Select Case GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION
                Case 0 : Option60.Checked = True
                Case 1 : Option61.Checked = True
                Case 2 : Option62.Checked = True
            End Select
            Me.ChkAutomatischeAktualisierung.Checked = GBoo_Kurs_Direkt_Update_heute
            GDat_Kurs_Direkt_Update_letztes_Update_Date = ConvertToDate(Parameter_letztes_Update_Date_laden(sqlserver))

            Dim uhrzeit = Parameter_letztes_Update_Time_laden(sqlserver)
            Dim uhrzeiten = Parameter_letztes_Update_Ende_laden(sqlserver)
            LblLetzteAktualisierungDate.Text = GDat_Kurs_Direkt_Update_letztes_Update_Date.ToShortDateString & " " & GDat_Kurs_Direkt_Update_letztes_Update_Date.ToShortTimeString
            LblLetzteAktualisierungTime.Text = uhrzeit
            LblLetzteAktualisierungEnde.Text = uhrzeiten

            Dim Boersenfeiertage = GetSetting_BoersenFeiertage(FIMANDatenbank.GSQLServer)
            LblBoersenFeiertage.Text = Boersenfeiertage.Text

            ' This runs after the label at 1435 has been filled, so the label shows the loaded
            ' date while the global is then overwritten with Now or Date.MinValue. It also sets
            ' the enabled state of the dependent controls from the loaded checkbox value.
            Me.Check9_Click(sender, e)
            Me.ChkAutomatischerImport.Checked = GBoo_Boerse_heute_Update_AutoImport
            Me.ChkFtpUpload.Checked = GBoo_Boerse_heute_Update_FTP
            ' lngIndex is never assigned, so Check103 and Check1017 both read the same key with
            ' index 0, without the client prefix. Uebernehmen writes neither key.
            Me.Check103.Checked = INI.Read("Fenster", "INTRADAY_uFENSTER_VISIBLE" & Helper.Trim(lngIndex.ToString), True, Nothing, FIMANMandant.GMandant)
            Me.Check1017.Checked = INI.Read("Fenster", "INTRADAY_uFENSTER_VISIBLE" & Helper.Trim(Str(lngIndex)), True, Nothing, FIMANMandant.GMandant)

            ' Defaults leave weekdays 1 and 7 off and 2 to 6 on, the same as the designer
            ' settings.
            Me.Check_Wochentag1.Checked = INI.Read(section & "Intraday", "Intraday_Update_Wochentag1", False, Nothing, FIMANMandant.GMandant)
            Me.Check_Wochentag2.Checked = INI.Read(section & "Intraday", "Intraday_Update_Wochentag2", True, Nothing, FIMANMandant.GMandant)
            Me.Check_Wochentag3.Checked = INI.Read(section & "Intraday", "Intraday_Update_Wochentag3", True, Nothing, FIMANMandant.GMandant)
            Me.Check_Wochentag4.Checked = INI.Read(section & "Intraday", "Intraday_Update_Wochentag4", True, Nothing, FIMANMandant.GMandant)
            Me.Check_Wochentag5.Checked = INI.Read(section & "Intraday", "Intraday_Update_Wochentag5", True, Nothing, FIMANMandant.GMandant)
            Me.Check_Wochentag6.Checked = INI.Read(section & "Intraday", "Intraday_Update_Wochentag6", True, Nothing, FIMANMandant.GMandant)
            Me.Check_Wochentag7.Checked = INI.Read(section & "Intraday", "Intraday_Update_Wochentag7", False, Nothing, FIMANMandant.GMandant)
            Me.chkStelenexport.Checked = INI.Read(section & "Intraday", "Intraday_Stelenexport", False, Nothing, FIMANMandant.GMandant)
            ' This is read under the INI.INI_Mandanten_Namen() prefix but written under section in
            ' Uebernehmen. The path only round-trips if both prefixes are the same string. With no
            ' entry it falls back to the client's Boot_EigeneDateien folder.
            Me.txtStelenPfad.Text = INI.Read(INI.INI_Mandanten_Namen() & "Intraday", "Intraday_Stelenpfad", Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien), Nothing, FIMANMandant.GMandant)

            Me.Check1016.Checked = INI.Read(section & "Fenster", "INTRADAY_DarstellenMiniChart", True, Nothing, FIMANMandant.GMandant)
            Me.Check1013.Checked = INI.Read(section & "Fenster", "INTRADAY_DarstellenIndexliste", True, Nothing, FIMANMandant.GMandant)
            Me.Check1014.Checked = INI.Read(section & "Fenster", "INTRADAY_DarstellenFavoriten", True, Nothing, FIMANMandant.GMandant)
            Me.Check109.Checked = INI.Read(section & "Fenster", "INTRADAY_DarstellenNachrichten", True, Nothing, FIMANMandant.GMandant)
            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Einstellungen_Boerse_heute")
        Catch ex As Exception : Fehler.Anzeige("ERROR", "Einstellungen_Intraday_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Import, FTP upload and download time are only editable while automatic updating is checked.
    ''' Unchecking stamps the last-update date with Now; checking resets it to Date.MinValue.
    ''' </summary>
    Private Sub Check9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAutomatischeAktualisierung.Click
        Select Case ChkAutomatischeAktualisierung.Checked
            Case False
                GDat_Kurs_Direkt_Update_letztes_Update_Date = Now
                Me.CbBoersenoeffnungszeitenDownloadzeit.Enabled = False
                Me.ChkAutomatischerImport.Enabled = False
                Me.ChkFtpUpload.Enabled = False
            Case True
                GDat_Kurs_Direkt_Update_letztes_Update_Date = Date.MinValue
                Me.CbBoersenoeffnungszeitenDownloadzeit.Enabled = True
                Me.ChkAutomatischerImport.Enabled = True
                Me.ChkFtpUpload.Enabled = True

        End Select
    End Sub

    Private Sub Option30_Click(sender As Object, e As EventArgs) Handles Option30.Click
        GInt_Anbieter_Kennung = 0
    End Sub

    Private Sub Option31_Click(sender As Object, e As EventArgs) Handles Option31.Click
        GInt_Anbieter_Kennung = 1
    End Sub

    Private Sub Option32_Click(sender As Object, e As EventArgs) Handles Option32.Click
        GInt_Anbieter_Kennung = 2
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Einstellungen_Boerse_heute")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnKursanbieter.Click
        ' Index 4 is TabPage6, not TabPage5, because the pages are added to TabControl1 in the
        ' order 1, 2, 3, 4, 6, 5.
        Me.TabControl1.SelectedIndex = 4
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Pfadname is taken whatever the dialog returns.
        Einstellungen_Pfadauswahl.ShowDialog()
        Text5.Text = Einstellungen_Pfadauswahl.Pfadname
    End Sub

    Public Sub NewsAnbieter_hinzufuegen()
        ' The maximum is checked before the file is read and again for each provider line.
        If GInt_NewsAnbieter_Anzahl < GCInt_NewsAnbieter_Max Then
            ' An empty result skips loading.
            Dim Newsanbieterfile As String = FileAbfrage("Newsanbieter laden", FIMANMandant.GMandant.Boot_EigeneDateien, "NEA", 0)
            If Newsanbieterfile <> "" Then
                Dim Newsanbieterhandle As Integer = FreeFile()
                Try
                    FileClose(Newsanbieterhandle)
                    FileOpen(Newsanbieterhandle, Newsanbieterfile, OpenMode.Input, OpenAccess.Read)

                    Dim Ueberschrift As String = LineInput(Newsanbieterhandle)
                    ' Only a file whose first line is exactly "NEWSANBIETER_CONFIG" adds entries.
                    ' Any other file adds nothing, but the list is still saved and relisted.
                    If Ueberschrift = "NEWSANBIETER_CONFIG" Then
                        While Not EOF(Newsanbieterhandle)
                            Dim Akt_Zeile As String = LineInput(Newsanbieterhandle)
                            ' The length test stops Substring from throwing on lines shorter than
                            ' the 9-character prefix "Anbieter:". The whole line, prefix included,
                            ' is kept as the name.
                            If Akt_Zeile.Length >= 9 AndAlso Akt_Zeile.Substring(0, 9) = "Anbieter:" AndAlso GInt_NewsAnbieter_Anzahl < GCInt_NewsAnbieter_Max Then
                                ' The count is raised before the write, so the first provider goes
                                ' into slot 1 and slot 0 stays unused.
                                GInt_NewsAnbieter_Anzahl += 1
                                GT_NewsAnbieter(GInt_NewsAnbieter_Anzahl).NAME = Akt_Zeile
                                GT_NewsAnbieter(GInt_NewsAnbieter_Anzahl).DATEINAME = Newsanbieterfile
                            End If
                        End While
                    Else
                        Agenten_Speak("Ladefehler", "Es wurde keine passende Newsanbieter-Datei gefunden.", True, True, AgentenSpeakIcons.Info)
                    End If
                    FileClose(Newsanbieterhandle)
                    NewsAnbieter_speichern()
                    NewsAnbieter_auflisten()
                Catch ex As Exception : Fehler.Anzeige("ERROR", "ScriptRUN", ex, ex.Message, True, True, False)
                    Info_Zeile("ERROR", "Fehler beim laden des Scriptes:" & ex.Message, "", False)
                Finally
                    FileClose(Newsanbieterhandle)
                End Try
            End If
        Else
            Agenten_Speak("Ladefehler", "Das Maximum der Newsanbieter-Liste wurde bereits erreicht.", True, True, AgentenSpeakIcons.Info)
        End If
    End Sub

    Public Sub NewsAnbieter_auflisten()
        lbNewsanbieter.Items.Clear()
        Dim i As Integer
        ' Only slots 1 to the count are listed. Slots above the count are ignored.
        For i = 1 To GInt_NewsAnbieter_Anzahl
            lbNewsanbieter.Items.Add(GT_NewsAnbieter(i).NAME)
        Next
        ' Relisting clears the selection, so delete stays disabled until the list is clicked
        ' again.
        BtnNewsAnbieterLoeschen.Enabled = False
    End Sub

    Public Sub NewsAnbieter_loeschen()
        Dim Brief_wählen, i As Integer
        ' SelectedIndex is 0-based and GT_NewsAnbieter is 1-based. With no selection, -1 becomes 0
        ' and the guard below skips the delete.
        Brief_wählen = lbNewsanbieter.SelectedIndex + 1
        If Brief_wählen >= 1 Then
            If GInt_NewsAnbieter_Anzahl > 0 Then
                ' Entries after the chosen one move down by one slot. Example: with 3 entries and
                ' the second selected, slot 3 is copied into slot 2 and the count drops to 2.
                For i = Brief_wählen To GInt_NewsAnbieter_Anzahl - 1
                    GT_NewsAnbieter(i) = GT_NewsAnbieter(i + 1)
                Next
                GInt_NewsAnbieter_Anzahl = GInt_NewsAnbieter_Anzahl - 1
            End If
            NewsAnbieter_speichern()
            NewsAnbieter_auflisten()
        End If
    End Sub

    Private Sub lbNewsanbieter_Click(sender As Object, e As EventArgs) Handles lbNewsanbieter.Click
        BtnNewsAnbieterLoeschen.Enabled = True
    End Sub

    ''' <summary>
    ''' FarbenFestlegen needs the controls that InitializeComponent creates, so it must run after
    ''' it.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    Private Sub ButtonStandard1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnStelenpfad_Click(sender As Object, e As EventArgs) Handles btnStelenpfad.Click
        Einstellungen_Pfadauswahl.ShowDialog()
        txtStelenPfad.Text = Einstellungen_Pfadauswahl.Pfadname
    End Sub

    Private Sub BtnOeffnungszeiten_Click(sender As Object, e As EventArgs) Handles BtnOeffnungszeiten.Click
        BoersenOeffnungszeiten_aufrufen()

    End Sub

    Private Sub BtnNewsAnbieterHinzufuegen_Click(sender As Object, e As EventArgs) Handles BtnNewsAnbieterHinzufuegen.Click
        NewsAnbieter_hinzufuegen()
    End Sub

    Private Sub BtnNewsAnbieterLoeschen_Click(sender As Object, e As EventArgs) Handles BtnNewsAnbieterLoeschen.Click
        NewsAnbieter_loeschen()
    End Sub
End Class
