''' <summary>
''' Lets the user manage the program's user accounts: add users, delete them, reset passwords, set
''' per-user access rights for each program area, and switch the password prompt at start on or off.
''' All edits go straight into the shared Zugriffe_Modul.T_Code array, GInt_User_Anzahl and
''' GBoo_KennwortAbfrage. Cancel restores them from a snapshot taken on Load, and Save persists them
''' through Zugriffe_Modul.Code_Save. Users live in T_Code from index 1 up to GInt_User_Anzahl, so
''' list index i corresponds to T_Code(i + 1). Three panels (start, new user, rights) share the
''' form, and only one is shown at a time.
''' </summary>
Public Class Zugriffsberechtigungen_festlegen2

    '******************************************************************
    'Programmname:          Zugriffsberechtigungen_festlegen2
    'Funktion:              Programm dient dem Berechtigungen festlegen für verschiedene Programmteile
    '*******************************************************************

    Dim MInt_aendern As Integer

    ''' <summary>
    ''' Holds the same 1-based T_Code index as MInt_aendern. Both are set together on each list
    ''' click, so either one addresses the selected user.
    ''' </summary>
    Dim MInt_NutzungsRecht As Integer

    'Stand beim Öffnen, den Abbrechen wiederherstellt
    Dim MArr_Code_alt() As Zugriffe_Modul.T_Code_Rechte
    ''' <summary>
    ''' This snapshot and the one below let Cancel undo added or deleted users and a changed
    ''' password-prompt setting, not only rights edits.
    ''' </summary>
    Dim MInt_User_Anzahl_alt As Integer
    Dim MBoo_KennwortAbfrage_alt As Boolean

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbbrechen.Click

        ' Copies MArr_Code_alt.Length entries back into T_Code starting at index 0, so T_Code must
        ' be at least as long as the snapshot. Resetting the count on the next line hides any
        ' users added since Load, because every loop here is bounded by GInt_User_Anzahl.
        Array.Copy(MArr_Code_alt, Zugriffe_Modul.T_Code, MArr_Code_alt.Length)
        Zugriffe_Modul.GInt_User_Anzahl = MInt_User_Anzahl_alt
        Zugriffe_Modul.GBoo_KennwortAbfrage = MBoo_KennwortAbfrage_alt

        Me.Close()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSichern.Click

        ' Saving goes through the same routine as the menu entry, so both paths persist the data
        ' in the same order.
        Menue_Beenden_Click()

    End Sub
    Private Sub Menue_Beenden_Click()

        ' Writes the in-memory T_Code state. Until this runs, all changes made in the form exist
        ' only in the shared module variables.
        Call Zugriffe_Modul.Code_Save()
        Call FIBU_Modul.BuchungsJahr_speichernDB(FIMANParameter.GStr_BuchungsJahr, True, FIMANDatenbank.GSQLServer)

        ' Runs after both saves and before the form closes, so the refreshed menu is built from
        ' the state that was just stored.
        Call FIBU_Global.Menue_Update()


        Me.Close()

    End Sub


    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbBenutzer.Click

        ' Converts the zero-based list position to the one-based T_Code index. For example, the
        ' second list entry (SelectedIndex 1) addresses T_Code(2).
        MInt_aendern = LbBenutzer.SelectedIndex + 1
        MInt_NutzungsRecht = LbBenutzer.SelectedIndex + 1

        Dim MStr_username As String
        MStr_username = LbBenutzer.Text

        ' Loads the selected user's flags into the checkboxes before the rights panel can be
        ' opened, so that panel always shows the current user's stored rights.
        Call Rechte_Einstellungen()

        ' Delete, rights and password buttons need a selected user. menue_löschen_Click disables
        ' them again once the list has been rebuilt.
        roCommand1.Enabled = True
        roCommand3.Enabled = True
        roCommand4.Enabled = True

        SSFrame1.Text = "Kennwort für " + MStr_username
        Label9.Text = "Klicken Sie auf 'Kennwort zurücksetzen', um das Kennwort für " + MStr_username + " zu ändern."


    End Sub

    Public Sub FarbenFestlegen()
        '*****************************************************
        'Farben festlegen
        '*****************************************************
        Me.DoubleBuffered = True
        ' The opacity comes from the shared colour settings rather than a fixed value, so this
        ' form matches the rest of the program.
        Me.Opacity = FIMANFarben.Opacity_auslesen()

        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Vollbild)
        Call FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Vollbild)
        Call FIMANFarben.TitelAnpassung(lblTitelHinzufuegen, FormArt.Vollbild)
        Call FIMANFarben.TitelAnpassung(lblTitelBerechtigungenSetzen, FormArt.Vollbild)
        ' Applies the standard list styling without a border to the user list.
        Call FIMANFarben.ListBoxAnpassung(LbBenutzer, True, FormArt.Vollbild, System.Windows.Forms.BorderStyle.None, FormName.Standard)
        ' Each of the seven tab pages takes the same full-screen background colour.
        TabPage1.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Vollbild)
        TabPage2.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Vollbild)
        TabPage3.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Vollbild)
        TabPage4.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Vollbild)
        TabPage5.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Vollbild)
        TabPage6.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Vollbild)
        TabPage7.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Vollbild)
        Call FIMANFarben.ButtonAnpassung(BtnWeiter, FormArt.Vollbild, True)
        Call FIMANFarben.ButtonAnpassung(BtnAbbrechen2, FormArt.Vollbild, True)
        Call FIMANFarben.ButtonAnpassung(roCommand1, FormArt.Vollbild, False)
        Call FIMANFarben.ButtonAnpassung(BtnAbbrechen, FormArt.Vollbild, True)
        Call FIMANFarben.ButtonAnpassung(roCommand2, FormArt.Vollbild, False)
        Call FIMANFarben.ButtonAnpassung(roCommand3, FormArt.Vollbild, False)
        Call FIMANFarben.ButtonAnpassung(roCommand4, FormArt.Vollbild, False)
        Call FIMANFarben.ButtonAnpassung(roCommand7, FormArt.Vollbild, True)
        Call FIMANFarben.ButtonAnpassung(roCommand8, FormArt.Vollbild, True)
        Call FIMANFarben.ButtonAnpassung(BtnSichern, FormArt.Vollbild, True)

        Me.DoubleBuffered = True

    End Sub

    Private Sub Zugriffsberechtigungen_festlegen2_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Starts as True and is never changed, so below it serves only as the True case of the
        ' Select.
        Dim MBoo_TrialStart As Boolean = True

        '********************************************

        HelperModul.OKON()

        '***********************************************************
        'Daten einlesen
        '***********************************************************
        Call FIMANFarben.Schriftanpassung(LbBenutzer, FormName.Standard)
        ' Shows the status info line for this form while it is open.
        Call HelperModul.Info_Zeile("INFO", "Benutzerkonten verwalten", "", False)
        ' Clone returns a new array, so shifting or replacing entries in T_Code later does not
        ' change the snapshot that Cancel copies back.
        MArr_Code_alt = CType(Zugriffe_Modul.T_Code.Clone(), Zugriffe_Modul.T_Code_Rechte())
        MInt_User_Anzahl_alt = Zugriffe_Modul.GInt_User_Anzahl
        MBoo_KennwortAbfrage_alt = Zugriffe_Modul.GBoo_KennwortAbfrage
        Call Texte_Anzeigen_Zugriffsberechtigungen_festlegen()
        ' False checks "no password prompt". True matches MBoo_TrialStart and checks "password
        ' prompt at program start".
        Select Case Zugriffe_Modul.GBoo_KennwortAbfrage
            Case False
                RadioButton2.Checked = True '2 = Keine Kennwortabfrage
            Case MBoo_TrialStart
                RadioButton1.Checked = True   '1 = Kennwortabfrage bei Programmstart
        End Select

        ' Fills the user list only after the captions and radio state are set, so the form shows
        ' the full current state when it opens.
        Call User_Listen()


        '**************************************************
        'Weitere Eingangsbearbeitungen
        '***************************************************

        Call Fenster_deaktivieren()
        Me.panStart.Visible = True
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Zugriffscode")

        HelperModul.OKOFF()

    End Sub
    Sub User_Listen()

        Dim MInt_zaehler As Integer

        LbBenutzer.Items.Clear()
        ' Index 0 of T_Code is not listed. When the count is 0 the loop does not run and the list
        ' stays empty.
        For MInt_zaehler = 1 To Zugriffe_Modul.GInt_User_Anzahl
            LbBenutzer.Items.Add(Zugriffe_Modul.T_Code(MInt_zaehler).BENUTZERNAME)
        Next
        LbBenutzer.Refresh()

    End Sub
    Sub Texte_Anzeigen_Zugriffsberechtigungen_festlegen()


        ' Captions are set in code. Each checkbox caption here must match the T_Code flag that
        ' Rechte_Einstellungen and roCommand7_Click pair with that checkbox.
        Me.Text = "Benutzermanager"

        Label4.Text = "Kennwort"
        SSCheck1.Text = "Buchen"
        SSCheck2.Text = "Saldenliste"
        SSCheck3.Text = "Kontenplan"
        SSCheck4.Text = "Kontoauszug"
        SSCheck5.Text = "Einstellungen"
        SSCheck6.Text = "Drucken"
        SSCheck7.Text = "Grafiken"
        SSCheck8.Text = "Auswertungen"
        SSCheck9.Text = "Code-Vergabe"
        SSCheck10.Text = "Schlußbilanz"
        SSCheck11.Text = "Rechnungen"
        SSCheck12.Text = "Aktienübersicht"
        SSCheck13.Text = "Aktiendepot verwalten"
        SSCheck14.Text = "Aktienkurse verwalten"
        SSCheck15.Text = "Druckformulare verwalten"
        SSCheck17.Text = "Artikelverwaltung"
        SSCheck18.Text = "Terminverwaltung"
        SSCheck21.Text = "Datensicherung"
        SSCheck22.Text = "Stammdaten"
        SSCheck23.Text = "Steuersätze"
        SSCheck24.Text = "Bilanzgliederung"
        SSCheck26.Text = "Export-Daten"
        SSCheck27.Text = "Kassenbuch"
        SSCheck29.Text = "Tabellenkalkulation"
        SSCheck30.Text = "Adressenverwaltung"
        SSCheck31.Text = "Überweisungen"
        ' SSCheck16 is out of numeric order here but maps to IMMOBILIEN in both the read and the
        ' write routine.
        SSCheck16.Text = "Immobilien-Verwaltung"
        SSCheck33.Text = "Projektverwaltung"
        chkFahrzeugverwaltung.Text = "Fahrzeugverwaltung"
        chkLagerverwaltung.Text = "Lagerverwaltung"
        chkEStSteuerErklaerung.Text = "ESt-Steuererklärung"

    End Sub
    Private Sub Rechte_Einstellungen()

        ' Reads every flag of the user at MInt_NutzungsRecht. roCommand7_Click writes the same
        ' flags back through the same checkbox pairs, so any new right must be added in both
        ' places and in the caption list.
        SSCheck1.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).BUCHEN
        SSCheck2.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).SALDEN
        SSCheck3.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).KONTENPLAN
        SSCheck4.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).KONTOAUSZUG
        SSCheck5.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).EINSTELLUNGEN
        SSCheck6.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).DRUCKEN
        SSCheck7.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).GRAFIKEN
        SSCheck8.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).AUSWERTUNGEN
        SSCheck9.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).CODEWORT
        SSCheck10.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).SBK
        SSCheck11.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).RECHNUNGEN
        SSCheck17.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).ARTIKEL
        SSCheck18.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).TERMINE
        chkEStSteuerErklaerung.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).ESTERKLAERUNG
        SSCheck21.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).DATENSICHERUNG
        SSCheck22.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).STAMMDATEN
        SSCheck23.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).STEUERSÄTZE
        SSCheck24.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).BILANZGLIEDERUNG
        SSCheck26.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).EXPORT
        SSCheck27.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).KASSENBUCH
        SSCheck29.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).TABELLE
        SSCheck30.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).ADRESSEN
        SSCheck31.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).ÜBERWEISUNGEN
        SSCheck16.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).IMMOBILIEN
        chkFahrzeugverwaltung.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).FUHRPARK
        chkLagerverwaltung.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).LAGER
        SSCheck33.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).PROJEKTE
        SSCheck14.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).AKTIENKURSE
        SSCheck13.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).AKTIENDEPOT
        SSCheck12.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).AKTIENÜBERSICHT
        SSCheck15.Checked = Zugriffe_Modul.T_Code(MInt_NutzungsRecht).DRUCKFORMULARE

    End Sub

    Private Sub roCommand7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roCommand7.Click

        ' Hides the rights panel, copies every checkbox back into the selected user's entry, then
        ' returns to the start panel. The change stays in memory until Save.
        panBerechtigungen.Visible = False

        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).BUCHEN = SSCheck1.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).SBK = SSCheck10.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).RECHNUNGEN = SSCheck11.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).AKTIENÜBERSICHT = SSCheck12.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).AKTIENDEPOT = SSCheck13.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).AKTIENKURSE = SSCheck14.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).DRUCKFORMULARE = SSCheck15.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).IMMOBILIEN = SSCheck16.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).FUHRPARK = chkFahrzeugverwaltung.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).LAGER = chkLagerverwaltung.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).ARTIKEL = SSCheck17.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).TERMINE = SSCheck18.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).ESTERKLAERUNG = chkEStSteuerErklaerung.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).SALDEN = SSCheck2.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).DATENSICHERUNG = SSCheck21.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).STAMMDATEN = SSCheck22.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).STEUERSÄTZE = SSCheck23.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).BILANZGLIEDERUNG = SSCheck24.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).EXPORT = SSCheck26.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).KASSENBUCH = SSCheck27.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).TABELLE = SSCheck29.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).KONTENPLAN = SSCheck3.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).ADRESSEN = SSCheck30.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).ÜBERWEISUNGEN = SSCheck31.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).PROJEKTE = SSCheck33.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).KONTOAUSZUG = SSCheck4.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).EINSTELLUNGEN = SSCheck5.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).DRUCKEN = SSCheck6.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).GRAFIKEN = SSCheck7.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).AUSWERTUNGEN = SSCheck8.Checked
        Zugriffe_Modul.T_Code(MInt_NutzungsRecht).CODEWORT = SSCheck9.Checked

        panStart.Visible = True

    End Sub

    Private Sub roCommand8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roCommand8.Click

        ' Leaves the rights panel without writing the checkboxes back, so the user's stored flags
        ' stay unchanged.
        Call Fenster_deaktivieren()         'deaktiviert die Formularelemente
        panStart.Visible = True

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbbrechen2.Click

        ' Leaves the new-user panel without adding an entry or changing the user count.
        Call Fenster_deaktivieren()         'deaktiviert die Formularelemente
        panStart.Visible = True


    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles BtnWeiter.Click

        ' The password and its confirmation must match exactly. Otherwise a message appears and
        ' the new-user panel stays open with its input kept.
        If Me.Text4.Text = Me.Text5.Text Then
            panNeuerBenutzer.Visible = False
            ' Increments the count first and then fills the slot at the new count. For example,
            ' with 2 users the new one goes to T_Code(3). This needs T_Code to already have room
            ' for that index.
            GInt_User_Anzahl = GInt_User_Anzahl + 1
            Zugriffe_Modul.T_Code(GInt_User_Anzahl).BENUTZERNAME = Trim(Me.Text6.Text)
            Zugriffe_Modul.T_Code(GInt_User_Anzahl).VOLLSTAENDIGER_NAME = Trim(Me.Text7.Text)
            Zugriffe_Modul.T_Code(GInt_User_Anzahl).BESCHREIBUNG = Trim(Me.Text8.Text)
            ' Names and description are trimmed, but the password is stored exactly as typed.
            Zugriffe_Modul.T_Code(GInt_User_Anzahl).KENNWORT = Text4.Text
            ' Rebuilds the list so the new user appears at the end.
            Call User_Listen()
            panStart.Visible = True
        Else
            Call HelperModul.Agenten_Speak("Kennwort", "Das Kennwort wurde nicht korrekt bestätigt.", True, True, AgentenSpeakIcons.Information)
        End If

    End Sub
    Private Sub roCommand2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roCommand2.Click

        Call Fenster_deaktivieren()         'deaktiviert die Formularelemente

        panNeuerBenutzer.Visible = True
        ' Puts the cursor in the field that becomes BENUTZERNAME.
        Me.Text6.Focus()


    End Sub

    Private Sub roCommand1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roCommand1.Click

        Call menue_löschen_Click()

    End Sub

    Private Sub roCommand3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roCommand3.Click

        Call Fenster_deaktivieren()         'deaktiviert die Formularelemente

        panBerechtigungen.Visible = True

    End Sub

    Sub Fenster_deaktivieren()
        'deaktiviert die Formularelemente
        panStart.Visible = False
        panNeuerBenutzer.Visible = False
        panBerechtigungen.Visible = False
    End Sub

    Private Sub roCommand4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roCommand4.Click

        ' Opens the password dialog modally. The code after ShowDialog runs only once the dialog
        ' is closed.
        ZugriffsKennwort_setzen_Form.TopMost = True
        ZugriffsKennwort_setzen_Form.ShowDialog()
        ' Replaces the selected user's password only when the flag is set. Otherwise the stored
        ' password stays as it was.
        If GBoo_Neues_Kennwort_gesetzt Then
            Zugriffe_Modul.T_Code(MInt_aendern).KENNWORT = GStr_Neues_Kennwort
        End If


    End Sub
    ''' <summary>
    ''' Deletes the selected user by moving every later entry down one slot and then clearing the
    ''' now-duplicate last slot.
    ''' </summary>
    Private Sub menue_löschen_Click()

        Dim MInt_zaehler As Integer

        If Zugriffe_Modul.GInt_User_Anzahl > 0 Then

            ' For example, with 3 users and user 2 selected: T_Code(2) takes T_Code(3), then slot
            ' 3 is cleared and the count drops to 2. If the last user is selected, the loop does
            ' not run.
            For MInt_zaehler = MInt_aendern To Zugriffe_Modul.GInt_User_Anzahl - 1
                Zugriffe_Modul.T_Code(MInt_zaehler) = Zugriffe_Modul.T_Code(MInt_zaehler + 1)
            Next MInt_zaehler

            ' Uses the count before it is decremented, so the cleared slot is the old last one.
            Zugriffe_Modul.User_Loeschen(GInt_User_Anzahl)
            Zugriffe_Modul.GInt_User_Anzahl = Zugriffe_Modul.GInt_User_Anzahl - 1

        End If
        ' With the list rebuilt there is no selection any more, so the buttons that need a
        ' selected user are disabled.
        User_Listen()
        roCommand1.Enabled = False
        roCommand3.Enabled = False
        roCommand4.Enabled = False

    End Sub
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        ' Changes the shared setting at once. Only Save persists it, and Cancel restores the value
        ' captured on Load.
        Zugriffe_Modul.GBoo_KennwortAbfrage = True

    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click

        Zugriffe_Modul.GBoo_KennwortAbfrage = False

    End Sub
    Sub Offline_Hilfe_anzeigen()
        '************************************************
        ' Funktion:     Onlinehilfe anzeigen
        '************************************************
        Call HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Zugriffscode")

    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub
    Private Sub Zugriffsberechtigungen_festlegen2_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

    End Sub
End Class
