Partial Public Class Aktien_Depot
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In MDI mode every module shares the main window's ribbon, so each activation rebuilds it
    ''' for this module and makes its tab the current one.
    ''' </summary>
    Private Sub AktienDepot_Datenbank_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If GBoo_FensterMDIDarstellung_Depotverwaltung = True Then
            SetMode()
            Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strDepotverwaltung, Modul.Depotverwaltung, True, Me.pForm, Me.tp)
        End If
    End Sub

    ''' <summary>
    ''' Both branches must show the same captions and visibility rules. One drives the shared
    ''' main-menu ribbon in MDI mode, the other drives this form's own Ribbon1.
    ''' </summary>
    Public Sub SetMode()
        If GBoo_FensterMDIDarstellung_Depotverwaltung = True Then
            Dim NeueAnsicht As New FIMANAnsicht
            NeueAnsicht.Titel = "Depotverwaltung"
            NeueAnsicht.TabStart = True
            NeueAnsicht.GroupModul = True
            NeueAnsicht.GroupAktualisieren = True
            NeueAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
            NeueAnsicht.GroupEditieren = True
            NeueAnsicht.GroupEditierenNeu = True
            NeueAnsicht.GroupAktionen = True
            NeueAnsicht.TextNeu = "neuen Kauf beginnen"
            NeueAnsicht.TextHinzufuegen = "Kauf hinzufügen"
            NeueAnsicht.TextAendern = "Kauf ändern"
            NeueAnsicht.TextLoeschen = "Kauf löschen"
            NeueAnsicht.GroupEinstellungen = True
            NeueAnsicht.GroupAnsichtDrucken = True
            NeueAnsicht.GroupHilfe = True
            NeueAnsicht.GroupAktion1 = True
            NeueAnsicht.GroupAktion2 = False
            NeueAnsicht.GroupAktion3 = True
            NeueAnsicht.GroupAktion4 = False
            NeueAnsicht.GroupAktion5 = False
            NeueAnsicht.GroupAktion6 = True
            NeueAnsicht.Assistent = True
            NeueAnsicht.TextAktion1 = "Export speichern"
            NeueAnsicht.TextAktion3 = "Depot-Wertentwicklung"
            NeueAnsicht.TextAktion6 = "Depotübersicht"
            ' Change and delete follow MBoo_AenderungsModus and add follows
            ' MBoo_HinzufuegenModus, so only the buttons that fit the current edit state
            ' appear.
            NeueAnsicht.GroupEditierenAendern = MBoo_AenderungsModus
            NeueAnsicht.GroupEditierenHinzufuegen = MBoo_HinzufuegenModus
            NeueAnsicht.GroupEditierenLoeschen = MBoo_AenderungsModus
            Hauptmenue_MDIForm.SetMode(NeueAnsicht)
        Else
            RtDepotverwaltung.Text = "Depotverwaltung"
            RpModul.Visible = True
            RpEditieren.Visible = True
            RpRefresh.Visible = True
            RbModul.Text = My.Resources.SpracheRessource.strModulBeenden
            RbNeu.Text = "neuen Kauf beginnen"
            RbHinzufuegen.Text = "Kauf hinzufügen"
            RbAendern.Text = "Kauf ändern"
            RbLoeschen.Text = "Kauf löschen"
            RbExportSpeichern.Text = "Export speichern"
            RbWertentwicklung.Text = "Depot-Wertentwicklung"
            RbDepotuebersicht.Text = "Depotübersicht"
            RbAendern.Visible = MBoo_AenderungsModus
            RbHinzufuegen.Visible = MBoo_HinzufuegenModus
            RbLoeschen.Visible = MBoo_AenderungsModus
        End If
        ' This runs in both modes, after either ribbon has been set up.
        FIMANFarben.PanelAnpassung(Me.panMenueSuchen, FormArt.Standard, BorderStyle.None)
    End Sub

    Public Sub CreateSuchenTextBox()
        Dim tempItemTxtSuche As Integer = 5376
        Dim tempItemTxtSucheID As Integer = tempItemTxtSuche + 1
    End Sub


    Private Sub AktienDepot_Datenbank_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Column widths are saved in both modes. Window coordinates are only saved for a
        ' free-standing window, because in MDI mode the form lives in a tab.
        SpaltenbreiteSpeichern()
        If GBoo_FensterMDIDarstellung_Depotverwaltung = True Then
            Hauptmenue_Steuerung_Modul.TabSteuerungRemove(Me.pForm, Me.tp)
        Else
            Fenster_Koordinaten_speichern("Depotverwaltung", Me)
        End If
    End Sub

    Public Sub SpaltenbreiteSpeichern()
        ' The key "Depotverwaltung" must match the one used by Depot_Spalten_laden and the
        ' window coordinate calls, or the saved layout will not be found again.
        SpaltenBreite_speichern_Tabelle("Depotverwaltung", Me.LvAktien)
    End Sub


    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True 'Aufbauschwäche optimieren.

        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Standard)

        FIMANFarben.ButtonAnpassung(Me.btnVerkaufen, FormArt.Standard)

        FIMANFarben.ButtonAnpassung(Me.BtnSubMenueSicherungExport, FormArt.Standard)
        FIMANFarben.ButtonAnpassung(Me.BtnSubMenueImport, FormArt.Standard)
        FIMANFarben.ButtonAnpassung(Me.BtnSubMenueDepotwertentwicklung, FormArt.Standard)
        FIMANFarben.ButtonAnpassung(Me.BtnSubMenueDauerauftraege, FormArt.Standard)

        FIMANFarben.ButtonAnpassung(Me.BtnSubMenueEinstellungen, FormArt.Standard)
        FIMANFarben.ButtonAnpassung(Me.BtnSubMenueTabelleInZwischenablage, FormArt.Standard)

        FIMANFarben.ListViewAnpassung(Me.LvAktien, True, FormArt.Standard, False, False, FormName.AktienKurse_verwalten4)
        'TabPage festlegen
        FIMANFarben.TabPageAnpassung(Me.TpKaufpreise, True, FormArt.Standard)
        FIMANFarben.TabPageAnpassung(Me.TpKursberechnungen, True, FormArt.Standard)
        FIMANFarben.TabPageAnpassung(Me.TpVerkaufspreise, True, FormArt.Standard)

        FIMANFarben.ComboBoxAnpassung(Me.cboAktienart, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(Me.cboDepotNummer, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(Me.cboSortierung, FormArt.Standard)

        FIMANFarben.TabAnpassungen(Me.TcPreise, FormArt.Standard)

        FIMANFarben.Tablet_Textbox_Suchfeld(Me.TxtGesellschaft)


        FIMANFarben.RibbonAnpassung(Me.Ribbon1)
        FIMANFarben.PanelAnpassung(Me.PanServiceMenue, FormArt.Standard, BorderStyle.FixedSingle)
    End Sub

    Public Sub LayoutErstellen()
        Info_Zeile("DEBUG", "--- Depotverwaltung wurde aufgerufen ---")
        FIMANFarben.Schriftanpassung(Me.LvAktien, FormName.AktienKurse_verwalten4)
        If GBoo_FensterMDIDarstellung_Depotverwaltung = True Then
            Me.WindowState = FormWindowState.Maximized
        End If
        MBoo_jetzt_anzeigen = False
        ' The INI key comes from the form's Name property, so renaming the form silently
        ' starts a new setting.
        Me.MInt_AssistentenTitel_Window = INIFile.Auslesen("Fenster", Me.Name & "_" & "HILFE_ART")
        Me.TpKaufpreise.Select()
    End Sub

    Public Sub SpaltenErstellen()
        Depot_Spalten_laden("Depotverwaltung", LvAktien)

        ' Both depot combos list the same five depots in the same order, so an index means the
        ' same depot in either. Index 0 is always the main depot.
        With Me.cboDepotNummer
            .Items.Clear()
            .Items.Add("Hauptdepot")
            .Items.Add("Depot 1")
            .Items.Add("Depot 2")
            .Items.Add("Depot 3")
            .Items.Add("Depot 4")
            .SelectedIndex = 0
        End With
        With Me.Combo5
            .Items.Clear()
            .Items.Add("Hauptdepot")
            .Items.Add("Depot 1")
            .Items.Add("Depot 2")
            .Items.Add("Depot 3")
            .Items.Add("Depot 4")
            .SelectedIndex = 0
        End With
    End Sub


    Public Sub AktienArten()
        Dim lngZ As Integer

        Aktienart_Bestimmen()
        cboAktienart.Items.Clear()
        ' Because of the "- alle -" entry, share type n sits at index n + 1 here but at index
        ' n in Combo4. For example, GStr_Aktien_Art(3) is item 4 in cboAktienart and item 3 in
        ' Combo4.
        cboAktienart.Items.Add("- alle -")

        ' Eleven entries (0 to 10) are read, so GStr_Aktien_Art must hold at least that many
        ' after Aktienart_Bestimmen.
        For lngZ = 0 To 10
            cboAktienart.Items.Add(GStr_Aktien_Art(lngZ))
        Next lngZ
        cboAktienart.SelectedIndex = 0
        Me.Combo4.Items.Clear()
        For lngZ = 0 To 10
            Me.Combo4.Items.Add(GStr_Aktien_Art(lngZ))
        Next lngZ
        Me.Combo4.SelectedIndex = 0
    End Sub


    Public Sub Hilfe_Assistent(LBoo_Assistent_unterdruecken As Boolean)
        ' True only asks for suppression. The stored INI setting (default False) then decides.
        ' Passing False always shows the assistant.
        If LBoo_Assistent_unterdruecken = True Then LBoo_Assistent_unterdruecken = INIFile.Auslesen("Assistenten", "AktienDepot_Datenbank_Assistent", False, 4)
        If LBoo_Assistent_unterdruecken = False Then
            Dim frmAssi As New AssistentAllgemein
            frmAssi.ModulName = "Assistent für 'Depotverwaltung'"
            frmAssi.ModulVerwendung = "'Depotverwaltung' verwenden"
            frmAssi.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Depotverwaltung'"
            frmAssi.Info = "In diesem Modul werden die gekauften Aktien und Fonds verwaltet, die Sie selber erworben haben oder können ein Musterdepot verwalten. Dabei werden die Kurse aus der Datenbank geladen und Gewinne & Verluste aufgelistet. Jeder einzelne Kauf solle separat aufgeführt werden. Die aktuellen Aktienkurse werden aus der Kursverwaltung geladen."
            frmAssi.OfflineHilfe = "OFFLINE_HILFE_Depotverwaltung"

            frmAssi.Show()
            Vordergrund(frmAssi)
        End If
    End Sub


    Private Sub AktienDepot_Datenbank_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'Damit kein doppeltes Hauptfenster in der Windowsinstanz kommt.
        If GBoo_FensterMDIDarstellung_Depotverwaltung = True Then
            Me.pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(Me.pForm, Me, Me.tp)
            Me.PanDepotverwaltung.Dock = DockStyle.Fill
            Me.Ribbon1.Visible = False
            Me.Refresh()
        Else
            Me.Ribbon1.Visible = True
            Me.PanDepotverwaltung.Dock = DockStyle.None
            ' The panel is sized from the form. For example, a 1024 x 768 form with a
            ' 120-pixel ribbon gives a panel of 1004 x 588.
            Me.PanDepotverwaltung.Width = Me.Width - 20
            Me.PanDepotverwaltung.Height = Me.Height - Me.Ribbon1.Height - 60

            Fenster_Koordinaten_laden("Depotverwaltung", Me, 1024, 768)
            Me.Refresh()
        End If
        OKON()
        LayoutErstellen()


        ' The database is only opened here when GBoo_Aktien_Anzeige is False. Otherwise the
        ' existing GSQLServer is used by Auflisten below.
        If GBoo_Aktien_Anzeige = False Then
            Info_Zeile("DEBUG", "--- Aktien_Depot:AKTIEN_Datenbank_oeffnen/Load ---")
            GSQLServer = AKTIEN_Datenbank_oeffnen(False, False, ENU_FORMMODULE.AktienKurse_verwalten4, False)
        End If
        ' Modul_beenden refuses to close the window while this flag is True, so every True set
        ' here needs its matching False.
        MBoo_Berechnung_laeuft = True
        SpaltenErstellen()
        'Comboboxen initialisieren
        AktienArten()
        MBoo_Berechnung_laeuft = False
        Tabelle_darstellen(False, False, False)

        ' LayoutErstellen cleared this flag. It is set only after the first
        ' Tabelle_darstellen, so that first call runs with it still False.
        MBoo_jetzt_anzeigen = True

        MBoo_Berechnung_laeuft = True
        ' Both dates are set before the texts and the list are built, so those are based on
        ' today.
        DTPickerKaufdatum.Value = Now
        DTPickerHeute.Value = Now
        Texte_Anzeigen_AktienDepot_Datenbank()
        Auflisten(GSQLServer, True, MStr_Sortierung)
        Aufgaben_in_Reg_schreiben("TradingDepot", Now)

        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Depotverwaltung")
        ' Periodic redrawing only runs when the global update setting allows it.
        Me.TimerUpdate_Darstellung.Enabled = GBoo_Update_Depotverwaltung
        CreateSuchenTextBox()
        MBoo_Berechnung_laeuft = False
        SortierungenAuflisten()
        OKOFF()
    End Sub


    Public Sub Modul_beenden()
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Depotverwaltung", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True)
        End If
    End Sub

    Private Sub Image3_Click()
        Depot_Hinzufügen(GSQLServer)
    End Sub


    Private Sub Image4_Click()
        Depot_Aendern()
    End Sub

    ''' <summary>
    ''' This is the public entry point for deleting a purchase. It goes through Command10_Click
    ''' to Depot_Loeschen.
    ''' </summary>
    Public Sub Image5_Click()
        Command10_Click()
    End Sub

    Private Sub Command10_Click()
        Depot_Loeschen(GSQLServer)
    End Sub


    Private Sub Image6_Click()
        Depot_Neu()
    End Sub

    Public Sub Depot_drucken()
        ' These defaults are placed in the dialog first. The printer object below reads the
        ' values back after the dialog closes, so user changes take effect.
        Einstellungen_Drucker.Ueberschrift = "Depotübersicht"

        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Drawing.Color.LightBlue
        Einstellungen_Drucker.SizeColumn = UserControls.PrintListView.SizeColumn.AutoSize
        If Einstellungen_Drucker.ShowDialog() = DialogResult.Cancel Then Exit Sub
        ' A new PrintListView is built on every call, so it always prints the rows LvAktien
        ' holds at that moment.
        Me.PrintListView = New UserControls.PrintListView(Me.LvAktien)
        With Me.PrintListView
            .AutoSizeColumn = Einstellungen_Drucker.SizeColumn
            .Landscape = Einstellungen_Drucker.Landscape
            .Ueberschrift = Einstellungen_Drucker.Ueberschrift
            .HeaderColor = Einstellungen_Drucker.Farbe
            .GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
            .Preview(Einstellungen_Drucker.Drucker)
        End With
    End Sub


End Class
