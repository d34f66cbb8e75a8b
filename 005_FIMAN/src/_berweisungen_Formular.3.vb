Imports System.Data.SqlClient

Imports Microsoft.Web
Imports Microsoft.Web.WebView2.Core
Imports System.Web

Imports System.Drawing.Printing

Imports BankingApplicationComponents

Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports Microsoft.Web.WebView2.WinForms

Partial Public Class Überweisungen_Formular

#Region "allgemein"

    ''' <summary>
    ''' Clears the display flag that Load sets only at its successful end.
    ''' </summary>
    Private Sub Überweisungen_Formular_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GBoo_Überweisungen_Formular_Anzeige = False
        TabSteuerungRemove(pForm, tp)
    End Sub

#End Region

#Region "Form Controls"


    Sub FarbenFestlegen()

        ' Double buffering reduces flicker while the many overlapping panels are switched.
        Me.DoubleBuffered = True

        HintergrundAnpassungForm(Me)

        SchriftanpassungenAlle(PanDurchzufUeberweisungen)
        SchriftanpassungenAlle(PanDTA)
        SchriftanpassungenAlle(Modul_Anzeige7_DTA)
        SchriftanpassungenAlle(PanServiceDienste, FormArt.SonderMeldungAnzeige)
        SchriftanpassungenAlle(PanVerbindungAufbauen)
        SchriftanpassungenAlle(PanDrucken)
        SchriftanpassungenAlle(PanUebersicht)
        SchriftanpassungenAlle(PanAssistent)


        sevCheck1.ForeColor = Tablet_ForeColor_Beschriftung()

        LblKontoauszugSummeSoll.ForeColor = Color.Black
        LblKontoauszugSummeHaben.ForeColor = Color.Black
        LblKontoauszugSaldoHaben.ForeColor = Color.Black
        LblKontoauszugSaldoSoll.ForeColor = Color.Black

        Tablet_TextBox(CboBankkonten)

        ListViewAnpassung(LvDurchzufuehrendeUeberweisungen)
        ListViewAnpassung(LvAusstehendeUeberweisungen)
        ListViewAnpassung(LvUeberweisungen)
        ListViewAnpassung(LwAusstehendeUeberweisungen)
        ListViewAnpassung(LvKontouebersicht)
        ListViewAnpassung(LvKontoauszug)
        Tablet_TextBox(TxtOut, FormArt.KeineFarbe, 1000)

        ListBoxAnpassung(LbDurchgefuehrteUeberweisungen)
        ListBoxAnpassung(lbProtokoll)
        ListBoxAnpassung(LbBeleg)

        ButtonAnpassung(btnAnmeldenAusfuehren, FormArt.KeineFarbe, False)
        ButtonAnpassung(btnAusfuehren, FormArt.KeineFarbe, False)
        ButtonAnpassung(btnBeginDialog)
        ButtonAnpassung(btnEndDialog)
        ButtonAnpassung(btnNeuerKontakt)
        ButtonAnpassung(btnOnlineAktualisieren)
        ButtonAnpassung(btnService)
        ButtonAnpassung(btnDiensteAktualisieren, FormArt.SonderMeldungAnzeige, False)
        ButtonAnpassung(btnDiensteBankkontenVerwalten, FormArt.SonderMeldungAnzeige, False)
        ButtonAnpassung(btnDiensteDatenbank, FormArt.SonderMeldungAnzeige, False)
        ButtonAnpassung(btnDiensteDrucken, FormArt.SonderMeldungAnzeige, False)
        ButtonAnpassung(btnDiensteDruckereinrichtung, FormArt.SonderMeldungAnzeige, False)
        ButtonAnpassung(btnDiensteHBCIMonitor, FormArt.SonderMeldungAnzeige, False)
        ButtonAnpassung(btnDiensteNeuerKontakt, FormArt.SonderMeldungAnzeige, False)
        ButtonAnpassung(btnDiensteVerwaltung, FormArt.SonderMeldungAnzeige, False)
        ButtonAnpassung(btnHBCIVersion, FormArt.SonderMeldungAnzeige, False)

        TitelAnpassung(lblTitelBankverbindungAufbauen)
        TitelAnpassung(lblTitelDatenbank)
        TitelAnpassung(lblTitelDauerauftrag)
        TitelAnpassung(lblTitelDepotauszug)
        TitelAnpassung(lblTitelDrucken)
        TitelAnpassung(lblTitelDTA)
        TitelAnpassung(lblTitelDTA2)
        TitelAnpassung(lblTitelKontoauszug)
        TitelAnpassung(lblTitelKontoEinrichten)
        TitelAnpassung(lblTitelLetzterKontoauszug)
        TitelAnpassung(lblTitelKontoEinrichten)
        TitelAnpassung(lblTitelLetzterKontoauszug)
        TitelAnpassung(lblTitelOnline)
        TitelAnpassung(lblTitelOnlineUeberweisungen)
        TitelAnpassung(lblTitelServiceDienste, FormArt.SonderMeldungAnzeige)

        TitelAnpassung(lblTitelUebersichtstabelle)
        TitelAnpassung(lblTitelUeberweisungen)

        PanelAnpassung(PanServiceDienste, FormArt.SonderMeldungAnzeige, BorderStyle.None)

        GroupBoxAnpassung(Picture4, FormArt.SonderMeldungAnzeige)

        TextBoxAnpassung(HBCI_Sprache0, FormArt.SonderMeldungAnzeige)
        TextBoxAnpassung(HBCI_Sprache1, FormArt.SonderMeldungAnzeige)
        TextBoxAnpassung(HBCI_Sprache2, FormArt.SonderMeldungAnzeige)
        TextBoxAnpassung(HBCI_Sprache3, FormArt.SonderMeldungAnzeige)


        ButtonAnpassung(BtnDokumentAnsehen)
        ButtonAnpassung(BtnLink, FormArt.KeineFarbe, False)

        Tablet_TextBox(TxtBeschreibung, FormArt.Eingabe, 255)
        Tablet_TextBox(TxtTitel, FormArt.Eingabe, 100)
        Tablet_TextBox(TxtLink, FormArt.Eingabe, 255)

        TabAnpassungen(TabAdresseDokument)
        TabPageAnpassung(PagDokument, , FormArt.KeineFarbe)
        TabPageAnpassung(PagKostenverteilung, , FormArt.KeineFarbe)
        TabPageAnpassung(PagSteuern, , FormArt.KeineFarbe)
        ButtonAnpassung(BtnDokumentAnsehen)
        ButtonAnpassung(BtnDokumentSave)
        ButtonAnpassung(BtnDokumentAnsehen)
    End Sub

#End Region

#Region "Ladeereignisse"

    Private Sub Überweisungen_Formular_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Registers the tab with the same pForm and tp that FormClosing passes to
            ' TabSteuerungRemove.
            pForm = TabSteuerung(pForm, Me, tp)

            OKON()
            Info_Zeile("DEBUG", "--- Online-Banking wurde aufgerufen ---")
            Parameter_Laden_Banking(Hauptmenue_MDIForm.NotifyIcon1)

            sevMonitor.Checked = GBoo_HBCI_Monitor_anzeigen

            SplitContainer1.SplitterDistance = SplittingCheck(160, "BankingUebersicht", "SplitterDistanz1")

            SpaltenBreite_laden_Tabelle("UebereisungenListe", LvUeberweisungen)
            SpaltenBreite_laden_Tabelle("UebereisungenAusstehende", LvAusstehendeUeberweisungen)
            SpaltenBreite_laden_Tabelle("UebereisungenDurchzufuehrende", LvDurchzufuehrendeUeberweisungen)
            SpaltenBreite_laden_Tabelle("UebereisungenKontoauszug", LvKontoauszug)
            SpaltenBreite_laden_Tabelle("UebereisungenKontouebersicht", LvKontouebersicht)
            SpaltenBreite_laden_Tabelle("UebereisungenAusstehendeUeberweisungen", LwAusstehendeUeberweisungen)

            Call HBCI_Geschaeftsvorfaelle_Optionen_Laden()

            ' All panels fill the same area and overlap, so only one may be visible at a time.
            ' Fenster_ausschalten hides them all before the overview is shown.
            PanUeberweisung.Dock = DockStyle.Fill
            PanUebersichtstabelle.Dock = DockStyle.Fill
            PanDauerauftrag.Dock = DockStyle.Fill
            PanLetzterKontoauszug.Dock = DockStyle.Fill
            PanDurchzufUeberweisungen.Dock = DockStyle.Fill
            Modul_Anzeige7_DTA.Dock = DockStyle.Fill
            PanOnline.Dock = DockStyle.Fill
            PanDatenbank.Dock = DockStyle.Fill
            PanVerbindungAufbauen.Dock = DockStyle.Fill
            PanKontoauszug.Dock = DockStyle.Fill
            PanUebersicht.Dock = DockStyle.Fill
            PanDepotauszug.Dock = DockStyle.Fill
            PanServiceDienste.Dock = DockStyle.Fill
            PanAssistent.Dock = DockStyle.Fill

            Fenster_ausschalten()

            PanUebersicht.Visible = True
            PanUebersicht.BringToFront()
            PanUebersicht.Location = New Point(0, 0)

            ' True for the first argument lists the fixed DEM/EURO pair rather than the configured
            ' currency names.
            Menue_Währungs_Anzeige_auflisten(True, True, True)

            'Überweisungsformular Laden
            Ueberweisungs_Modul.Überweisungs_Konten_laden()
            Ueberweisungs_Modul.Para_Ueberweisung_Load()

            '###############################################################################################################
            cboKreditinstitutAuftraggeber.Items.Clear()
            cboKontoAusfuehren.Items.Clear()

            btnDiensteBankkontenVerwalten.Visible = False
            BuchungsOptionen_anzeigen(GBoo_Menues_anzeigen_FIBU)
            SEPA_anzeigen()
            Konten_auflisten(GSQLServer)
            Kostenarten_auflisten(CbKostenart, CbAusgabeArt, CbObjekt)
            Ueberweisungen_List(MStr_Sortierung)
            Steuerrelevanz_auflisten(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)

            '###############################################################################################################

            Info_Zeile("INFO", "Prüfe, ob DDBAC installiert ist")

            ' This has its own Try so that a failed INI or registry read does not abort the rest
            ' of the load.
            Try

                If INIFile.Auslesen("Assistenten", "DDBAC_Assistent", True) Then

                    ' OpenSubKey returns Nothing for a missing key. The check dialog appears only
                    ' when the INI option is on and neither the machine-wide DDBAC key nor the
                    ' user's DataDesign key exists.
                    If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\DataDesign\DDBAC") Is Nothing Then

                        If My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\DataDesign") Is Nothing Then
                            DDBAC_Check.ShowDialog()
                        End If
                    End If

                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Überweisungen_Formular_Load2", ex, ex.Message, True, True)

            End Try

            ' This has its own Try so that a failing banking component is reported while the demo
            ' restrictions, mode, dates and periods below are still set up.
            Try
                Call HBCINet.BAC.Init()
                ' Runs after BAC.Init because it reads HBCINet.BAC.LastSelectedContact. It must
                ' also run before UpdateGUI, which enables btnBeginDialog only when
                ' CbBankverbindung has entries.
                Call PopulateContacts()
                Call UpdateGUI()

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Überweisungen_Formular_Load", ex, ex.Message, True, True)

            End Try

            ' Runs after UpdateGUI, so the enabled state set here overrides the contact-based and
            ' online-based state set there.
            If GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO Then
                btnBeginDialog.Enabled = False
                btnNeuerKontakt.Enabled = False
                Agenten_Speak("Shareware-Einschränkung", "In der Shareware ist diese Funktion eingeschränkt, das bedeutet, es sind keine Online-Überweisungen möglich. Andere Überweisungen können weiterhin durchgeführt werden.")
                Protokoll_ergaenzen("In der Shareware ist diese Funktion eingeschränkt, das bedeutet, es sind keine Online-Überweisungen möglich. Andere Überweisungen können weiterhin durchgeführt werden.")
            Else
                btnBeginDialog.Enabled = True
                btnNeuerKontakt.Enabled = True
            End If

            MBoo_AenderungsModus = False
            ' The edit mode is reset before SetMode so the form starts in its non-editing layout.
            Call Überweisungen_Formular_SetMode()

            DTPTerminDatum.Value = Now
            DTPicker2.Value = Now


            TabAdresseDokument.BringToFront()

            Call Zeitraum_fuellen()

            Call SortierungenAuflisten()

            ' The refresh timer runs only when online-banking updates are switched on.
            TimerUpdate_Darstellung.Enabled = GBoo_Update_OnlineBanking

            ' Set only when the whole load succeeded. An exception above leaves the flag false.
            GBoo_Überweisungen_Formular_Anzeige = True

            ' The HKKAN box can be edited only under a debugger. Its checked state is still loaded
            ' from the saved options and written back when saving.
            ChkHBCI_HKKAN.Enabled = Debugger.IsAttached

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Überweisungen_Formular:Load", ex, ex.Message, True, True)
        End Try

        ' Outside the Try, so it always pairs with the OKON at the start, even when loading fails.
        OKOFF()

    End Sub
#End Region

#Region "Hilfe, Span, Assistent"

    Public Sub Hilfe_Assistent()

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Online_Banking")

        Dim Assi = New AssistentAllgemein

        Assi.ModulName = "Assistent für 'Online-Banking'"
        Assi.ModulVerwendung = "'Online-Banking' verwenden"
        Assi.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Online-Banking'"
        Assi.Info = "In diesem Modul führen Sie Online-Banking durch. Sie können Überweisungen durchführen und Kontostände abfragen."
        Assi.OfflineHilfe = "OFFLINE_HILFE_Online_Banking"
        Assi.Show()

        Vordergrund(Assi, VordergrundArt.BringToFront)

        Hauptmenue_MDIForm_Refresh()

    End Sub


#End Region

#Region "Menü Anpassungen"

    ''' <summary>
    ''' Shows or hides the posting-account controls as a group, driven by the FIBU menu setting.
    ''' </summary>
    Sub BuchungsOptionen_anzeigen(sichtbar As Boolean)
        CboKontoSoll_Erstellung.Visible = sichtbar
        CboKontoHaben_Erstellung.Visible = sichtbar
        lbBuchung.Visible = sichtbar
        btnKontoSoll.Visible = sichtbar
        btnKontoHaben.Visible = sichtbar

    End Sub

    Private Sub Menue_Währungs_Anzeige_auflisten(ByVal LBoo_nur_DM_EURO As Boolean, ByVal LBoo_AufEinenBlick_aktualisieren As Boolean, ByVal LBoo_sichtbar As Boolean)
        Try
            Währung.Visible = LBoo_sichtbar

            Währung.Items.Clear()
            ' The two names come from GStr_Währung_Name(0) and (1). Waehrung_Nr must therefore be
            ' 0 or 1 here, or setting SelectedIndex throws and the Catch reports it.
            If LBoo_nur_DM_EURO = False Then
                For i As Integer = 0 To 1
                    Währung.Items.Add(GStr_Währung_Name(i))
                Next

                Währung.SelectedIndex = Waehrung_Nr
            Else
                Währung.Items.Add("DEM")
                Währung.Items.Add("EURO")
                Währung.SelectedIndex = 1
            End If

            If LBoo_AufEinenBlick_aktualisieren Then
                If GBoo_auf_einen_Blick_unterdrücken = False And GBoo_Exist Then
                    Auf_einen_Blick_Fenster_Größe(2)

                End If
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Menue_Währungs_Anzeige_auflisten", ex, ex.Message, True, True)
        End Try
    End Sub

