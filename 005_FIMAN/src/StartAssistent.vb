''' <summary>
''' Start window with two views. The starter pages walk through language, licence, module choice and
''' client selection, and the ribbon view offers the same actions directly.
''' </summary>
Public Class StartAssistent
    Private MCon_MenueButtons As ArrayList
    ''' <summary>
    ''' Number of checked modules, recomputed by ModulTest.
    ''' </summary>
    Private MInt_ModulAnzahl As Int32 = 0
    Private Modul As New List(Of CheckBox)
    Private PictureLogo As New List(Of PictureBox)
    Private picAblehnung As New List(Of PictureBox)
    ''' <summary>
    ''' 0 means create a client, 1 means continue one. It starts at 0.
    ''' </summary>
    Private MInt_BenutzerWahl As Int32
    ''' <summary>
    ''' False selects the starter pages, True the ribbon view.
    ''' </summary>
    Private MBoo_StartAssisten_Profil As Boolean
    ''' <summary>
    ''' Current starter page, 1 to 3. It is 0 until the starter view is first shown.
    ''' </summary>
    Private MInt_AnfaengerMenueNummer As Int32 = 0

#Region "Start_Assistent - Formular"
    '###############################################################################################
    '## Start_Assistent - Formular schließen
    '#
    Private Sub StartAssistent_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both the position and the starter or profi choice are persisted here. The position is
        ' saved again in FormClosed.
        FIMANKoordinaten.Fenster_Koordinaten_speichern("NetProStartAssistent", Me)
        Dim LInt_Ergebnis As Int32
        LInt_Ergebnis = Schreiben("Allgemein", "StartAssistent_Profil", MBoo_StartAssisten_Profil, 0)
    End Sub
    '###############################################################################################
    '## Start_Assistent - Formular aufrufen
    '#
    Private Sub StartAssistent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Fensterposition laden
        Try
            FIMANKoordinaten.Fenster_Koordinaten_laden("NetProStartAssistent", Me, Width, Height)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_StartAssistent", ex, ex.Message, True, True, False)
        End Try

        ' Modul, PictureLogo and picAblehnung are index-aligned: 0 Finanzen, 1 Boerse, 2 Banking,
        ' 3 Anlagen. ModulTest loops 0 To 3 over Modul and PictureLogo, so the lists must be
        ' filled before any Checked change can fire.
        Try
            Modul.Add(ChkFinanzen)
            Modul.Add(ChkBoerse)
            Modul.Add(ChkBanking)
            Modul.Add(ChkAnlagen)

            PictureLogo.Add(PicFinanzen)
            PictureLogo.Add(PicBoerse)
            PictureLogo.Add(PicBanking)
            PictureLogo.Add(PicAnlagen)

            picAblehnung.Add(picAblehnungFibu)

            picAblehnung.Add(picAblehnungBoerse)
            picAblehnung.Add(picAblehnungBanking)
            picAblehnung.Add(picAblehnungAnlagen)

            'Aktualisierung der Menü's
            Menue_Update()
            'Menüs ein-ausblenden lassen
            ModulAnzeige()
            Info_Zeile("INFO", "Der Start-Assistent steht zur Verfügung", "", False)

            'ClickOnce-Installation?
            RbProgrammUpdate.Enabled = ClickOnce_Installation()
            If ClickOnce_Installation() Then
                RbProgrammUpdate.ToolTip = "Prüfen Sie, ob eine aktuelle Version im Internet zur Verfügung steht."
            Else
                RbProgrammUpdate.ToolTip = "Diese Version wurde nicht mit ClickOnce installiert. Daher steht kein Programminternes Update zur Verfügung."
            End If

            ' The profile defaults to False, which opens the starter pages. It is written back on
            ' closing, so the last chosen view is restored.
            MBoo_StartAssisten_Profil = Auslesen("Allgemein", "StartAssistent_Profil", False, 0)

            StartAssistent_Profil_auswaehlen()

            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Startassistent")

            Dim LStr_ProgrammVersion As FIMANProgramm = New FIMANProgramm

            LStr_ProgrammVersion = ProgrammVersion_auslesen()
            If LStr_ProgrammVersion.Version > "24.04.22.2061" Then
                PanUpdate.Visible = True
                Call Agenten_Speak("Programm-Update", "Eine neuere Version steht zum Download zur Verfügung.", True, True, AgentenSpeakIcons.Information)
                Info_Zeile("INFO", "Eine neuere Version steht zum Download zur Verfügung.", "", False)
            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "StartAssistent_Load", ex, ex.Message, True, True, False)
        End Try


    End Sub

    Public Sub FarbenFestlegen()
        Try
            Me.DoubleBuffered = True
            HintergrundAnpassungForm(Me, FormArt.Tablet_)
            SchriftanpassungenAlle(Me, FormArt.Tablet_)
            ButtonAnpassung(BtnWeiterInfo, FormArt.Tablet_, True)
            ButtonAnpassung(BtnZurueckInfo, FormArt.Tablet_, True)
            ButtonAnpassung(BtnWeiter, FormArt.Tablet_, True)
            RibbonAnpassung(Ribbon1, False, False, 200)
            TitelAnpassung(lblTitel, FormArt.Tablet_)

            lblTitel.ForeColor = Tablet_ForeColor_Titel(FormArt.Tablet_)
            lblTitel.Font = Tablet_Font_Titel()

            ' The tiles keep their own colours in every scheme, so their titles are white as the
            ' tiles' texts are; the scheme's label colour is too faint on them.
            LblStartTitel.ForeColor = Color.White
            LblLizenzTitel.ForeColor = Color.White
            LblUpdateTitel.ForeColor = Color.White
            LblSpracheTitel.ForeColor = Color.White

            Label12.ForeColor = Tablet_ForeColor_Beschriftung()
            Label11.ForeColor = Tablet_ForeColor_Beschriftung()

            Label18.ForeColor = Tablet_ForeColor_Beschriftung()
            RadioButton1.ForeColor = Tablet_ForeColor_Beschriftung()
            RadioButton2.ForeColor = Tablet_ForeColor_Beschriftung()
            Label15.ForeColor = Tablet_ForeColor_Beschriftung()
            Label16.ForeColor = Tablet_ForeColor_Beschriftung()
            Label10.ForeColor = Tablet_ForeColor_Beschriftung()
            Label21.ForeColor = Tablet_ForeColor_Beschriftung()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "StartAssistent_FarbebFestlegen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' False shows the starter pages from page 1 under the title bar. True hides all starter pages
    ''' and the title and brings the ribbon view to the front.
    ''' </summary>
    Public Sub StartAssistent_Profil_auswaehlen()
        If MBoo_StartAssisten_Profil = False Then
            ModulProfi.Visible = False
            ModulStarter_Titel.Visible = True
            MInt_AnfaengerMenueNummer = 1
            StarterModul_Anzeige(MInt_AnfaengerMenueNummer)
        Else
            Module_ausblenden()
            ModulStarter_Titel.Visible = False
            ModulProfi.Visible = True
            ModulProfi.BringToFront()
        End If
    End Sub

