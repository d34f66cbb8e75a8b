Public Class Stammdaten_Verwaltung
    ''' <summary>
    ''' FarbenFestlegen runs after InitializeComponent, so its colours replace the ones set in the
    ''' designer.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub
    ''' <summary>
    ''' The same TabPage instance goes to TabSteuerung on load and to TabSteuerungRemove on closing,
    ''' so the tab that gets registered is the one that gets removed.
    ''' </summary>
    Private tp As New TabPage(My.Resources.SpracheRessource.strStammdaten)
    Private pForm As Hauptmenue_MDIForm
    Private MBoo_AutoSave As Boolean
    Private MInt_aendern As Integer
    Private MInt_Anzeige As Integer
    ''' <summary>
    ''' Runs on every activation, so the main menu's mode and title are restored whenever the user
    ''' switches back to this form.
    ''' </summary>
    Private Sub Stammdaten_Verwaltung_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Stammdaten_Verwaltung_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strStammdaten, Modul.Stammdaten, True, pForm, tp)
    End Sub
    Public Sub Stammdaten_Verwaltung_SetMode()
        Dim NewMode As New FIMANAnsicht
        NewMode.Titel = My.Resources.SpracheRessource.strStammdaten
        NewMode.TabStart = True
        NewMode.GroupModul = True
        NewMode.GroupAktionen = False
        NewMode.TextExit = My.Resources.SpracheRessource.strModulBeenden
        NewMode.GroupAktion1 = False
        NewMode.GroupAktion2 = False
        NewMode.GroupAktion3 = False
        NewMode.GroupAktionen = False
        NewMode.Assistent = True
        Hauptmenue_MDIForm.SetMode(NewMode)
    End Sub

    ''' <summary>
    ''' Runs on every close path, not only after saving.
    ''' </summary>
    Private Sub Stammdaten_Verwaltung_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        HintergrundAnpassungForm(Me, FormArt.Modul)
        SchriftanpassungenAlle(Me, FormArt.Modul)
        TabPage1.BackColor = Tablet_Backcolor(FormArt.Modul)
        TabPage2.BackColor = Tablet_Backcolor(FormArt.Modul)
        TabPage3.BackColor = Tablet_Backcolor(FormArt.Modul)
        TabPage4.BackColor = Tablet_Backcolor(FormArt.Modul)
        TabPage5.BackColor = Tablet_Backcolor(FormArt.Modul)
        TabPage6.BackColor = Tablet_Backcolor(FormArt.Modul)
    End Sub

    Private Sub Stammdaten_Verwaltung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' pForm is set here, and Activated and FormClosing both pass it on. Load runs before the
        ' first Activated, so they get this value.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        OKON()
        Info_Zeile("INFO", "Stammdaten wurden aufgerufen", "", False)

        lblWaehrung.Text = GStr_Währung_Name(Waehrung_Nr)
        Bezeichnung16.Text = GStr_BuchungsJahr

        ' Stored values are trimmed for display, but Modul_beenden writes the box text back as it
        ' stands, including any spaces the user typed.
        Text1.Text = Trim(T_STAMMDATEN.name1)
        Text2.Text = Trim(T_STAMMDATEN.NAME2)
        Text3.Text = Trim(T_STAMMDATEN.STRAßE)
        Text4.Text = Trim(T_STAMMDATEN.POSTFACH)
        Text5.Text = Trim(T_STAMMDATEN.PLZ)
        Text6.Text = Trim(T_STAMMDATEN.Ort)
        Text7.Text = Trim(T_STAMMDATEN.FINANZAMT)
        Text8.Text = Trim(T_STAMMDATEN.steuernr)
        Text9.Text = Trim(T_STAMMDATEN.TELEFON)
        Text10.Text = Trim(T_STAMMDATEN.TELEFAX)
        Text14.Text = Trim(T_STAMMDATEN.BANK_NAME)

        Text15.Text = Trim(T_STAMMDATEN.BANK_BLZ)
        Text16.Text = Trim(T_STAMMDATEN.BANK_KONTO)
        txtIBAN.Text = Trim(T_STAMMDATEN.BANK_IBAN)
        txtBIC.Text = Trim(T_STAMMDATEN.BANK_BIC)

        Text22.Text = Trim(T_STAMMDATEN.GESCHÄFTSFÜHRER)
        Text23.Text = Trim(T_STAMMDATEN.HGB_EINTRAG)
        Dim Str As Double = 0
        Label36.Text = Zahlformat(Str, ZAHLFORMAT_ART.Code_von_Datenbank, False, True, 2)

        Text25.Text = Trim(T_STAMMDATEN.GRÜNDUNG)
        Text30.Text = Trim(T_STAMMDATEN.BUCHFÜHRUNG)
        Text31.Text = Trim(T_STAMMDATEN.WIRTSCHAFTSJAHR)
        Text28.Text = Trim(T_STAMMDATEN.E_MAIL)
        Text29.Text = Trim(T_STAMMDATEN.HOMEPAGE)
        Text32.Text = Trim(T_STAMMDATEN.GEGENSTAND)
        Text33.Text = Trim(T_STAMMDATEN.IDENTIFIKATIONSNUMMER)
        MBoo_AutoSave = True
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Stammdaten")
        OKOFF()
    End Sub


    Public Sub Hilfe_Assistent()
        Dim Formular_Assistent_Aufgaben As AssistentAllgemein = New AssistentAllgemein
        Formular_Assistent_Aufgaben.ModulName = "Assistent für 'Stammdaten'"
        Formular_Assistent_Aufgaben.ModulVerwendung = "'Stammdaten' verwenden"
        Formular_Assistent_Aufgaben.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Stammdaten'"
        Formular_Assistent_Aufgaben.Info = "In den Stammdaten legen Sie Ihre Adresse, Bankverbindung, etc. fest. Diese Einstellungen werden für Ausdrucke, etc. verwendet."
        Formular_Assistent_Aufgaben.OfflineHilfe = "OFFLINE_HILFE_Stammdaten"
        Formular_Assistent_Aufgaben.Show()
        Vordergrund(Formular_Assistent_Aufgaben, VordergrundArt.BringToFront)
    End Sub

    ''' <summary>
    ''' The exit button goes through the same save-and-close path as a direct call.
    ''' </summary>
    Public Sub Modul_beenden(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image2.Click
        Modul_beenden()
    End Sub
    ''' <summary>
    ''' Copies every box back into T_STAMMDATEN before saving, so the save sees the edited values.
    ''' Close comes last and runs FormClosing, which removes the tab. Saving happens only here, so a
    ''' form closed by any other path keeps the stored values unchanged.
    ''' </summary>
    Public Sub Modul_beenden()
        T_STAMMDATEN.name1 = Text1.Text
        T_STAMMDATEN.NAME2 = Text2.Text
        T_STAMMDATEN.STRAßE = Text3.Text
        T_STAMMDATEN.POSTFACH = Text4.Text
        T_STAMMDATEN.PLZ = Text5.Text
        T_STAMMDATEN.Ort = Text6.Text
        T_STAMMDATEN.FINANZAMT = Text7.Text
        T_STAMMDATEN.steuernr = Text8.Text
        T_STAMMDATEN.TELEFON = Text9.Text
        T_STAMMDATEN.TELEFAX = Text10.Text
        T_STAMMDATEN.BANK_NAME = Text14.Text

        T_STAMMDATEN.BANK_BLZ = Text15.Text
        T_STAMMDATEN.BANK_KONTO = Text16.Text
        T_STAMMDATEN.BANK_IBAN = txtIBAN.Text
        T_STAMMDATEN.BANK_BIC = txtBIC.Text

        T_STAMMDATEN.GESCHÄFTSFÜHRER = Text22.Text
        T_STAMMDATEN.HGB_EINTRAG = Text23.Text
        T_STAMMDATEN.GRÜNDUNG = Text25.Text
        T_STAMMDATEN.BUCHFÜHRUNG = Text30.Text
        T_STAMMDATEN.WIRTSCHAFTSJAHR = Text31.Text
        T_STAMMDATEN.E_MAIL = Text28.Text
        T_STAMMDATEN.HOMEPAGE = Text29.Text
        T_STAMMDATEN.GEGENSTAND = Text32.Text
        T_STAMMDATEN.IDENTIFIKATIONSNUMMER = Text33.Text
        Parameter_speichern_Stammdaten(Hauptmenue_MDIForm.NotifyIcon1)
        Menue_Update()
        Close()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Stammdaten")
    End Sub

End Class