#End Region

#Region "Modul Beenden"

    Sub Modul_beenden()

        ' The loaded flag is cleared before the check, so it is false even when closing is
        ' refused.
        GBoo_Überweisungen_geladen = False

        ' Closing is refused while the module's own calculation flag is set, and the user is told
        ' so.
        If MBoo_Berechnung_läuft = False Then
            Close()
        Else
            Agenten_Speak("OnlineBanking", "Das Modul kann noch nicht beendet werden. Es laufen noch Berechnungen.", True, False)
        End If

    End Sub
#End Region

#Region "Fenster ausschalten"
    ''' <summary>
    ''' Hides every content panel. Callers make the wanted panel visible afterwards.
    ''' </summary>
    Sub Fenster_ausschalten()

        PanServiceDienste.Visible = False
        PanUeberweisung.Visible = False
        PanUebersichtstabelle.Visible = False
        PanDauerauftrag.Visible = False
        PanLetzterKontoauszug.Visible = False
        PanDurchzufUeberweisungen.Visible = False
        Modul_Anzeige7_DTA.Visible = False

        PanOnline.Visible = False
        PanDatenbank.Visible = False

        PanVerbindungAufbauen.Visible = False
        PanKontoauszug.Visible = False
        PanUebersicht.Visible = False
        PanDepotauszug.Visible = False

        PanAssistent.Visible = False

    End Sub
#End Region

#Region "HBCI Geschäftsvorfälle Optionen"
    ''' <summary>
    ''' Holt die letzte Einstellung, einschließlich der HBCI-Geschäftsvorfälle
    ''' </summary>
    Public Sub HBCI_Geschaeftsvorfaelle_Optionen_Laden()

        ' Loads the six transaction flags. The set of checkboxes here must match the one written
        ' in HBCI_Geschaeftsvorfaelle_Optionen_Speichern.
        Dim LClas_HBCIGeschaeftsvorfaelle As FIMANHbciGeschaeftsvorfaelle

        LClas_HBCIGeschaeftsvorfaelle = FIMANHbciGeschaeftsvorfaelle.Parameter_Laden_BankingHBCI(Hauptmenue_MDIForm.NotifyIcon1)

        ChkHBCI_HKKAZ.Checked = LClas_HBCIGeschaeftsvorfaelle.HBCI_HKKAZ
        ChkHBCI_HKCCM.Checked = LClas_HBCIGeschaeftsvorfaelle.HBCI_HKCCM
        ChkHBCI_HKCAN.Checked = LClas_HBCIGeschaeftsvorfaelle.HBCI_HKCAN
        ChkHBCI_HKSAL.Checked = LClas_HBCIGeschaeftsvorfaelle.HBCI_HKSAL
        ChkHBCI_HKWPD.Checked = LClas_HBCIGeschaeftsvorfaelle.HBCI_HKWPD
        ChkHBCI_HKKAN.Checked = LClas_HBCIGeschaeftsvorfaelle.HBCI_HKKAN

    End Sub
    ''' <summary>
    ''' Speichert die letzte Einstellung, einschließlich der HBCI-Geschäftsvorfälle
    ''' </summary>
    Public Sub HBCI_Geschaeftsvorfaelle_Optionen_Speichern()

        ' A fresh instance holds only the six checkbox states. It must list the same flags as the
        ' load method so the round trip keeps every setting.
        Dim LClas_HBCIGeschaeftsvorfaelle As New FIMANHbciGeschaeftsvorfaelle

        LClas_HBCIGeschaeftsvorfaelle.HBCI_HKKAZ = ChkHBCI_HKKAZ.Checked
        LClas_HBCIGeschaeftsvorfaelle.HBCI_HKCCM = ChkHBCI_HKCCM.Checked
        LClas_HBCIGeschaeftsvorfaelle.HBCI_HKCAN = ChkHBCI_HKCAN.Checked
        LClas_HBCIGeschaeftsvorfaelle.HBCI_HKSAL = ChkHBCI_HKSAL.Checked
        LClas_HBCIGeschaeftsvorfaelle.HBCI_HKWPD = ChkHBCI_HKWPD.Checked
        LClas_HBCIGeschaeftsvorfaelle.HBCI_HKKAN = ChkHBCI_HKKAN.Checked

        FIMANHbciGeschaeftsvorfaelle.Parameter_Speichern_BankingHBCI(LClas_HBCIGeschaeftsvorfaelle, Hauptmenue_MDIForm.NotifyIcon1)

    End Sub
#End Region

    Private Sub UpdateGUI()

        Info_Zeile("INFO", "Die Online-Banking-Darstellung wird aktualisiert ...")

        Try
            If HBCINet.BAC.Online Then
                btnBeginDialog.Enabled = False
                btnEndDialog.Enabled = True
                cmdHKKAZ.Enabled = True
                cmdHKSAL.Enabled = True
                btnAusfuehren.Enabled = True
                btnAnmeldenAusfuehren.Enabled = False
            Else
                If CbBankverbindung.Items.Count > 0 Then
                    btnBeginDialog.Enabled = True
                Else
                    btnBeginDialog.Enabled = False
                End If
                btnEndDialog.Enabled = False
                cmdHKKAZ.Enabled = False
                cmdHKSAL.Enabled = False
                btnAusfuehren.Enabled = False
                btnAnmeldenAusfuehren.Enabled = True
                btnOnlineAktualisieren.Enabled = False

            End If

            Info_Zeile("", "")


            ' Without a dialog the method returns here. The version sync below and the closing
            ' version log line are then skipped.
            If IsNothing(HBCINet.BAC.Dialog) Then
                Info_Zeile("ERROR", "keine HBCI-Verbindung vorhanden")
                FIMANLogging.Add("UpdateGUI", "keine HBCI Verbindung vorhanden.", "24.04.22.2061", GSQLServer, GMandant)
                Return

            End If

            ' The language is copied from BAC into the dialog first, so the value read back below
            ' is BAC's.
            HBCINet.BAC.Dialog.Language = HBCINet.BAC.Language

            ' A language outside 0 to 3 leaves MInt_HBCI_Sprache at its previous value.
            Select Case HBCINet.BAC.Dialog.Language
                Case 0
                    MInt_HBCI_Sprache = 0
                Case 1
                    MInt_HBCI_Sprache = 1
                Case 2
                    MInt_HBCI_Sprache = 2
                Case 3
                    MInt_HBCI_Sprache = 3
            End Select

            ' MInt_HBCI_Version, read back from the dialog as the language above, drives both the
            ' radio button and BAC.HBCIVersion. Any value not listed changes neither.
            MInt_HBCI_Version = HBCINet.BAC.Dialog.HBCIVersion
            Select Case MInt_HBCI_Version
                Case 0
                    HBCI_Version0.Checked = True
                    HBCINet.BAC.HBCIVersion = 0
                Case 200
                    HBCI_Version1.Checked = True
                    HBCINet.BAC.HBCIVersion = 200
                Case 201
                    HBCI_Version2.Checked = True
                    HBCINet.BAC.HBCIVersion = 201
                Case 210
                    HBCI_Version3.Checked = True
                    HBCINet.BAC.HBCIVersion = 210
                Case 220
                    HBCI_Version4.Checked = True
                    HBCINet.BAC.HBCIVersion = 220
                Case 300
                    HBCI_Version5.Checked = True
                    HBCINet.BAC.HBCIVersion = 300
            End Select

        Catch ex As Exception

            ' On failure the buttons fall back to the offline layout, with btnBeginDialog enabled
            ' whether or not contacts exist.
            btnBeginDialog.Enabled = True
            btnEndDialog.Enabled = False
            cmdHKKAZ.Enabled = False
            cmdHKSAL.Enabled = False
            btnAusfuehren.Enabled = False
            btnAnmeldenAusfuehren.Enabled = True
            btnOnlineAktualisieren.Enabled = False
            Fehler.Anzeige("ERROR", "UpdateGUI", ex, ex.Message, True, True)

        End Try

        ' Also reached after an exception, so the current BAC version is logged either way.
        Info_Zeile("INFO", "eingestellte HBCI-Version: " & HBCINet.BAC.HBCIVersion.ToString)

    End Sub

#Region "Zeitraum füllen"

    ''' <summary>
    ''' Fills cboMonat in a fixed order: current year complete, then Q1 with M1 to M3, Q2 with M4 to
    ''' M6, and so on, then the year entries of the earlier years, then "alle". That gives 1 + 4×4 +
    ''' 5 + 1 = 23 items, with index 0 for the whole current year and index 1 for Q1.
    ''' </summary>
    Sub Zeitraum_fuellen()
        Dim LStr_Aktuelles_Jahr As String
        Dim LStr_Aktuelles_Jahr_mn1 As String
        Dim LStr_Aktuelles_Jahr_mn2 As String
        Dim LStr_Aktuelles_Jahr_mn3 As String
        Dim LStr_Aktuelles_Jahr_mn4 As String
        Dim LStr_Aktuelles_Jahr_mn5 As String

        LStr_Aktuelles_Jahr = Format(Now, "yyyy")
        ' Str puts a leading space before positive numbers, which is why every Str result is
        ' trimmed.
        LStr_Aktuelles_Jahr_mn1 = Trim(Str(Val(LStr_Aktuelles_Jahr) - 1))
        LStr_Aktuelles_Jahr_mn2 = Trim(Str(Val(LStr_Aktuelles_Jahr) - 2))
        LStr_Aktuelles_Jahr_mn3 = Trim(Str(Val(LStr_Aktuelles_Jahr) - 3))
        LStr_Aktuelles_Jahr_mn4 = Trim(Str(Val(LStr_Aktuelles_Jahr) - 4))
        LStr_Aktuelles_Jahr_mn5 = Trim(Str(Val(LStr_Aktuelles_Jahr) - 5))

        Try
            'alte Datensätze löschen
            cboMonat.Items.Clear()

            '-------------------------------------------------------------------------------------
            'aktuelles Jahr komplett

            cboMonat.Items.Add(LStr_Aktuelles_Jahr & Strings.Space(1) & "komplett")

            '-------------------------------------------------------------------------------------
            'aktuelles Jahr
            Dim a2 As Integer
            For i As Integer = 0 To 3

                a2 = i + 1
                Dim LStr_Quartal As String

                LStr_Quartal = Trim(Str(a2))

                cboMonat.Items.Add(LStr_Aktuelles_Jahr & Strings.Space(1) & "Q" & LStr_Quartal)

                For j As Integer = 0 To 2
                    Dim LInt_Monat_Nr As Integer
                    Dim LStr_Monat_String As String
                    'Monat
                    LInt_Monat_Nr = i * 3 + (j + 1)
                    LStr_Monat_String = Trim(Str(LInt_Monat_Nr))
                    cboMonat.Items.Add(LStr_Aktuelles_Jahr & Strings.Space(1) & "M" & LStr_Monat_String)

                Next

            Next

            '-------------------------------------------------------------------------------------
            'vergangene Jahre
            cboMonat.Items.Add(LStr_Aktuelles_Jahr_mn1 & Strings.Space(1) & "komplett")
            cboMonat.Items.Add(LStr_Aktuelles_Jahr_mn2 & Strings.Space(1) & "komplett")
            cboMonat.Items.Add(LStr_Aktuelles_Jahr_mn3 & Strings.Space(1) & "komplett")
            cboMonat.Items.Add(LStr_Aktuelles_Jahr_mn4 & Strings.Space(1) & "komplett")
            cboMonat.Items.Add(LStr_Aktuelles_Jahr_mn5 & Strings.Space(1) & "komplett")
            'alle
            cboMonat.Items.Add("alle")


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Zeitraum_fuellen", ex, ex.Message, True, True)
        End Try
    End Sub

