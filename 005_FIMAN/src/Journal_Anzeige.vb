Imports System.Web
Imports Microsoft.VisualBasic.FileIO.FileSystem

Imports FIMAN.FIBU_Modul
Imports FIMAN.Dokument_Modul

Public Class Journal_Anzeige
    ''' <summary>
    ''' This tab page is registered with the main window on Load and removed on FormClosing.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strJournal)
    Dim pForm As Hauptmenue_MDIForm
    Dim MInt_von As Integer
    Dim MInt_gedruckt As Integer
    Dim MInt_SortierNummer As Integer
    Dim MBoo_Sortierte_Ausgabe As Boolean
    Dim MInt_KontoZeilen_Anzahl As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so this array has 10001 elements, 0 to 10000.
    ''' </summary>
    Dim MT_JournalZeile(10000) As FIBU_Modul.TYPE_DEF_JOURNALZEILEKONTO

    Dim PrintListView As PrintListView = New PrintListView()
    Dim MInt_Update_Zaehler As Integer

    Dim MBoo_Berechnung_laeuft As Boolean = False

    ''' <summary>
    ''' Load replaces this with "joDatum" through Sortierung_waehlen(2).
    ''' </summary>
    Dim MStr_SortierSpalte As String = "joDatum,joBeleg"
    Dim MBoo_AendernErlaubt As Boolean = False
    Dim MBoo_CopyClipboard As Boolean = False

    Public Sub CreateSuchenTextBox()
        Dim Konst As Integer = 5376
        Dim iForm As Integer = Konst + 1
    End Sub
    Public Sub CreateTravelButton()
    End Sub

    Public Sub Modul_beenden()
        Journal_close()
    End Sub
    Sub Journal_close()
        FIBU_Modul.GBoo_Offen_Journal_Anzeige = False
        ' The open flag is cleared even when the close is refused because a calculation is
        ' running.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            HelperModul.Agenten_Speak("Journal", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.")
        End If

    End Sub
    Sub Button2_Click(sender As Object, e As EventArgs)
        Journal_Suchen()
    End Sub
    Public Sub Journal_Suchen()
        Dim LStr_Such As String
        Dim LStr_Jahr As String
        Try

            ' The flag is set before the modal search dialog opens.
            FIMANParameter.GBoo_Modale_Ansicht = True
            Suche.ShowDialog()

            If Not Suche.Cancel Then
                FIMANParameter.GBoo_Modale_Ansicht = False
                OKON()
                LStr_Such = Suche.Suchbegriff
                SuchenTextBox.Text = LStr_Such
                LStr_Jahr = CboJahre.Text
                ' The search term from the dialog is copied into SuchenTextBox, so later reloads
                ' repeat the same search.
                Journal_auflisten(LStr_Jahr, LStr_Such, GSQLServer)
            Else
                'Suche wurde abgebrochen
                FIMANParameter.GBoo_Modale_Ansicht = False
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Journal_Suchen", ex, ex.Message, True, True)
        End Try
        OKOFF()
    End Sub
    ''' <summary>
    ''' This always reloads for the year in CboJahre, whatever ChkAktuellesJahr is set to.
    ''' </summary>
    Public Sub Journal_aktualisieren()
        Dim LStr_Jahr As String
        Dim LStr_Suche As String
        Try
            LStr_Jahr = CboJahre.Text
            LStr_Suche = SuchenTextBox.Text
            Journal_auflisten(LStr_Jahr, LStr_Suche, GSQLServer)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Journal_aktualisieren", ex, ex.Message, True, True)
        End Try
    End Sub

    Public Sub Journal_aendern()
        Dim LStr_Jahr As String

        LStr_Jahr = CboJahre.Text
        If LStr_Jahr = GStr_BuchungsJahr Then
            Try
                If (LvJournal.SelectedItems.Count > 0) Then
                    Dim LStr_Buchungsjahr As String
                    ' SubItems(3) holds the date as "dd.MM.yyyy", so its last four characters are
                    ' the posting year. This check and the one on CboJahre must both match
                    ' GStr_BuchungsJahr before the change form opens.
                    LStr_Buchungsjahr = Helper.RightS(LvJournal.SelectedItems(0).SubItems(3).Text, 4)
                    If LStr_Buchungsjahr = GStr_BuchungsJahr Then
                        Dim T_id As Integer = Helper.Get_Tag(LvJournal)
                        If T_id > 0 Then
                            Aendern_Buchung.ID = T_id
                            Aendern_Buchung.Show()
                            Aendern_Buchung.TopMost = True
                        Else
                            HelperModul.Agenten_Speak("Änderung", "Sie müssen erst eine Buchung auswählen, die geändert werden soll.")
                        End If
                    Else
                        HelperModul.Agenten_Speak("Änderung", "Eine Änderung ist nur am aktuellen Buchungsjahr möglich.")
                    End If
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Journal_aendern", ex, ex.Message, True, True)
            End Try

        Else
            HelperModul.Agenten_Speak("Änderung", "Eine Änderung ist nur am aktuellen Buchungsjahr möglich.")
        End If
    End Sub

    Public Sub Journal_drucken()
        Einstellungen_Drucker.Ueberschrift = My.Resources.SpracheRessource.strJournal
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.No
        Einstellungen_Drucker.ShowDialog()

        ' A new PrintListView is built each time, so it prints the rows currently in LvJournal.
        Me.PrintListView = New PrintListView(Me.LvJournal)

        OKON()
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        OKOFF()
    End Sub

    Private Sub Journal_Anzeige_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        SetMode()
        ' Activated re-applies this form's ribbon layout and tab each time the form becomes
        ' active.
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strJournal, Modul.FIBUJournal, True, pForm, tp)
    End Sub

    Public Sub SetMode()
        Dim LAnsicht As New FIMANAnsicht
        LAnsicht.Titel = My.Resources.SpracheRessource.strJournal
        LAnsicht.TabStart = True
        LAnsicht.GroupModul = True
        LAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        LAnsicht.GroupAnsichtDrucken = True
        LAnsicht.GroupAktualisieren = True
        LAnsicht.GroupEditieren = MBoo_AendernErlaubt

        LAnsicht.GroupEditierenAendern = MBoo_AendernErlaubt
        LAnsicht.TextAendern = "Buchung ändern"

        LAnsicht.GroupEditierenHinzufuegen = False
        LAnsicht.GroupEditierenNeu = False
        LAnsicht.GroupEditierenLoeschen = False
        LAnsicht.GroupAktionen = True
        LAnsicht.GroupAktion1 = True
        LAnsicht.GroupAktion2 = True
        ' The clipboard action appears only while a selected row has been shown and no reload has
        ' happened since.
        If MBoo_CopyClipboard = True Then
            LAnsicht.TextAktion3 = "in Zwischenablage"
            LAnsicht.GroupAktion3 = True
        Else
            LAnsicht.GroupAktion3 = False
        End If

        LAnsicht.Assistent = True

        LAnsicht.TextAktion1 = My.Resources.SpracheRessource.strSuchen
        LAnsicht.TextAktion2 = "Standardbreite"

        LAnsicht.GroupHilfe = True
        LAnsicht.Hilfe = True
        LAnsicht.Assistent = True
        Hauptmenue_MDIForm.SetMode(LAnsicht)
    End Sub
    Private Sub Journal_Anzeige_CursorChanged(sender As Object, e As EventArgs) Handles MyBase.CursorChanged
    End Sub

    Private Sub Journal_Anzeige_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim ret As Integer
        ' This setting goes to the FIMANini file. Load reads it from there.
        ret = INIFile.Schreiben("Fenster", "Einzeilig", chkEinzeilig.Checked, INIFile.ENUM_INIPROFIL.LOKAL_0)
        SpaltenbreiteSpeichern()
        ' The tab registered by TabSteuerung in Load is removed here when the form closes.
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Sub SpaltenbreiteSpeichern()
        Dim MeineSpalte As Integer
        Dim With1 As ListView = Me.LvJournal
        Dim ret As Integer
        ' Column keys are 1-based and padded to two digits, so column index 0 is stored under
        ' "NET_Journal_TAB_SPALTE01". RightS keeps this correct up to 99 columns.
        For MeineSpalte = 1 To With1.Columns.Count
            ret = INIFile.Schreiben("Fenster", "NET_Journal_TAB_SPALTE" & Helper.RightS("00" & Helper.Trim(MeineSpalte.ToString), 2), With1.Columns(MeineSpalte - 1).Width, INIFile.ENUM_INIPROFIL.LOKAL_0)
        Next
        With1 = Nothing
    End Sub

    Public Sub StandardBreiten()
        Dim With1 As ListView = LvJournal
        ' Only columns 0 to 10 are reset here. The last two keep their current width.
        With1.Columns(0).Width = 0
        With1.Columns(1).Width = 70
        With1.Columns(2).Width = 60
        With1.Columns(3).Width = 115
        With1.Columns(4).Width = 70
        With1.Columns(5).Width = 90
        With1.Columns(6).Width = 400
        With1.Columns(7).Width = 150
        With1.Columns(8).Width = 120
        With1.Columns(9).Width = 108
        With1.Columns(10).Width = 110
        With1.Refresh()
        With1 = Nothing

    End Sub

    Public Sub FarbenFestlegen()
        'DoubleBuffer Scrollen des Listviews 
        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungForm(Me)
        FIMANFarben.SchriftanpassungenAlle(Me)
        FIMANFarben.ListViewAnpassung(LvJournal)
        FIMANFarben.TabAnpassungen(TabAdresseDokument)

        FIMANFarben.TabPageAnpassung(PagDokument)
        FIMANFarben.ButtonAnpassung(btnSuchenLoeschen)
        FIMANFarben.ButtonAnpassung(BtnDokumentHinzufuegen)
        FIMANFarben.ButtonAnpassung(BtnDokumentAnsehen)
        FIMANFarben.ButtonAnpassung(BtnDokumentSave)
        FIMANFarben.ButtonAnpassung(BtnLink, , False)
        FIMANFarben.Tablet_TextBox(CboJahre)
        FIMANFarben.Tablet_Textbox_Suchfeld(SuchenTextBox)
    End Sub
    Private Sub Journal_Anzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ret As Integer
        Dim LInt_Sortierung As Integer

        Try
            pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

            Dim LStr_Jahr As String = ""

            ' 0 means ascending and any other value descending. The radio button handlers write
            ' the same key.
            LInt_Sortierung = INIFile.Auslesen("Fenster", "SortierrichtungJournal", 0, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
            If LInt_Sortierung = 0 Then
                Me.rbSortierungASC.Checked = True
            Else
                Me.rbSortierungDESC.Checked = True
            End If

            ' chkEinzeilig is set before the first listing, so the initial rows use the saved line
            ' mode.
            chkEinzeilig.Checked = INIFile.Auslesen("Fenster", "Einzeilig", False, INIFile.ENUM_INIPROFIL.LOKAL_0)
            GBoo_Offen_Journal_Anzeige = True
            Info_Zeile("DEBUG", "--- Das Journal wurde aufgerufen ---")
            Text_leer()
            SortierReihenFolge()
            Jahre_auflisten(CboJahre)
            Helper.SpaltenBreite_laden_Tabelle("Journal1", LvJournal)
            LStr_Jahr = CboJahre.Text
            ' This call fills the list for the first time. It must come after Jahre_auflisten,
            ' because it reads the year from CboJahre.
            Sortierung_waehlen(2)
            Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Journal")


            ' The timer only counts minutes. The actual reload interval comes from
            ' GInt_Update_Zeit in the tick handler.
            TimerUpdate_Darstellung.Enabled = FIMANParameter.GBoo_Update_Journal
            CreateSuchenTextBox()
            CreateTravelButton()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Journal_Anzeige_Load", ex, ex.Message, True, True)
        End Try
        ' The wait cursor is turned off even when Load fails.
        OKOFF()
    End Sub
    Sub Hilfe_Assistent()
        Dim LAssistent As New AssistentAllgemein

        LAssistent.ModulName = "Assistent für 'Journal'"
        LAssistent.ModulVerwendung = "'Journal' verwenden"

        LAssistent.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Journal'"
        Dim LInfo As String
        LInfo = "Im Journal werden alle Buchungen eines Jahres aufgelistet. Für Änderungen steht die STORNO-Funktion zur Verfügung, da direkte Änderungen durch das Gesetz nicht vorgenommen werden dürfen."
        LAssistent.Info = LInfo
        LAssistent.OfflineHilfe = "OFFLINE_HILFE_Journal"
        LAssistent.Show()
        Vordergrund(LAssistent, VordergrundArt.BringToFront)


    End Sub
    Sub SortierReihenFolge()
        Me.Combo3.Items.Clear()
        Me.Combo3.Items.Add("Beleg")
        Me.Combo3.Items.Add("Datum")
        Me.Combo3.Items.Add("Soll-Konto")
        Me.Combo3.Items.Add("Haben-Konto")
        Me.Combo3.Items.Add("Betrag")
        Me.Combo3.Items.Add("Text")
        Me.Combo3.Items.Add("K")
        Me.Combo3.SelectedIndex = 0
        MBoo_Sortierte_Ausgabe = False
    End Sub

    Public Sub Journal_auflisten(LStr_Suchbegriff As String, LSQLServer As SQLDatenbank)
        Try
            OKON()
            Dim JournalListe As List(Of FIMANJournal)

            Dim LStr_SortierRichtung As String

            LStr_SortierRichtung = "ASC"
            If Me.rbSortierungASC.Checked Then
                LStr_SortierRichtung = "ASC"
            Else
                LStr_SortierRichtung = "DESC"
            End If

            ' This overload has no year parameter. Suchen_ausfuehren uses it when ChkAktuellesJahr
            ' is unchecked, to search across all years.
            JournalListe = FIMANJournal.ReadListeSuchbegriff(LStr_Suchbegriff, MStr_SortierSpalte, GSQLServer, FIMANMandant.GMandant, LStr_SortierRichtung)
            Journal_auflisten_Darstellung(JournalListe, LSQLServer)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Journal_auflisten", ex, ex.Message, True, True)
        End Try
        Info_Zeile("", "", "")
        OKOFF()
    End Sub
    Sub Journal_auflisten_Darstellung(JournalListe As List(Of FIMANJournal), LSQLServer As SQLDatenbank)
        Dim lfd_nr As Integer
        Dim LStr_Text As String = ""
        Dim LStr_Buchung As String
        Dim LStr_Betrag As String
        Dim LStr_Kontrolle As String

        Dim LStr_Bemerkung As String = ""

        Dim LStr_Stapel As String = ""
        Dim LStr_Dokument As String = ""

        Dim LStr_Steuerrelevanz As String = ""
        Dim LStr_Adresse As String = ""
        Dim LStr_Quelle As String = ""
        Try
            LvJournal.Items.Clear()
            'Textvariablen für die Darstellung definieren
            Dim WhileCounter As Integer
            Me.BtnDokumentAnsehen.Visible = False
            ' Items.Clear drops the selection, so the clipboard action is turned off until a row
            ' is selected again. The ribbon reflects this the next time SetMode runs.
            Me.MBoo_CopyClipboard = False

            ' An empty result leaves the list empty but still blanks the detail labels below.
            If JournalListe.Count > 0 Then
                WhileCounter = 0
                For Each Journalzeile As FIMANJournal In JournalListe

                    WhileCounter += 1

                    Dim LStr_Soll_Konto_Einzel As String = Journalzeile.SollKontoEinzelbuchung_Erstellung
                    Dim LStr_Haben_Konto_Einzel As String = Journalzeile.HabenKontoEinzelbuchung_Erstellung

                    'Journalzeile beschreiben
                    Dim LItem As New ListViewItem(WhileCounter.ToString)

                    LItem.SubItems.Add(Journalzeile.ID.ToString)
                    LItem.SubItems.Add(Journalzeile.Beleg)
                    LItem.SubItems.Add(Format$(Journalzeile.Datum, "dd.MM.yyyy"))
                    LItem.SubItems.Add(LStr_Soll_Konto_Einzel)
                    LItem.SubItems.Add(LStr_Haben_Konto_Einzel)
                    LStr_Betrag = Helper.Zahlformat(Journalzeile.BetragEinzelbuchung)
                    LItem.SubItems.Add(LStr_Betrag)

                    ' The text column is built when the list is filled. Toggling chkEinzeilig
                    ' therefore needs a full reload to switch between one line and up to three.
                    ' Text2 and Text3 are added only when they hold more than whitespace.
                    LStr_Text = FIMANParameter.GStr_PlatzVorSpalte & Journalzeile.Text1
                    If chkEinzeilig.Checked = False Then
                        If Trim(Journalzeile.Text2) <> "" Then
                            LStr_Text = LStr_Text & vbCrLf & FIMANParameter.GStr_PlatzVorSpalte & Journalzeile.Text2
                        End If
                        If Trim(Journalzeile.Text3) <> "" Then
                            LStr_Text = LStr_Text & vbCrLf & FIMANParameter.GStr_PlatzVorSpalte & Journalzeile.Text3
                        End If
                    End If
                    LItem.SubItems.Add(LStr_Text)

                    LStr_Adresse = ""
                    ' A key of 0 or less means no address, and no lookup is made.
                    Dim Schluessel As Integer = Journalzeile.Adresse_Schluessel
                    If Schluessel > 0 Then
                        LStr_Adresse = FIMANAdresse.Adresse_Schluessel_ID(Schluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    End If
                    LItem.SubItems.Add(LStr_Adresse)

                    LStr_Quelle = Buchungsquelle_Text(Journalzeile.Buchungsquelle)
                    LItem.SubItems.Add(LStr_Quelle)

                    LStr_Dokument = ""
                    ' The document lookup has its own Try, so a failure is reported and the row is
                    ' still added with an empty document cell.
                    Try

                        LStr_Dokument = HelperModul.Dokument_darstellen(Journalzeile.ID, eQuelle.Buchung, LSQLServer, FIMANMandant.GMandant)
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Journal_auflisten_Dokument", ex, ex.Message, True, True)
                    End Try
                    LItem.SubItems.Add(LStr_Dokument)

                    LStr_Steuerrelevanz = ""

                    Try
                        If Journalzeile.Steuerrelevanz Then
                            LStr_Steuerrelevanz = Journalzeile.SteuerrelevanzKategorie
                        End If

                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Journal_Anzeige:Joournal_auflisten_Darstellung", ex, ex.Message, True, True)
                    End Try
                    LItem.SubItems.Add(LStr_Steuerrelevanz)

                    If Journalzeile.Kontrolle Then
                        LStr_Kontrolle = "X"
                    Else
                        LStr_Kontrolle = ""
                    End If

                    LItem.SubItems.Add(LStr_Kontrolle)

                    ' The journal ID in the tag is what Get_Tag reads back for the detail view,
                    ' the change form, the check mark and document saving. Row position is never
                    ' used as the key.
                    LItem.Tag = Journalzeile.ID
                    ' LvJournal has ShowItemToolTips set, so hovering a row shows its running
                    ' number.
                    LItem.ToolTipText = WhileCounter.ToString

                    Me.LvJournal.Items.Add(LItem)
                Next
            End If

            lblSollKonto1.Text = ""
            lblSollBetrag1.Text = ""
            lblHabenKonto1.Text = ""
            lblHabenBetrag1.Text = ""
            lblWaehrung1.Text = ""
            lblSollKonto2.Text = ""
            lblSollBetrag2.Text = ""
            lblHabenKonto2.Text = ""
            lblHabenBetrag2.Text = ""

            lblSollKonto3.Text = ""
            lblSollBetrag3.Text = ""
            lblHabenKonto3.Text = ""
            lblHabenBetrag3.Text = ""

            lblSollKonto4.Text = ""
            lblSollBetrag4.Text = ""
            lblHabenKonto4.Text = ""
            lblHabenBetrag4.Text = ""

            lblSollKonto5.Text = ""
            lblSollBetrag5.Text = ""
            lblHabenKonto5.Text = ""
            lblHabenBetrag5.Text = ""

            lblSollKonto6.Text = ""
            lblSollBetrag6.Text = ""
            lblHabenKonto6.Text = ""
            lblHabenBetrag6.Text = ""

            lblSollKonto7.Text = ""
            lblSollBetrag7.Text = ""
            lblHabenKonto7.Text = ""
            lblHabenBetrag7.Text = ""

            lblSollKonto8.Text = ""
            lblSollBetrag8.Text = ""
            lblHabenKonto8.Text = ""
            lblHabenBetrag8.Text = ""

            ' Journal_close refuses to close while this flag is True. It is reset here once the
            ' list has been rebuilt.
            MBoo_Berechnung_laeuft = False
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Journal_auflisten_Darstellung", ex, ex.Message, True, True)
        End Try
    End Sub
    'Listview mit allen Journalzeilen aufbauen
    Public Sub Journal_auflisten(LStr_Jahr As String, LStr_Suchbegriff As String, LSQLServer As SQLDatenbank)
        Try
            OKON()
            Dim JournalListe As List(Of FIMANJournal)
            Dim LStr_SortierRichtung As String
            LStr_SortierRichtung = "ASC"
            If Me.rbSortierungASC.Checked Then
                LStr_SortierRichtung = "ASC"
            Else
                LStr_SortierRichtung = "DESC"
            End If
            Dim i_Berechtigung As Integer = 0
            ' An empty search term uses the overload without a term, so all postings of the year
            ' are listed.
            If LStr_Suchbegriff <> "" Then
                JournalListe = FIMANJournal.ReadListeSuchbegriff(LStr_Suchbegriff, MStr_SortierSpalte, LStr_Jahr, GSQLServer, FIMANMandant.GMandant, LStr_SortierRichtung, i_Berechtigung)
            Else
                JournalListe = FIMANJournal.ReadListeSuchbegriff(MStr_SortierSpalte, LStr_Jahr, GSQLServer, FIMANMandant.GMandant, LStr_SortierRichtung, i_Berechtigung)
            End If

            Journal_auflisten_Darstellung(JournalListe, LSQLServer)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Journal_auflisten", ex, ex.Message, True, True)
        End Try
        Info_Zeile("", "", "")
        OKOFF()
    End Sub

    Public Sub Text_leer()
        lblSollKonto1.Text = ""
        lblSollBetrag1.Text = ""
        lblHabenKonto1.Text = ""
        lblHabenBetrag1.Text = ""
        lblWaehrung1.Text = ""

        lblSollKonto2.Text = ""
        lblSollBetrag2.Text = ""
        lblHabenKonto2.Text = ""
        lblHabenBetrag2.Text = ""

        lblSollKonto3.Text = ""
        lblSollBetrag3.Text = ""
        lblHabenKonto3.Text = ""
        lblHabenBetrag3.Text = ""

        lblSollKonto4.Text = ""
        lblSollBetrag4.Text = ""
        lblHabenKonto4.Text = ""
        lblHabenBetrag4.Text = ""

    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Journal")
    End Sub

    Private Sub chkEinzeilig_Click(sender As Object, e As EventArgs) Handles chkEinzeilig.Click
        Dim LStr_Jahr As String = Trim(CboJahre.Text)
        Dim LStr_Suche As String = SuchenTextBox.Text
        Journal_auflisten(LStr_Jahr, LStr_Suche, GSQLServer)
    End Sub
    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles CboJahre.Click
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboJahre.SelectedIndexChanged
    End Sub

    Private Sub TimerUpdate_Darstellung_Tick(sender As Object, e As EventArgs) Handles TimerUpdate_Darstellung.Tick
        Dim LStr_Jahr As String

        If FIMANParameter.GBoo_Update_Journal Then
            MInt_Update_Zaehler = MInt_Update_Zaehler + 1
            ' The counter is reset to 0, so every reload takes the same number of ticks. With
            ' GInt_Update_Zeit 5 and the 60000 ms interval, each reload comes after 5 minutes.
            If MInt_Update_Zaehler >= FIMANParameter.GInt_Update_Zeit Then
                HelperModul.Info_Zeile("INFO", "Das Journal wird aktualisiert.")
                Dim LStr_Suche As String
                LStr_Jahr = Helper.Trim(CboJahre.Text)
                LStr_Suche = SuchenTextBox.Text
                Journal_auflisten(LStr_Jahr, LStr_Suche, GSQLServer)
                MInt_Update_Zaehler = 0
            End If
        End If
    End Sub

    Private Sub SuchenButton_Click(sender As Object, e As EventArgs)
        Dim LStr_Jahr As String
        Dim LStr_Such As String

        OKON()
        LStr_Such = SuchenTextBox.Text

        LStr_Jahr = Trim(CboJahre.Text)

        Journal_auflisten(LStr_Jahr, LStr_Such, GSQLServer)
        OKOFF()
    End Sub

    Private Sub SuchenZurueck_Click(sender As Object, e As EventArgs)
        SuchenTextBox.Text = ""
        SuchenButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Maps a sort index to the database column handed to ReadListeSuchbegriff. These names must be
    ''' real column names. An index outside 0 to 7 keeps the previous sort column but sets the
    ''' button text to just "Sortierung nach ". LBoo_Jahres_Waehlen is always True, so every call
    ''' reloads the list.
    ''' </summary>
    Public Sub Sortierung_waehlen(LInt_Spalte As Integer)
        Try
            Dim LBoo_Jahres_Waehlen As Boolean = True
            Dim LStr_SortierText As String = "Sortierung nach "
            Select Case LInt_Spalte
                Case 0
                    MStr_SortierSpalte = "jo_ID"
                    LStr_SortierText = LStr_SortierText & "ID"
                Case 1
                    MStr_SortierSpalte = "joBeleg"
                    LStr_SortierText = LStr_SortierText & "Beleg"
                Case 2
                    MStr_SortierSpalte = "joDatum"
                    LStr_SortierText = LStr_SortierText & "Datum"
                Case 3
                    MStr_SortierSpalte = "joSollKontoEinzelbuchung"
                    LStr_SortierText = LStr_SortierText & "Sollbuchung"
                Case 4
                    MStr_SortierSpalte = "joHabenKontoEinzelbuchung"
                    LStr_SortierText = LStr_SortierText & "Habenbuchung"
                Case 5
                    MStr_SortierSpalte = "joBetragEinzelbuchung"
                    LStr_SortierText = LStr_SortierText & "Betrag"
                Case 6
                    MStr_SortierSpalte = "joText1"
                    LStr_SortierText = LStr_SortierText & "Text 1"
                Case 7
                    MStr_SortierSpalte = "joKontrolle"
                    LStr_SortierText = LStr_SortierText & "Kontrollhaken"
            End Select
            Me.btnSortierung.Text = LStr_SortierText
            If LBoo_Jahres_Waehlen = True Then
                Dim LStr_Jahr As String
                Dim LStr_Suchbegriff As String
                LStr_Jahr = Helper.Trim(CboJahre.Text)
                LStr_Suchbegriff = SuchenTextBox.Text
                Journal_auflisten(LStr_Jahr, LStr_Suchbegriff, GSQLServer)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Journal_Sortierung_waehlen", ex, ex.Message, True, True)
        End Try
    End Sub

    Private Sub lbJournal_ColumnClick(sender As Object, e As ColumnClickEventArgs)
        Dim LBoo_Jahres_Waehlen As Boolean = True
        Sortierung_waehlen(e.Column)
    End Sub

    Private Sub lbJournal_ColumnReordered(sender As Object, e As ColumnReorderedEventArgs)

    End Sub

    Private Sub SuchenTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SuchenTextBox.KeyPress
        Dim LInt_ASCII As Integer
        LInt_ASCII = Asc(e.KeyChar)
        Select Case LInt_ASCII
            ' Character 13 is Enter, which starts the search.
            Case 13
                Suchen_ausfuehren()
        End Select
        HelperModul.BingBlogger(e)
    End Sub

    Public Sub Suchen_ausfuehren()
        Dim LStr_Such As String
        Dim LStr_Jahr As String
        OKON()
        Try

            LStr_Such = SuchenTextBox.Text
            LStr_Jahr = Trim(CboJahre.Text)
            ' When checked, the search is limited to the year in CboJahre. Otherwise all years are
            ' searched.
            If ChkAktuellesJahr.Checked Then
                Journal_auflisten(LStr_Jahr, LStr_Such, GSQLServer)
            Else
                Journal_auflisten(LStr_Such, GSQLServer)

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Journal_Suchen_ausfuehren", ex, ex.Message, True, True)
        End Try
        OKOFF()
    End Sub

    ''' <summary>
    ''' Clearing the term and searching again follows ChkAktuellesJahr, just like Enter in the
    ''' search box.
    ''' </summary>
    Private Sub btnSuchenLoeschen_Click(sender As Object, e As EventArgs) Handles btnSuchenLoeschen.Click
        SuchenTextBox.Text = ""

        Suchen_ausfuehren()
    End Sub


    Private Sub lbJournal_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Colours are applied after InitializeComponent, because the controls must exist first.
        Me.FarbenFestlegen()

    End Sub

    Public Sub JournalZeile_anzeigen()
        Dim LInt_Start As Integer
        Dim LStr_Betrag As String

        Try
            Me.BtnDokumentHinzufuegen.Visible = False
            Me.BtnDokumentAnsehen.Visible = False

            ' With no selection, only the document buttons are hidden and the detail panel keeps
            ' its old text.
            If LvJournal.SelectedItems.Count > 0 Then
                LInt_Start = Helper.Get_Tag(LvJournal)

                ' These flags enable "Buchung ändern" and the clipboard action. SetMode must run
                ' after they are set for the ribbon to show them.
                MBoo_AendernErlaubt = True
                MBoo_CopyClipboard = True

                Me.SetMode()

                Dim LInt_ID As Integer = Helper.Get_Tag(LvJournal)

                Dim LFIMANJournal As New FIMANJournal
                Dim LBoo_Result As Boolean = False
                ' If Read fails, the error is shown and the labels keep the previous posting's
                ' values.
                LBoo_Result = LFIMANJournal.Read(LInt_ID, GSQLServer, FIMANMandant.GMandant)
                If LBoo_Result Then
                    ' Str puts a leading space before a non-negative number: booking 41 (its
                    ' journal ID in the tag, as the Nr. column shows it) reads " 41:".
                    Me.Bezeichnung8.Text = Str(MInt_von + LInt_Start) & ":" &
                        LFIMANJournal.Text1 & vbCr & LFIMANJournal.Text2 & vbCr & LFIMANJournal.Text3
                    ToolTip1.ToolTipTitle = "Konto"
                    lblSollKonto1.Text = LFIMANJournal.SollKonto1Doppelbuchung


                    lblSollBetrag1.Text = Helper.Zahlformat(LFIMANJournal.BetragSoll1Doppelbuchung)

                    lblHabenKonto1.Text = LFIMANJournal.HabenKonto1Doppelbuchung

                    lblHabenBetrag1.Text = Helper.Zahlformat(LFIMANJournal.BetragHaben1Doppelbuchung)
                    lblWaehrung1.Text = LFIMANJournal.Waehrung
                    lblSollKonto2.Text = LFIMANJournal.SollKonto2Doppelbuchung
                    lblSollBetrag2.Text = Helper.Zahlformat(LFIMANJournal.BetragSoll2Doppelbuchung)
                    lblHabenKonto2.Text = LFIMANJournal.HabenKonto2Doppelbuchung
                    lblHabenBetrag2.Text = Helper.Zahlformat(LFIMANJournal.BetragHaben2Doppelbuchung)

                    lblSollKonto3.Text = LFIMANJournal.SollKonto3Doppelbuchung
                    lblSollBetrag3.Text = Helper.Zahlformat(LFIMANJournal.BetragSoll3Doppelbuchung)
                    lblHabenKonto3.Text = LFIMANJournal.HabenKonto3Doppelbuchung
                    lblHabenBetrag3.Text = Helper.Zahlformat(LFIMANJournal.BetragHaben3Doppelbuchung)

                    lblSollKonto4.Text = LFIMANJournal.SollKonto4Doppelbuchung
                    lblSollBetrag4.Text = Helper.Zahlformat(LFIMANJournal.BetragSoll4Doppelbuchung)
                    lblHabenKonto4.Text = LFIMANJournal.HabenKonto4Doppelbuchung
                    lblHabenBetrag4.Text = Helper.Zahlformat(LFIMANJournal.BetragHaben4Doppelbuchung)

                    lblSollKonto5.Text = LFIMANJournal.SollKonto5Doppelbuchung
                    lblSollBetrag5.Text = Helper.Zahlformat(LFIMANJournal.BetragSoll5Doppelbuchung)
                    lblHabenKonto5.Text = LFIMANJournal.HabenKonto5Doppelbuchung
                    lblHabenBetrag5.Text = Helper.Zahlformat(LFIMANJournal.BetragHaben5Doppelbuchung)

                    lblSollKonto6.Text = LFIMANJournal.SollKonto6Doppelbuchung
                    lblSollBetrag6.Text = Helper.Zahlformat(LFIMANJournal.BetragSoll6Doppelbuchung)
                    lblHabenKonto6.Text = LFIMANJournal.HabenKonto6Doppelbuchung
                    lblHabenBetrag6.Text = Helper.Zahlformat(LFIMANJournal.BetragHaben6Doppelbuchung)

                    lblSollKonto7.Text = LFIMANJournal.SollKonto7Doppelbuchung
                    lblSollBetrag7.Text = Helper.Zahlformat(LFIMANJournal.BetragSoll7Doppelbuchung)
                    lblHabenKonto7.Text = LFIMANJournal.HabenKonto7Doppelbuchung
                    lblHabenBetrag7.Text = Helper.Zahlformat(LFIMANJournal.BetragHaben7Doppelbuchung)

                    lblSollKonto8.Text = LFIMANJournal.SollKonto8Doppelbuchung
                    lblSollBetrag8.Text = Helper.Zahlformat(LFIMANJournal.BetragSoll8Doppelbuchung)
                    lblHabenKonto8.Text = LFIMANJournal.HabenKonto8Doppelbuchung
                    lblHabenBetrag8.Text = Helper.Zahlformat(LFIMANJournal.BetragHaben8Doppelbuchung)

                    Me.BtnDokumentHinzufuegen.Visible = True
                    Try

                        HelperModul.Dokument_ButtonAnzeige(BtnDokumentAnsehen, LFIMANJournal.ID, eQuelle.Buchung, GSQLServer, FIMANMandant.GMandant)

                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "JournalZeile_anzeigen", ex, ex.Message, True, True)
                    End Try
                Else
                    Fehler.Anzeige("ERROR", "Journal_Anzeige_C", "Journal kann nicht gelesen werden", True, True)
                End If

            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "JournalZeile_anzeigen", ex, ex.Message, True, True)
        End Try
    End Sub
    Public Sub JournalZeile_markieren()
        Try
            Dim LInt_Kontrolle As Integer
            LInt_Kontrolle = 12
            If LvJournal.SelectedItems.Count > 0 Then

                Dim LInt_Selection As Integer
                ' Only the first selected row is updated in the list.
                LInt_Selection = LvJournal.SelectedIndices(0)

                Dim LInt_ID As Integer = Helper.Get_Tag(LvJournal)

                Dim LFIMANJournal As New FIMANJournal
                Dim LBoo_Result As Boolean = False
                LBoo_Result = LFIMANJournal.Read(LInt_ID, GSQLServer, FIMANMandant.GMandant)
                If LBoo_Result Then
                    ' The flag is flipped on the record just read, and Change writes it back. The
                    ' list cell is touched only when Change returns True, so a failed write leaves
                    ' the list unchanged.
                    If LFIMANJournal.Kontrolle Then
                        LFIMANJournal.Kontrolle = False
                    Else
                        LFIMANJournal.Kontrolle = True
                    End If

                    LBoo_Result = False
                    LBoo_Result = LFIMANJournal.Change(LInt_ID, GSQLServer, FIMANMandant.GMandant)
                    If Not LBoo_Result Then
                        Fehler.Anzeige("ERROR", "Journal_Anzeige_DC", "Journal kann nicht geändert werden", True, True)
                    Else
                        If LvJournal.Items(LInt_Selection).SubItems(LInt_Kontrolle).Text = "X" Then
                            LvJournal.Items(LInt_Selection).SubItems(LInt_Kontrolle).Text = ""
                        Else
                            LvJournal.Items(LInt_Selection).SubItems(LInt_Kontrolle).Text = "X"
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "JournalZeile_markieren", ex, ex.Message, True, True)
        End Try
    End Sub
    Private Sub office2007ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ctxZeile.Click
        Sortierung_waehlen(0)

    End Sub

    Private Sub office2010ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ctxBeleg.Click
        Sortierung_waehlen(1)
    End Sub

    Private Sub metroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ctxDatum.Click
        Sortierung_waehlen(2)

    End Sub

    Private Sub metroBlackToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ctxSollKonto.Click
        Sortierung_waehlen(3)

    End Sub

    Private Sub BetragSEinzelbuchungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ctxHabenKonto.Click
        Sortierung_waehlen(4)

    End Sub

    Private Sub Text1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ctxText1.Click

        Sortierung_waehlen(6)

    End Sub

    Private Sub KontrolleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ctxKontrolle.Click
        Sortierung_waehlen(7)
    End Sub

    Private Sub lblSollKonto1_DoubleClick(sender As Object, e As EventArgs) Handles lblSollKonto1.DoubleClick
        Konto_aufrufen(lblSollKonto1.Text)
    End Sub

    Private Sub lblSollKonto2_DoubleClick(sender As Object, e As EventArgs) Handles lblSollKonto2.DoubleClick
        Konto_aufrufen(lblSollKonto2.Text)
    End Sub

    Private Sub lblSollKonto3_DoubleClick(sender As Object, e As EventArgs) Handles lblSollKonto3.DoubleClick
        Konto_aufrufen(lblSollKonto3.Text)
    End Sub

    Private Sub lblSollKonto4_DoubleClick(sender As Object, e As EventArgs) Handles lblSollKonto4.DoubleClick
        Konto_aufrufen(lblSollKonto4.Text)
    End Sub

    Private Sub lblSollKonto5_DoubleClick(sender As Object, e As EventArgs) Handles lblSollKonto5.DoubleClick
        Konto_aufrufen(lblSollKonto5.Text)
    End Sub

    Private Sub lblSollKonto6_DoubleClick(sender As Object, e As EventArgs) Handles lblSollKonto6.DoubleClick
        Konto_aufrufen(lblSollKonto6.Text)
    End Sub

    Private Sub lblSollKonto7_DoubleClick(sender As Object, e As EventArgs) Handles lblSollKonto7.DoubleClick
        Konto_aufrufen(lblSollKonto7.Text)
    End Sub

    Private Sub lblSollKonto8_DoubleClick(sender As Object, e As EventArgs) Handles lblSollKonto8.DoubleClick
        Konto_aufrufen(lblSollKonto8.Text)
    End Sub

    Private Sub lblHabenKonto5_DoubleClick(sender As Object, e As EventArgs) Handles lblHabenKonto5.DoubleClick
        Konto_aufrufen(lblHabenKonto5.Text)
    End Sub

    Private Sub lblHabenKonto6_DoubleClick(sender As Object, e As EventArgs) Handles lblHabenKonto6.DoubleClick
        Konto_aufrufen(lblHabenKonto6.Text)
    End Sub

    Private Sub lblHabenKonto7_DoubleClick(sender As Object, e As EventArgs) Handles lblHabenKonto7.DoubleClick
        Konto_aufrufen(lblHabenKonto7.Text)
    End Sub

    Private Sub lblHabenKonto8_DoubleClick(sender As Object, e As EventArgs) Handles lblHabenKonto8.DoubleClick
        Konto_aufrufen(lblHabenKonto8.Text)
    End Sub

    Private Sub lblHabenKonto4_DoubleClick(sender As Object, e As EventArgs) Handles lblHabenKonto4.DoubleClick
        Konto_aufrufen(lblHabenKonto4.Text)
    End Sub

    Private Sub lblHabenKonto3_DoubleClick(sender As Object, e As EventArgs) Handles lblHabenKonto3.DoubleClick
        Konto_aufrufen(lblHabenKonto3.Text)
    End Sub

    Private Sub lblHabenKonto2_DoubleClick(sender As Object, e As EventArgs) Handles lblHabenKonto2.DoubleClick
        Konto_aufrufen(lblHabenKonto2.Text)
    End Sub

    Private Sub lblHabenKonto1_DoubleClick(sender As Object, e As EventArgs) Handles lblHabenKonto1.DoubleClick
        Konto_aufrufen(lblHabenKonto1.Text)
    End Sub

    Public Sub CopyZwischenablage()
        Try

            If (LvJournal.SelectedItems.Count > 0) Then
                Dim Laufvariable As Integer
                Dim ZeilenAnzahl As Integer = 0
                For Laufvariable = 0 To LvJournal.Items.Count - 1
                    If LvJournal.Items(Laufvariable).Selected = True Then
                        ZeilenAnzahl = ZeilenAnzahl + 1
                    End If
                Next
                If ZeilenAnzahl > 0 Then
                    Dim Daten As String = ""
                    For Laufvariable = 0 To LvJournal.Items.Count - 1
                        If LvJournal.Items(Laufvariable).Selected = True Then
                            For Laufvariable2 As Integer = 0 To LvJournal.Columns.Count - 1
                                ' Every column is copied, including the hidden running number, and
                                ' each cell ends with ";". A row with ID 41 at position 3 starts
                                ' "3;41;". In multi-line mode the text cell carries its line
                                ' breaks into the copied data.
                                Daten = Daten & LvJournal.Items(Laufvariable).SubItems(Laufvariable2).Text & ";"
                            Next
                            Daten = Daten & Help.NewLine()
                        End If
                    Next
                    Clipboard.SetText(Daten)
                    HelperModul.Info_Zeile("Info", "Werte wurden in Zwischenablage kopiert")
                End If

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontoauszug_CopyZwischenablage", ex, ex.Message, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' The direction is saved first, so the next Load restores it, and then the list is reloaded.
    ''' </summary>
    Private Sub rbSortierungASC_Click(sender As Object, e As EventArgs) Handles rbSortierungASC.Click
        Dim r As Integer
        r = INIFile.Schreiben("Fenster", "SortierrichtungJournal", 0, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        Journal_aktualisieren()
    End Sub

    ''' <summary>
    ''' A value of 1 is stored, and Load reads any non-zero value as descending.
    ''' </summary>
    Private Sub rbSortierungDESC_Click(sender As Object, e As EventArgs) Handles rbSortierungDESC.Click
        Dim r As Integer
        r = INIFile.Schreiben("Fenster", "SortierrichtungJournal", 1, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)
        Journal_aktualisieren()
    End Sub

    ''' <summary>
    ''' Only a mouse click updates the detail panel. Moving the selection with the keyboard does
    ''' not.
    ''' </summary>
    Private Sub LvJournal_Click(sender As Object, e As EventArgs) Handles LvJournal.Click
        'JournalZeile anzeigen 
        JournalZeile_anzeigen()
    End Sub

    ''' <summary>
    ''' A double-click also raises Click first, so the detail panel is filled before the check mark
    ''' is toggled.
    ''' </summary>
    Private Sub LvJournal_DoubleClick(sender As Object, e As EventArgs) Handles LvJournal.DoubleClick
        'JournalZeile markieren 
        JournalZeile_markieren()
    End Sub

    Private Sub LvJournal_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvJournal.DrawColumnHeader
    End Sub

    Private Sub LvJournal_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvJournal.DrawItem
    End Sub

    Private Sub LvJournal_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvJournal.DrawSubItem
    End Sub

    Private Sub BtnDokumentAnsehen_Click(sender As Object, e As EventArgs) Handles BtnDokumentAnsehen.Click
        HelperModul.Dokumentanzeige_Aufrufen(HelperModul.ConvertToInteger(Me.BtnDokumentAnsehen.Tag), eQuelle.Buchung)

    End Sub

    Private Sub BtnDokumentHinzufuegen_Click(sender As Object, e As EventArgs) Handles BtnDokumentHinzufuegen.Click
        ' This button only shows or hides the document entry panel. Saving happens with
        ' BtnDokumentSave.
        If Me.TabAdresseDokument.Visible = False Then
            Me.TabAdresseDokument.Visible = True
        Else
            Me.TabAdresseDokument.Visible = False
        End If


    End Sub

    Private Sub BtnLink_Click(sender As Object, e As EventArgs) Handles BtnLink.Click
        FIMANDokumente.Dokument_GetFilename(Me.TxtLink, Me.TxtTitel, Me.LblPfad)
    End Sub

    Private Sub BtnDokumentSave_Click(sender As Object, e As EventArgs) Handles BtnDokumentSave.Click
        Dim LStr_Titel As String = Me.TxtTitel.Text
        Dim LStr_Beschreibung As String = Me.TxtBeschreibung.Text
        Dim LStr_Quelle As String = Me.TxtLink.Text
        Dim ID As Long = Helper.Get_Tag(LvJournal)


        ' The document is attached to the journal ID of the selected row. Once it is stored the
        ' fields are cleared and the panel is hidden.
        If Dokumente_speichern(eQuelle.Buchung, ID, LStr_Titel, LStr_Beschreibung, LStr_Quelle) Then
            FIMANDokumente.Dokumente_leeren(Me.TxtTitel, Me.TxtBeschreibung, Me.TxtLink)
            Me.TabAdresseDokument.Visible = False
        End If
    End Sub

    Private Sub Journal_Anzeige_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The key "Journal1" must match the one passed to SpaltenBreite_laden_Tabelle in Load, or
        ' the saved widths are not restored.
        Call Helper.SpaltenBreite_speichern_Tabelle("Journal1", Me.LvJournal)
    End Sub

    Private Sub Journal_Anzeige_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
    End Sub

    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.Click
        Suchen_ausfuehren()
    End Sub

    Private Sub LvJournal_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LvJournal.ColumnClick
        Dim outList As ArrayList

        'Format 
        outList = New ArrayList(New String() {"Zahl", "Zahl", "Text", "Datum", "Text", "Text", "Zahl", "Text", "Text", "Text", "Text", "Text", "Text"})
        ' The compare type is looked up by the clicked column index and covers indices 0 to 12.
        ' This list must follow the order of the subitems added in Journal_auflisten_Darstellung.
        ' This sort only reorders the rows on screen and leaves MStr_SortierSpalte as it was, so
        ' the next reload returns to the database order.
        Helper.ListviewSorter(LvJournal, sender, e, outList(e.Column).ToString)
    End Sub
End Class
