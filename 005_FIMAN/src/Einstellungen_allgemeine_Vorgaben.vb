Imports FIMAN.Onlinehilfe

Public Class Einstellungen_allgemeine_Vorgaben
    ''' <summary>
    ''' OK only runs the same save as Apply; nothing here closes the panel.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Befehl1_Click(sender, e)
    End Sub
    Private Sub Command2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
    End Sub
    Private Sub Befehl1_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click

        Dim LocSQLDatenbank As SQLDatenbank

        LocSQLDatenbank = GSQLServer

        GDou_MWST_1 = HelperModul.ConvertToDouble(TxtMwStSatzNormal.Text)
        GDou_MWST_2 = HelperModul.ConvertToDouble(TxtMwStSatzErmaessigt.Text)
        GDou_BetragSicherheitsabfrageBanking = HelperModul.ConvertToDouble(TxtSicherheitsSummeBanking.Text)

        GStr_Steuer_Text = Text4.Text

        Max_Darstellung_Adressen = HelperModul.ConvertToDouble(Text19.Text)

        Try
            ' Unparsable or empty time text falls back to 08:00 instead of failing the save.
            GDat_Standard_Uhrzeit = TimeValue(Text1.Text)
        Catch ex As Exception
            GDat_Standard_Uhrzeit = TimeValue("08:00")
        End Try

        GBoo_Berechnung_läuft = ChkLaufendeBerechnungen.Checked
        GBoo_Bitte_warten_anzeigen = ChkBitteWartenAnzeigen.Checked
        GBoo_Host = chkHost.Checked
        GBoo_Client = chkClient.Checked
        GBoo_BenachrichtigungsMail = chkBenachrichtigungsMail.Checked
        GStr_Host = TxtHost.Text
        If IsNothing(GStr_Host) = True Then GStr_Host = ""
        GStr_BenachtigungsMailadresse = TxtBenachtigungsMailadresse.Text
        If IsNothing(GStr_BenachtigungsMailadresse) = True Then GStr_BenachtigungsMailadresse = ""
        GStr_BenachtigungsMailtext = TxtBenachtigungsMailtext.Text
        If IsNothing(GStr_BenachtigungsMailtext) = True Then GStr_BenachtigungsMailtext = ""
        GBoo_Info_Zeile_Log = ChkStatusleisteLoggen.Checked
        GBoo_Anzeige_Assistent_Merlin = chkFehlermeldungen_anzeigen.Checked
        GBoo_Anzeige_Fehler404 = chkFehlermeldung404_anzeigen.Checked

        Dim LocInt_Datenbank_Timeout As Integer

        ' A typed text that is no whole number, or the empty box of a failed Load, leaves the
        ' stored timeout as it is; the rest of the page is saved all the same.
        If Integer.TryParse(cboDatenbankTimeout.Text, LocInt_Datenbank_Timeout) Then
            SettingSchreiben("DBTimeOut", "Datenbanktimeout", FIMANDatenbank.GSQLServer, LocInt_Datenbank_Timeout.ToString, GMandant)
        End If

        Menue_Update()
        Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1, LocSQLDatenbank)

        Parameter_Speichern_Banking(Hauptmenue_MDIForm.NotifyIcon1)

        BuchungsJahr_speichernDB(GStr_BuchungsJahr, True, GSQLServer)
    End Sub
    Public Sub FarbenFestlegen()
        DoubleBuffered = True

        Call FIMAN.FIMANFarben.HintergrundAnpassungControl(Me, FormArt.ART_ABOUT_BOX)

        Call FIMAN.FIMANFarben.SchriftanpassungenAlle(Me, FormArt.ART_ABOUT_BOX)

        Call FIMAN.FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.ART_ABOUT_BOX, True)
        Call FIMAN.FIMANFarben.ButtonAnpassung(btnOK, FormArt.ART_ABOUT_BOX, True)
        Call FIMAN.FIMANFarben.ButtonAnpassung(btnUebernehmen, FormArt.ART_ABOUT_BOX, True)
    End Sub

    Private Sub Einstellungen_allgemeine_Vorgaben_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Info_Zeile("INFO", "allgemeine Einstellungen wurden aufgerufen", "", False)

            ' Reloading first makes the controls show stored values rather than unsaved globals.
            Parameter_Laden(False, BootPfad, Hauptmenue_MDIForm.NotifyIcon1)

            Dim LocSQLDatenbank As SQLDatenbank

            LocSQLDatenbank = GSQLServer

            Parameter_MailBenachrichtigung_laden(Hauptmenue_MDIForm.NotifyIcon1)

            ' The 24-hour "HH:mm" text is what TimeValue parses back on save.
            Text1.Text = Format(GDat_Standard_Uhrzeit, "HH:mm")

            TxtMwStSatzNormal.Text = Zahlformat(GDou_MWST_1, ZAHLFORMAT_ART.ZAHLFORMATZ_GELD, True, False, 2)
            TxtMwStSatzErmaessigt.Text = Zahlformat(GDou_MWST_2, ZAHLFORMAT_ART.ZAHLFORMATZ_GELD, True, False, 2)
            TxtSicherheitsSummeBanking.Text = Zahlformat(GDou_BetragSicherheitsabfrageBanking, ZAHLFORMAT_ART.ZAHLFORMATZ_GELD, True, False, 2)

            Text4.Text = GStr_Steuer_Text

            Text19.Text = Zahlformat(Max_Darstellung_Adressen, ZAHLFORMAT_ART.ZAHLFORMATZ_GELD, True, False, 0)

            ChkLaufendeBerechnungen.Checked = GBoo_Berechnung_läuft
            ChkBitteWartenAnzeigen.Checked = GBoo_Bitte_warten_anzeigen
            chkHost.Checked = GBoo_Host
            chkClient.Checked = GBoo_Client
            chkBenachrichtigungsMail.Checked = GBoo_BenachrichtigungsMail
            TxtHost.Text = GStr_Host
            TxtBenachtigungsMailadresse.Text = GStr_BenachtigungsMailadresse
            TxtBenachtigungsMailtext.Text = GStr_BenachtigungsMailtext
            ChkStatusleisteLoggen.Checked = GBoo_Info_Zeile_Log
            chkFehlermeldungen_anzeigen.Checked = GBoo_Anzeige_Assistent_Merlin
            chkFehlermeldung404_anzeigen.Checked = GBoo_Anzeige_Fehler404

            ' Any value other than 0 or 1 leaves both options unchecked.
            Select Case GInt_Menues_anzeigen_FIBU_Nutzung
                Case 0
                    Option10.Checked = True
                Case 1
                    Option11.Checked = True
            End Select

            ' The boxes are only hidden. Saving still reads them, so it writes back the values
            ' loaded above.
            If GEnu_PROGRAMM_VERSION = FIMAN_Version.ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Then

                Text1.Visible = False

                TxtMwStSatzNormal.Visible = False

                TxtMwStSatzErmaessigt.Visible = False
                TxtSicherheitsSummeBanking.Visible = False

                Text4.Visible = False

                Text19.Visible = False

                Option11.Visible = False
                Option10.Visible = False

                Label5.Visible = False
                Label6.Visible = False
                Label7.Visible = False
                Label8.Visible = False
                Label12.Visible = False

            End If

            'Datenbanktimeout aus der Datenbank auslesen

            Dim LocString_StandardWert As New Helper.StringInt("6000", 1)

            Dim LocInt_Datenbank_Timeout As Integer

            ' "6000" is handed over as the standard value. A stored value that is not numeric
            ' makes Convert.ToInt32 throw, which is caught below, so the combo is left unfilled.
            LocInt_Datenbank_Timeout = Convert.ToInt32(SettingAuslesen("DBTimeOut", LocString_StandardWert, "Datenbanktimeout", GSQLServer, True, GMandant).Text)

            ' This drops the items that the designer loaded from resources.
            cboDatenbankTimeout.Items.Clear()

            Dim LocInt_Eintrag As Integer = 0

            Dim LocList_Datenbank_Timeout As List(Of Integer)

            LocList_Datenbank_Timeout = Datenbank_Timeout()

            ' Indices 0 to 10 must match the 11 entries of Datenbank_Timeout. A shorter list
            ' throws here, and extra entries are never shown. A stored timeout not in the list
            ' leaves index 0 selected, which is 1000.
            For LocInt_Positon As Integer = 0 To 10
                cboDatenbankTimeout.Items.Add(LocList_Datenbank_Timeout(LocInt_Positon))
                If LocInt_Datenbank_Timeout = LocList_Datenbank_Timeout(LocInt_Positon) Then

                    LocInt_Eintrag = LocInt_Positon

                End If
            Next

            cboDatenbankTimeout.SelectedIndex = LocInt_Eintrag

        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Einstellungen_allgemeine_Vorgaben_Load), ex, ex.Message, True, True, False)

        End Try
    End Sub

    ''' <summary>
    ''' Returns exactly 11 ascending timeout choices. Load reads indices 0 to 10, so change that
    ''' loop bound together with this list.
    ''' </summary>
    Function Datenbank_Timeout() As List(Of Integer)
        Dim LocList_Datenbank_Timeout As New List(Of Integer)

        LocList_Datenbank_Timeout.Add(1000)
        LocList_Datenbank_Timeout.Add(6000)
        LocList_Datenbank_Timeout.Add(10000)
        LocList_Datenbank_Timeout.Add(50000)
        LocList_Datenbank_Timeout.Add(100000)
        LocList_Datenbank_Timeout.Add(500000)
        LocList_Datenbank_Timeout.Add(1000000)
        LocList_Datenbank_Timeout.Add(5000000)
        LocList_Datenbank_Timeout.Add(10000000)
        LocList_Datenbank_Timeout.Add(500000000)
        LocList_Datenbank_Timeout.Add(1000000000)

        Return LocList_Datenbank_Timeout
    End Function
    ''' <summary>
    ''' This runs on unchecking as well as checking, and also when Load sets Checked. The restart
    ''' message can therefore show while the panel opens.
    ''' </summary>
    Private Sub Option10_CheckedChanged(sender As Object, e As EventArgs) Handles Option10.CheckedChanged
        GInt_Menues_anzeigen_FIBU_Nutzung = 0
        Agenten_Speak("Darstellungsoptionen", "Bitte starten Sie das Programm neu, damit alle Einstellungen korrekt übernommen werden.", True, True, AgentenSpeakIcons.Information)
    End Sub

    Private Sub Option11_CheckedChanged(sender As Object, e As EventArgs) Handles Option11.CheckedChanged
        GInt_Menues_anzeigen_FIBU_Nutzung = 1
        Agenten_Speak("Darstellungsoptionen", "Bitte starten Sie das Programm neu, damit alle Einstellungen korrekt übernommen werden.", True, True, AgentenSpeakIcons.Information)
    End Sub
#Region "Offline - Hilfesystem"

    Sub Offline_Hilfe_anzeigen()

        Onlinehilfe_anzeigen("ONLINE_HILFE_allgemeine_vorgaben")

    End Sub
#End Region
    ''' <summary>
    ''' FarbenFestlegen must follow InitializeComponent, because it styles the buttons created
    ''' there.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        FarbenFestlegen()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
End Class