#End Region
#Region "Start_Assistent - Buttons"

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        GInt_Menue_Auswahl_StartAssistent = 1
        Me.Close()
        ' Only when GBoo_Exist is False does the client dialog open. Otherwise the user gets the
        ' notice instead.
        If GBoo_Exist = False Then ' Jahreswechsel möglich
            GInt_Mandanten_Auswahl = 1
            Mandanten(GStr_BuchungsJahr, 0, LvProtokoll)
        Else
            MsgBox("Es existiert bereits eine FIBU !", MsgBoxStyle.Information, "Mitteilung !")
        End If

    End Sub

    Private Sub Mandanden_Anlegen()

        ' Close raises FormClosing, so the window position and profile are saved before Mandanten
        ' starts.
        Me.Close()
        If GBoo_Exist = False Then ' Jahreswechsel möglich
            GInt_Mandanten_Auswahl = 0
            Mandanten(GStr_BuchungsJahr, 0, LvProtokoll)
        Else
            MsgBox("Es existiert bereits eine FIBU !", MsgBoxStyle.Information, "Mitteilung !")
        End If
    End Sub
    Private Sub Command4_Click()

        ' ShowDialog blocks, so GBoo_Modale_Ansicht is True exactly while the opening-balance
        ' wizard is open.
        GBoo_Modale_Ansicht = True
        Call EBK_Assistent_aufrufen.ShowDialog()
        GBoo_Modale_Ansicht = False

    End Sub

    Private Sub Command5_Click()

        ' This window is shown modeless and brought to the front, so this form stays usable behind
        ' it.
        If GBoo_Exist = False Then
            EBK_aus_SBK_Übernahme.Show()
            Vordergrund(EBK_aus_SBK_Übernahme, VordergrundArt.BringToFront)
        Else
            MsgBox("Es existiert bereits eine FIBU !", MsgBoxStyle.Information, "Mitteilung !")
        End If
    End Sub



    Private Sub SSCommand2_Click()
        Chat_Eingabe("registrierung")
    End Sub

    Private Sub Aktivierung()
        Chat_Eingabe("lizenz")
    End Sub


    Private Sub Command3_Click()
        Label4.Text = "Wählen Sie einen Mandanten aus und klicken " & _
            "dabei ein bestehendes Buchungsjahr an. An diesem " & _
            "Buchungsjahr können Sie anschließend weiterarbeiten."
    End Sub

    Private Sub DB_Tools()
        Call Datenbank_Tools_aufrufen()
    End Sub

    ''' <summary>
    ''' The form is hidden, not closed, while Mandanten runs. If that returns False the form closes,
    ''' otherwise, as after the notice that a FIBU exists, it is shown again. GInt_Mandanten_Auswahl
    ''' is 1 on this continue path and 0 on the create path.
    ''' </summary>
    Private Sub Command2_Click()

        GInt_Menue_Auswahl_StartAssistent = 1
        Me.Hide()
        If GBoo_Exist = False Then ' Jahreswechsel möglich
            GInt_Mandanten_Auswahl = 1
            If Mandanten(GStr_BuchungsJahr, 0, LvProtokoll) = False Then
                Me.Close()
            Else
                Me.Show()
            End If
        Else
            MsgBox("Es existiert bereits eine FIBU !", MsgBoxStyle.Information, "Mitteilung !")
            Me.Show()
        End If
    End Sub

    Private Sub TaskItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_BenutzerWahl = 0
        Call Mandanden_Anlegen()
    End Sub

    Private Sub TaskItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_BenutzerWahl = 1
        Call Command2_Click()
    End Sub

    Private Sub TaskItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Command4_Click()
    End Sub

    Private Sub TaskItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Command5_Click()
    End Sub

    Private Sub TaskItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SSCommand2_Click()
    End Sub

    Private Sub TaskItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Chat_Eingabe("shareWare")
    End Sub

    Private Sub TaskItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call KI.Chat_Eingabe("lizenz")
    End Sub

    Private Sub TaskItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_WieBeginneIch")
    End Sub

    Private Sub TaskItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call DB_Tools()
    End Sub

    Private Sub TaskItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same as Modulauswahl: TopMost to appear above this TopMost form, then the module boxes
        ' are refreshed.
        Einleitung.TopMost = True
        Einleitung.ShowDialog()
        ModulAnzeige()
    End Sub

    Public Sub ModulAnzeige()
        ' Without a licence both boxes for the module are disabled and its menus are forced off in
        ' the global. The boxes' Checked state is left as it is.
        If Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True Then
            CheckBox3.Enabled = True
            ChkFinanzen.Enabled = True
            ' Assigning Checked here fires CheckBox3_CheckedChanged. That writes the global back,
            ' mirrors it to ChkFinanzen and saves the menu options, so loading the form also
            ' persists the settings.
            CheckBox3.Checked = GBoo_Menues_anzeigen_FIBU
            ChkFinanzen.Checked = GBoo_Menues_anzeigen_FIBU
        Else
            CheckBox3.Enabled = False
            ChkFinanzen.Enabled = False
            GBoo_Menues_anzeigen_FIBU = False
        End If

        If Lizenz_Modul.GBoo_Lizenz_Börse = True Then
            CheckBox2.Enabled = True
            ChkBoerse.Enabled = True
            CheckBox2.Checked = GBoo_Menues_anzeigen_AKTIEN
            ChkBoerse.Checked = GBoo_Menues_anzeigen_AKTIEN
        Else
            CheckBox2.Enabled = False
            ChkBoerse.Enabled = False
            GBoo_Menues_anzeigen_AKTIEN = False
        End If
        If Lizenz_Modul.GBoo_Lizenz_Banking = True Then
            CheckBox1.Enabled = True
            ChkBanking.Enabled = True
            CheckBox1.Checked = GBoo_Menues_anzeigen_HBCI
            ChkBanking.Checked = GBoo_Menues_anzeigen_HBCI
        Else
            CheckBox1.Enabled = False
            ChkBanking.Enabled = False
            GBoo_Menues_anzeigen_HBCI = False
        End If

        If Lizenz_Modul.GBoo_Lizenz_Anlagen = True Then
            CheckBox4.Enabled = True
            ChkAnlagen.Enabled = True
            CheckBox4.Checked = GBoo_Menues_anzeigen_Anlagen
            ChkAnlagen.Checked = GBoo_Menues_anzeigen_Anlagen
        Else
            CheckBox4.Enabled = False
            ChkAnlagen.Enabled = False
            GBoo_Menues_anzeigen_Anlagen = False
        End If

        ' These texts replace the tooltips loaded from resources for CheckBox1..4.
        ToolTip1.SetToolTip(CheckBox1, "Sie erkennen durch dieses Symbol, das Modul Online-Banking ist aktiviert.")

        ToolTip1.SetToolTip(CheckBox2, "Sie erkennen durch dieses Symbol, das Modul Börsenverwaltung ist aktiviert.")

        ToolTip1.SetToolTip(CheckBox3, "Sie erkennen durch dieses Symbol, das Modul Finanzverwaltung ist aktiviert.")

        ToolTip1.SetToolTip(CheckBox4, "Sie erkennen durch dieses Symbol, das Modul Anlagenverwaltung ist aktiviert.")

        Modul_Anzeige()

    End Sub

    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click

        ChkBanking.Checked = CheckBox1.Checked
        GBoo_Menues_anzeigen_HBCI = CheckBox1.Checked

        Modul_Anzeige()
        Call Menue_Anzeige_Option_Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1)

    End Sub

    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        ChkBoerse.Checked = CheckBox2.Checked
        GBoo_Menues_anzeigen_AKTIEN = CheckBox2.Checked
        Modul_Anzeige()
        Call Menue_Anzeige_Option_Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1)

    End Sub

    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        ChkFinanzen.Checked = CheckBox3.Checked
        GBoo_Menues_anzeigen_FIBU = CheckBox3.Checked
        Modul_Anzeige()
        Call Menue_Anzeige_Option_Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1)

    End Sub

    Private Sub CheckBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        ChkAnlagen.Checked = CheckBox4.Checked
        GBoo_Menues_anzeigen_Anlagen = CheckBox4.Checked
        Modul_Anzeige()
        Call Menue_Anzeige_Option_Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1)

    End Sub

    Private Sub TaskItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Chat_Eingabe("einstellungen")
    End Sub

    Private Sub TaskItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ClickOnce_Installation() Then
            Call Chat_Eingabe("update")
        Else
            Call Agenten_Speak("Installationsmethode", "Diese Version wurde nicht mit ClickOnce installiert. Bitte schauen Sie auf der Internet-Seite nach Updates.", True, True, AgentenSpeakIcons.Keine)
        End If
    End Sub

    Public Sub Module_ausblenden()
        ModulStarter1.Visible = False
        ModulStarter2.Visible = False
        ModulStarter3.Visible = False
    End Sub

    ''' <summary>
    ''' Valid pages are 1 to 3. Any other number leaves every page hidden and the activity label
    ''' unchanged. The back arrow is disabled only on page 1.
    ''' </summary>
    Public Sub StarterModul_Anzeige(ByVal LInt_Nummer As Int32)

        Module_ausblenden()
        Select Case LInt_Nummer
            Case 1
                LblPfeilZurueck.Enabled = False
                ModulStarter1.Visible = True
                LblAktivitaetenInfo.Text = "Einstiegshilfe"
            Case 2
                LblPfeilZurueck.Enabled = True
                ModulStarter2.Visible = True
                LblAktivitaetenInfo.Text = "Haupt-Module auswählen"
            Case 3
                LblPfeilZurueck.Enabled = True
                ModulStarter3.Visible = True
                LblAktivitaetenInfo.Text = "Benutzer verwalten"
        End Select

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_AnfaengerMenueNummer = 2
        Call StarterModul_Anzeige(MInt_AnfaengerMenueNummer)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZurueckInfo.Click
        MInt_AnfaengerMenueNummer = 2
        Call StarterModul_Anzeige(MInt_AnfaengerMenueNummer)
    End Sub

    ''' <summary>
    ''' MInt_BenutzerWahl 0 creates a client and 1 continues one. Any other value does nothing.
    ''' </summary>
    Private Sub SSCommand3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeiterInfo.Click
        Select Case MInt_BenutzerWahl

            Case 0
                Call TaskItem1_Click(sender, e)

            Case 1
                Call TaskItem2_Click(sender, e)
        End Select

    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        MInt_BenutzerWahl = 0
        BtnWeiterInfo.Enabled = True
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        MInt_BenutzerWahl = 1
        BtnWeiterInfo.Enabled = True
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MInt_AnfaengerMenueNummer = 1
        StarterModul_Anzeige(MInt_AnfaengerMenueNummer)
    End Sub

    ''' <summary>
    ''' BtnWeiter on the module page goes straight to continuing an existing client with
    ''' MInt_BenutzerWahl = 1, without showing page 3.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeiter.Click
        TaskItem2_Click(sender, e)
    End Sub
#End Region
#Region "Start_Assistent - Meldungen - Links"


    ''' <summary>
    ''' Recounts the checked modules each time rather than adjusting a running total. Example:
    ''' Finanzen and Banking checked gives MInt_ModulAnzahl = 2 and BtnWeiter enabled, while none
    ''' checked disables it. Every call also saves the menu options.
    ''' </summary>
    Public Sub ModulTest()
        Dim LInt_I As Int32

        MInt_ModulAnzahl = 0

        For LInt_I = 0 To 3
            If Modul(LInt_I).Checked = True Then
                MInt_ModulAnzahl = MInt_ModulAnzahl + 1
            End If
            ' The module logo is enabled only where the module's check box is, and that box is
            ' enabled only when the module is licensed.
            PictureLogo(LInt_I).Enabled = Modul(LInt_I).Enabled
        Next LInt_I

        If MInt_ModulAnzahl > 0 Then
            BtnWeiter.Enabled = True
        Else
            BtnWeiter.Enabled = False
        End If

        Modul_Anzeige()
        Call Menue_Anzeige_Option_Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1)
    End Sub