#End Region

    Private Sub PopulateContacts()

        Dim Contacts As BankingApplicationComponents.BACContacts
        Dim Kontakt As BankingApplicationComponents.BACContact

        Info_Zeile("INFO", "Die OnlineBanking-Kontakte werden ermittelt ...")

        Try
            Contacts = New BankingApplicationComponents.BACContactsClass()
            Contacts.Populate("")
            ' Clearing first keeps repeated calls from adding each contact twice.
            CbBankverbindung.Items.Clear()
            For Each Kontakt In Contacts
                CbBankverbindung.Items.Add(New Contact(Kontakt))
            Next
            If CbBankverbindung.Items.Count > 0 Then
                ' The saved index is used only if it fits the freshly filled list. A value of -1
                ' or an out-of-range index falls back to the first entry, and an empty list leaves
                ' nothing selected.
                If HBCINet.BAC.LastSelectedContact <> -1 AndAlso HBCINet.BAC.LastSelectedContact < CbBankverbindung.Items.Count Then
                    CbBankverbindung.SelectedIndex = HBCINet.BAC.LastSelectedContact
                Else
                    CbBankverbindung.SelectedIndex = 0
                End If
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "PopulateContacts", ex, ex.Message, True, True)

        End Try


    End Sub

#Region "Währung ändern()"

    ''' <summary>
    ''' Takes a 1-based currency number, while Waehrung_Nr is 0-based. For example, with Waehrung_Nr
    ''' = 1 the old value is 2: passing 2 returns without change, and passing 1 sets Waehrung_Nr to
    ''' 0.
    ''' </summary>
    Sub Währung_ändern(LInt_Neue_Währung As Integer)
        Dim LInt_alte_Währung As Integer = Waehrung_Nr + 1

        If LInt_alte_Währung = LInt_Neue_Währung Then
            Exit Sub
        End If

        ' This checks the global GBoo_Berechnung_läuft flag, not the MBoo_Berechnung_läuft flag
        ' used by Modul_beenden. While it is set, the change is dropped silently.
        If GBoo_Berechnung_läuft = True Then
            Exit Sub
        End If

        ' Values of 0 or less leave the currency unchanged.
        If LInt_Neue_Währung <= 0 Then
            Exit Sub
        End If

        Waehrung_Nr = LInt_Neue_Währung - 1

    End Sub

#End Region


End Class
