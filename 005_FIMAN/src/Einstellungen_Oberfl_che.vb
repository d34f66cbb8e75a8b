''' <summary>
''' Settings page with three sections (general, dashboard tiles, module refresh). Load copies the
''' globals into the controls, and Befehl1_Click copies them back, saves them and refreshes the
''' menus.
''' </summary>
Public Class Einstellungen_Oberfläche
    ''' <summary>
    ''' OK applies the settings through the same path as the apply button.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Befehl1_Click(sender, e)
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click

    End Sub
    Private Sub Befehl1_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        ' The stock windows are closed before the display flags below are overwritten, so none of
        ' them stays open under the old settings.
        Aktien_BoerseHeute.Close()
        Aktien_Depot.Close()
        AktienKurse_Doppel_Charts.Close()
        Aktien_Kurseverwaltung.Close()
        Aktien_Intraday_Menue.Close()

        Dim lo_SQLDatenbank As SQLDatenbank

        lo_SQLDatenbank = GSQLServer
        GBoo_Toolbars_Anzeige = CbObereWerkzeugleisteAnzeigen.Checked

        ' The array indexes are fixed tile slots. Load reads the same indexes, so a change here
        ' must be matched there.
        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(2) = CbAufEinenBlickBuchungen.Checked
        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(3) = CbAufEinenBlickAktienvermoegen.Checked
        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(4) = CbAufEinenBlickUeberweisungen.Checked
        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(5) = CbAufEinenBlickKalender.Checked
        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(11) = CbAufEinenBlickTopChart.Checked
        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(12) = CbAufEinenBlickTopWerte.Checked
        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(13) = CbAufEinenBlickAufgaben.Checked
        GStr_AufEinenBlick_Top_Chart_Name = Combo1.Text
        ' The chosen stock's number (NR); without the stock list loaded the stored number stays.
        GStr_AufEinenBlick_Top_Chart_Nummer = CStr(If(Combo1.SelectedValue, GStr_AufEinenBlick_Top_Chart_Nummer))
        GBoo_FensterMDIDarstellung_BoerseHeute = CbRibbonBoerseHeute.Checked
        GBoo_FensterMDIDarstellung_Depotverwaltung = CbRibbonDepotverwaltung.Checked
        GBoo_FensterMDIDarstellung_Kursvergleich = CbRibbonKursvergleich.Checked
        GBoo_FensterMDIDarstellung_Kursverwaltung = CbRibbonKursverwaltung.Checked
        GBoo_FensterMDIDarstellung_Kursfavoriten = CbRibbonKursfavoriten.Checked

        GBoo_Update_Saldenliste = CbAktualisierenSaldenliste.Checked
        GBoo_Update_Vermoegensuebersicht = CbAktualisierenVermoegensspiegel.Checked
        GBoo_Update_Depotverwaltung = CbAktualisierenDepotverwaltung.Checked
        GBoo_Update_Monatsabschluss = CbAktualisierenMonatsabschluss.Checked
        GBoo_Update_Budget = CbAktualisierenBudgetuebersicht.Checked
        GBoo_Update_OnlineBanking = CbAktualisierenOnlinebanking.Checked
        GBoo_Update_Internet = CbAktualisierenInternet.Checked
        GBoo_Update_Journal = CbAktualisierenJournal.Checked

        ' Val reads only the leading number and uses a period as the decimal separator: "15 min"
        ' gives 15, "7,5" gives 7, "" or "abc" gives 0. CInt then rounds half to even: "6.5" gives
        ' 6 and "7.5" gives 8. A value beyond Integer range makes CInt throw, and this handler has
        ' no Try.
        GInt_Update_Zeit = CInt(Val(TextBox1.Text))

        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(23) = CbAufEinenBlickTermine.Checked
        GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(24) = CbAufEinenBlickFTP.Checked

        ' The save call receives no values from this page, only the tray icon and the database, so
        ' it runs after every global above has been assigned.
        Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1, lo_SQLDatenbank)

        ' The menus are rebuilt only after the new values are stored.
        Menue_Update()
    End Sub
    ''' <summary>
    ''' Called from New after InitializeComponent, because it restyles controls that must already
    ''' exist.
    ''' </summary>
    Sub FarbenFestlegen()

        'FIMANFarben 
        Me.DoubleBuffered = True
        HintergrundAnpassungControl(Me, FormArt.Persoenlich)
        SchriftanpassungenAlle(Me, FormArt.Persoenlich)
        ButtonAnpassung(btnAbbrechen, FormArt.Persoenlich, True)
        ButtonAnpassung(btnOK, FormArt.Persoenlich, True)
        ButtonAnpassung(btnUebernehmen, FormArt.Persoenlich, True)
        ButtonAnpassung(BtnTopChart, FormArt.Persoenlich, False)
        ButtonAnpassung(BtnTopWerte, FormArt.Persoenlich, False)
    End Sub

    ''' <summary>
    ''' If an exception occurs partway through, it is reported, and the controls not yet set keep
    ''' their designer defaults.
    ''' </summary>
    Private Sub Einstellungen_Oberfläche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Info_Zeile("INFO", "Oberflächen-Einstellungen wurden aufgerufen", "", False)

            ' The page always opens on the general section.
            RegisterAnzeige(Auswahl.Allgemein)

            CbObereWerkzeugleisteAnzeigen.Checked = GBoo_Toolbars_Anzeige
            CbAufEinenBlickBuchungen.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(2)
            CbAufEinenBlickAktienvermoegen.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(3)
            CbAufEinenBlickUeberweisungen.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(4)
            CbAufEinenBlickKalender.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(5)
            CbAufEinenBlickTopChart.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(11)
            CbAufEinenBlickTopWerte.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(12)
            CbAufEinenBlickAufgaben.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(13)
            CbRibbonBoerseHeute.Checked = GBoo_FensterMDIDarstellung_BoerseHeute
            CbRibbonDepotverwaltung.Checked = GBoo_FensterMDIDarstellung_Depotverwaltung
            CbRibbonKursvergleich.Checked = GBoo_FensterMDIDarstellung_Kursvergleich
            CbRibbonKursverwaltung.Checked = GBoo_FensterMDIDarstellung_Kursverwaltung
            CbRibbonKursfavoriten.Checked = GBoo_FensterMDIDarstellung_Kursfavoriten
            Combo1.Text = GStr_AufEinenBlick_Top_Chart_Name
            ' The stock list gives each stock's number as its value.
            Combo1.ValueMember = "NR"

            ' Only 0 and 1 are mapped. Any other value leaves the designer default, RadioButton3,
            ' checked.
            Select Case GInt_Menues_Ribbon_Menue_ArtDarstellung
                Case 0
                    RadioButton3.Checked = True
                Case 1
                    RadioButton4.Checked = True
            End Select

            CbAktualisierenSaldenliste.Checked = GBoo_Update_Saldenliste
            CbAktualisierenVermoegensspiegel.Checked = GBoo_Update_Vermoegensuebersicht
            CbAktualisierenDepotverwaltung.Checked = GBoo_Update_Depotverwaltung
            CbAktualisierenMonatsabschluss.Checked = GBoo_Update_Monatsabschluss
            CbAktualisierenBudgetuebersicht.Checked = GBoo_Update_Budget
            CbAktualisierenOnlinebanking.Checked = GBoo_Update_OnlineBanking
            CbAktualisierenInternet.Checked = GBoo_Update_Internet
            CbAktualisierenJournal.Checked = GBoo_Update_Journal
            CbAufEinenBlickTermine.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(23)
            CbAufEinenBlickFTP.Checked = GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(24)

            ' Shown as plain text and parsed back with Val on save.
            TextBox1.Text = GInt_Update_Zeit.ToString

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Oberfläche_Load", ex, ex.Message, True, True, False)
        End Try


    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs)
        GInt_Menues_Ansichten_Kontrollcenter_Breite = 0
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs)
        GInt_Menues_Ansichten_Kontrollcenter_Breite = 1
    End Sub

    ''' <summary>
    ''' The stock list is loaded from the database only when this button is clicked, not on Load.
    ''' The saved chart is then reselected.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnTopChart.Click
        OKON()
        Liste_füllen_AKTIEN()
        Combo1.Text = GStr_AufEinenBlick_Top_Chart_Name
        Combo1.ValueMember = "NR"
        Combo1.Visible = True
        OKOFF()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles BtnTopWerte.Click
        Einstellungen_TopWerte.ShowDialog()
    End Sub
    Sub CreateDataTable_AKTIEN()
        Info_Zeile("INFO", "Kursliste auffüllen", "", False)
        ' Fills Combo1 with the stocks of the current GMandant.
        FIMANAktienName.CreateDataTable_AKTIEN(Combo1, FIMANDatenbank.GSQLServer, GMandant)
    End Sub
    Private Sub Liste_füllen_AKTIEN()
        Try
            CreateDataTable_AKTIEN()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_füllen_AKTIEN", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Oberflaeche")
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so setting Checked from code does not run this
    ''' handler.
    ''' </summary>
    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        GInt_Menues_Ribbon_Menue_ArtDarstellung = 0
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        GInt_Menues_Ribbon_Menue_ArtDarstellung = 1
    End Sub

    Private Sub rdtFensterLayout0_Click(sender As Object, e As EventArgs)
        Dim lo_int As Integer

        lo_int = INIFile.Schreiben("Allgemein", "FensterLayout", 0, INIFile.ENUM_INIPROFIL.LOKAL_0)
    End Sub

    Private Sub rdtFensterLayout1_Click(sender As Object, e As EventArgs)
        Dim lo_int As Integer

        lo_int = INIFile.Schreiben("Allgemein", "FensterLayout", 1, INIFile.ENUM_INIPROFIL.LOKAL_0)
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    Private Sub lbAllgemein_Click(sender As Object, e As EventArgs) Handles lbAllgemein.Click
        RegisterAnzeige(Auswahl.Allgemein)
    End Sub
    ''' <summary>
    ''' Each value selects exactly one panel and its header label in RegisterAnzeige.
    ''' </summary>
    Public Enum Auswahl
        Allgemein
        AufEinenBlick
        Modulaktualisierungen
    End Enum
    ''' <summary>
    ''' All panels are hidden and all headers greyed first, so at most one section is visible. A
    ''' value outside the enum leaves every panel hidden.
    ''' </summary>
    Public Sub RegisterAnzeige(wahl As Auswahl)
        panAllgemein.Visible = False
        panAufEinenBlick.Visible = False
        panModulaktualisierungen.Visible = False

        lbAllgemein.ForeColor = Color.Gray
        lbAufEinenBlick.ForeColor = Color.Gray
        lbModulaktualisierungen.ForeColor = Color.Gray

        Select Case wahl
            Case Auswahl.Allgemein
                panAllgemein.Visible = True
                lbAllgemein.ForeColor = Color.Black
            Case Auswahl.AufEinenBlick
                panAufEinenBlick.Visible = True
                lbAufEinenBlick.ForeColor = Color.Black
            Case Auswahl.Modulaktualisierungen
                panModulaktualisierungen.Visible = True
                lbModulaktualisierungen.ForeColor = Color.Black
        End Select
    End Sub

    Private Sub lbAufEinenBlick_Click(sender As Object, e As EventArgs) Handles lbAufEinenBlick.Click
        RegisterAnzeige(Auswahl.AufEinenBlick)
    End Sub

    Private Sub lbModulaktualisierungen_Click(sender As Object, e As EventArgs) Handles lbModulaktualisierungen.Click
        RegisterAnzeige(Auswahl.Modulaktualisierungen)
    End Sub

    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click

    End Sub

    Private Sub Label37_Click(sender As Object, e As EventArgs) Handles Label37.Click

    End Sub
End Class