#End Region

    Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFinanzen.CheckedChanged
        ModulTest()
    End Sub

    ''' <summary>
    ''' A click keeps the profi-view box in step. Setting CheckBox3 raises its own CheckedChanged,
    ''' which mirrors back to ChkFinanzen with the same value, so nothing further fires.
    ''' </summary>
    Private Sub CheckBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkFinanzen.Click
        CheckBox3.Checked = ChkFinanzen.Checked
        ModulTest()
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoerse.CheckedChanged
        ModulTest()
    End Sub
    Private Sub CheckBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBoerse.Click
        CheckBox2.Checked = ChkBoerse.Checked
        ModulTest()
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBanking.CheckedChanged
        ModulTest()
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAnlagen.CheckedChanged
        ModulTest()
    End Sub
    Private Sub CheckBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAnlagen.Click
        CheckBox4.Checked = ChkAnlagen.Checked
        ModulTest()
    End Sub

    Private Sub CheckBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        ' Switches to the starter pages. The choice is saved on closing.
        MBoo_StartAssisten_Profil = False
        StartAssistent_Profil_auswaehlen()

    End Sub

    Private Sub CheckBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.Click
        ' Switches to the ribbon view. The choice is saved on closing.
        MBoo_StartAssisten_Profil = True
        StartAssistent_Profil_auswaehlen()

    End Sub

    Private Sub CheckBox9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBanking.Click
        CheckBox1.Checked = ChkBanking.Checked
        ModulTest()
    End Sub

    ''' <summary>
    ''' CheckBox1..4 and the Chk boxes mirror each other (1 Banking, 2 Boerse, 3 Finanzen, 4
    ''' Anlagen). The mutual updates end because WinForms raises CheckedChanged only when the value
    ''' actually changes.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

        Call CheckBox3_Click(sender, e)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Call CheckBox2_Click(sender, e)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Call CheckBox1_Click(sender, e)
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Call CheckBox4_Click(sender, e)
    End Sub
    ''' <summary>
    ''' The language switch runs before InitializeComponent because every text and layout is loaded
    ''' there through ApplyResources. Any culture it sets must already be in effect, or the controls
    ''' come up in the previous language.
    ''' </summary>
    Public Sub New()
        SpracheUmschalten(GInt_Sprache, Hauptmenue_MDIForm.NotifyIcon1)

        Me.InitializeComponent()
        ' FarbenFestlegen touches controls and fonts, so it can only run after InitializeComponent
        ' has created them.
        FarbenFestlegen()
        Select Case GInt_Sprache
            Case 1
                ' Only 1 and 0 change the flag. Any other language value keeps the image set by
                ' the designer.
                PicSprache.Image = My.Resources.Resources.i_Deutschland
            Case 0
                PicSprache.Image = My.Resources.Resources.i_England
        End Select
    End Sub

    Private Sub TaskItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Startassistent")
    End Sub

    Private Sub TaskItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Sprache_einstellen()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Sprache_einstellen()
    End Sub

    Public Sub Sprache_einstellen()
        Chat_Eingabe("einstellungen")
    End Sub

    ''' <summary>
    ''' In the profi view each module picture shows only while its box is checked. In the starter
    ''' view the module photo and its refusal picture are never visible together.
    ''' </summary>
    Public Sub Modul_Anzeige()
        If CheckBox1.Checked = True Then
            Label8.Visible = True
        Else
            Label8.Visible = False

        End If

        If CheckBox2.Checked = True Then
            Label6.Visible = True
        Else
            Label6.Visible = False

        End If

        If CheckBox3.Checked = True Then
            Label3.Visible = True
        Else
            Label3.Visible = False

        End If


        If CheckBox4.Checked = True Then
            Label7.Visible = True
        Else
            Label7.Visible = False

        End If

        If ChkFinanzen.Checked = True Then
            PicFinanzen.Visible = True
            picAblehnungFibu.Visible = False
        Else
            PicFinanzen.Visible = False
            picAblehnungFibu.Visible = True
        End If

        If ChkBoerse.Checked = True Then
            PicBoerse.Visible = True
            picAblehnungBoerse.Visible = False
        Else
            PicBoerse.Visible = False
            picAblehnungBoerse.Visible = True
        End If

        If ChkBanking.Checked = True Then
            PicBanking.Visible = True
            picAblehnungBanking.Visible = False
        Else
            PicBanking.Visible = False
            picAblehnungBanking.Visible = True
        End If

        If ChkAnlagen.Checked = True Then
            PicAnlagen.Visible = True
            picAblehnungAnlagen.Visible = False
        Else
            PicAnlagen.Visible = False
            picAblehnungAnlagen.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A double click selects the option and proceeds at once. The Click handler runs first so
    ''' MInt_BenutzerWahl is set before the dispatch.
    ''' </summary>
    Private Sub RadioButton1_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles RadioButton1.MouseDown
        If e.Clicks >= 2 Then
            Call RadioButton1_Click(sender, e)
            Call SSCommand3_Click(sender, e)
        End If


    End Sub

    Private Sub RadioButton2_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles RadioButton2.MouseDown
        If e.Clicks >= 2 Then
            Call RadioButton2_Click(sender, e)
            Call SSCommand3_Click(sender, e)
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Chat_Eingabe("lizenz")
    End Sub


    Private Sub btnLizenz_Click(sender As Object, e As EventArgs) Handles PanLizenz.Click, LblLizenzTitel.Click, LblLizenzText.Click, PicLizenz.Click
        Call Chat_Eingabe("lizenz")
    End Sub

    Private Sub btnSprache_Click(sender As Object, e As EventArgs)
        Call Sprache_einstellen()
    End Sub


    Private Sub btnWeiter_Click(sender As Object, e As EventArgs) Handles PanStart.Click, LblStartTitel.Click, LblStartText.Click, PicStart.Click
        MInt_AnfaengerMenueNummer = 2
        Call StarterModul_Anzeige(MInt_AnfaengerMenueNummer)

    End Sub
    ''' <summary>
    ''' Clicking either the module photo or the refusal picture toggles the module. Setting Checked
    ''' already runs ModulTest through CheckedChanged, and the explicit call repeats it. ModulTest
    ''' recounts from scratch, so both runs give the same state.
    ''' </summary>
    Private Sub btnModulFibu_Click(sender As Object, e As EventArgs) Handles PicFinanzen.Click, picAblehnungFibu.Click
        If ChkFinanzen.Checked = True Then
            ChkFinanzen.Checked = False
        Else
            ChkFinanzen.Checked = True
        End If
        CheckBox3.Checked = ChkFinanzen.Checked
        ModulTest()
    End Sub
    Private Sub btnModulBoerse_Click(sender As Object, e As EventArgs) Handles PicBoerse.Click, picAblehnungBoerse.Click
        If ChkBoerse.Checked = True Then
            ChkBoerse.Checked = False
        Else
            ChkBoerse.Checked = True
        End If
        CheckBox2.Checked = ChkBoerse.Checked
        ModulTest()
    End Sub
    Private Sub btnModulBanking_Click(sender As Object, e As EventArgs) Handles PicBanking.Click, picAblehnungBanking.Click
        If ChkBanking.Checked = True Then
            ChkBanking.Checked = False
        Else
            ChkBanking.Checked = True
        End If
        CheckBox1.Checked = ChkBanking.Checked
        ModulTest()
    End Sub
    Private Sub btnModulAnlagen_Click(sender As Object, e As EventArgs) Handles PicAnlagen.Click, picAblehnungAnlagen.Click
        If ChkAnlagen.Checked = True Then
            ChkAnlagen.Checked = False
        Else
            ChkAnlagen.Checked = True
        End If

        CheckBox4.Checked = ChkAnlagen.Checked
        ModulTest()
    End Sub

    Private Sub RbDatenbankTools_Click(sender As Object, e As EventArgs) Handles RbDatenbankTools.Click
        Call DB_Tools()
    End Sub

    Private Sub RbFarben_Click(sender As Object, e As EventArgs) Handles RbFarben.Click
        Call Chat_Eingabe("einstellungen")
    End Sub

    Private Sub RbHilfe_Click(sender As Object, e As EventArgs) Handles RbHilfe.Click
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Startassistent")
    End Sub

    Private Sub RbWieBeginneIch_Click(sender As Object, e As EventArgs) Handles RbWieBeginneIch.Click
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_WieBeginneIch")
    End Sub

    Private Sub RbAktivieren_Click(sender As Object, e As EventArgs) Handles RbAktivieren.Click
        Call Chat_Eingabe("lizenz")
    End Sub

    Private Sub RbRegistrierung_Click(sender As Object, e As EventArgs) Handles RbRegistrierung.Click
        Call SSCommand2_Click()

    End Sub

    Private Sub RbSprache_Click(sender As Object, e As EventArgs) Handles RbSprache.Click, PanSprache.Click, LblSpracheText.Click, LblSpracheTitel.Click, PicSprache.Click
        Call Sprache_einstellen()
    End Sub

    Private Sub RbProgrammUpdate_Click(sender As Object, e As EventArgs) Handles RbProgrammUpdate.Click
        Call ProgrammUpdate()
    End Sub


    ''' <summary>
    ''' Without ClickOnce no in-program update is possible, so the user is pointed to the website
    ''' instead.
    ''' </summary>
    Public Sub ProgrammUpdate()
        If ClickOnce_Installation() Then
            Call Chat_Eingabe("update")
        Else
            Call Agenten_Speak("Installationsmethode", "Diese Version wurde nicht mit ClickOnce installiert. Bitte schauen Sie auf der Internet-Seite nach Updates.", True, True, AgentenSpeakIcons.Keine)
        End If

    End Sub

    Private Sub RbModulauswahl_Click(sender As Object, e As EventArgs) Handles RbModulauswahl.Click
        Call Modulauswahl()

    End Sub

    Public Sub Modulauswahl()
        ' This form is TopMost, so the dialog is made TopMost too, or it could open behind it.
        ' ModulAnzeige afterwards re-reads the module globals the dialog may have changed.
        Einleitung.TopMost = True
        Einleitung.ShowDialog()
        ModulAnzeige()
    End Sub

    Private Sub RbEBKausSBK_Click(sender As Object, e As EventArgs) Handles RbEBKausSBK.Click
        Command5_Click()
    End Sub

    Private Sub RbAssistentEBKAufrufen_Click(sender As Object, e As EventArgs) Handles RbAssistentEBKAufrufen.Click
        Command4_Click()
    End Sub

    Private Sub RbBenutzerFortsetzen_Click(sender As Object, e As EventArgs) Handles RbBenutzerFortsetzen.Click
        MInt_BenutzerWahl = 1
        Command2_Click()
    End Sub

    Private Sub RbBenutzerAnlegen_Click(sender As Object, e As EventArgs) Handles RbBenutzerAnlegen.Click
        MInt_BenutzerWahl = 0
        Mandanden_Anlegen()
    End Sub

    Private Sub BtnUpdate_Click(sender As Object, e As EventArgs) Handles PanUpdate.Click, LblUpdateText.Click, LblUpdateTitel.Click, PicUpdate.Click
        Call Chat_Eingabe("update")
    End Sub

    Private Sub StartAssistent_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        FIMANKoordinaten.Fenster_Koordinaten_speichern("NetProStartAssistent", Me)


    End Sub

    Private Sub BtnUpdate(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Steps back one page but never below 1. Example: 3 gives 2, and 1 stays 1.
    ''' </summary>
    Private Sub BtnPfeilZurueck_Click(sender As Object, e As EventArgs) Handles LblPfeilZurueck.Click
        MInt_AnfaengerMenueNummer = MInt_AnfaengerMenueNummer - 1
        If MInt_AnfaengerMenueNummer < 1 Then
            MInt_AnfaengerMenueNummer = 1
        End If

        Call StarterModul_Anzeige(MInt_AnfaengerMenueNummer)
    End Sub
End Class
