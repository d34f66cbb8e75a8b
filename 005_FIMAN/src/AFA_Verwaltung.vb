' Manages depreciation (AfA) records for fixed assets in a Windows Forms MDI child. It lists
' FIMANAfa records from the database, edits them, derives a year-by-year depreciation schedule and
' posts a depreciation entry to the journal. Load restores the layout, fills both account combo
' boxes from the chart of accounts, then Auflisten fills LvAfa and stores each record number in
' the item's Tag. Clicking a row runs Afa_anzeigen, which loads that record into the input fields,
' builds the schedule and the list of earlier postings, and switches on change mode so SetMode
' enables change and delete. The booking button checks both accounts, scales the amount for the
' chosen timing rule and hands it to BuchenAfa, which writes the journal entry and links it to the
' selected record.
Option Explicit On

Imports System.Math
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports FIMAN.HelperModul
Imports FIMAN.FIBU_Modul
Imports FIMAN.Errors
Imports FIMAN.Adressen_Modul
Imports FIMAN.INIFile
Imports FIMAN.Helper
Imports FIMAN.Konstanten
Imports FIMAN.FIBU_Global
Imports FIMAN.FIMANGlobalFunktionen
Imports FIMAN.Speech_Modul
Imports FIMAN.Hauptmenue_Steuerung_Modul

''' <summary>
''' Form-level fields carry state between event handlers. The method radio buttons write MInt_AFAArt
''' and MInt_Jahr_Monats_AFA, Afa_anzeigen overwrites both from a loaded record, and the save,
''' schedule and booking code read them.
''' </summary>
Public Class AFA_Verwaltung

    ''' <summary>
    ''' The tab page and the parent window tie this form into the main window's tab strip. Load
    ''' registers it through TabSteuerung and FormClosing removes it again through
    ''' TabSteuerungRemove.
    ''' </summary>
    Private tp As TabPage = New TabPage(My.Resources.SpracheRessource.strAFAVerwaltung)
    Private pForm As Hauptmenue_MDIForm

#Region "Variablen-Deklaration"
    ''' <summary>
    ''' These three values are the running state of the schedule loop in Afa_anzeigen: the book
    ''' value at the start of a year, that year's depreciation, and the value left after it. The
    ''' value left after one year becomes the next year's start value.
    ''' </summary>
    Private MDou_Buchwert_EUR As Double
    Private MDou_AFA_Wert_EUR As Double
    Private MDou_RestBuchWert_EUR As Double
    ''' <summary>
    ''' Beleg, Soll and Haben are filled by Befehl8_Click and read by BuchenAfa for the confirmation
    ''' text and the journal row. BuchenAfa therefore relies on Befehl8_Click having run first.
    ''' </summary>
    Private MStr_Beleg As String
    Private MStr_Soll As String
    Private MStr_Haben As String
    Private MInt_Ok As Integer
    ''' <summary>
    ''' This is the Soll total minus the Haben total of the account looked up before a booking. It
    ''' keeps its previous value when that totals lookup fails.
    ''' </summary>
    Private MDou_AFA_Saldo As Double
    ''' <summary>
    ''' This is the number of schedule rows: the stored term, plus one year when the residual value
    ''' is booked, so that a shortened first year can be completed in an extra final row.
    ''' </summary>
    Private MInt_Laufzeit_Jahre As Integer
    ''' <summary>
    ''' 0 means linear and 1 means degressive. The value is written by the method radio buttons and
    ''' saved as AFA_ART.
    ''' </summary>
    Private MInt_AFAArt As Integer
    Private MInt_AssistentenTitel_Window As Integer

    ''' <summary>
    ''' A new PrintListView is created and bound to the list being printed each time one of the
    ''' print methods runs.
    ''' </summary>
    Private PrintListView As PrintListView = New PrintListView
    ''' <summary>
    ''' This is the current filter text for Auflisten; an empty text lists every record. Saving,
    ''' deleting and the search box all pass it on, so the list keeps its filter after each action.
    ''' </summary>
    Private MStr_Suchbegriff As String = ""
    ''' <summary>
    ''' This flag is true while Afa_anzeigen builds the schedule. Modul_beenden refuses to close the
    ''' form while it is set.
    ''' </summary>
    Private MBoo_Berechnung_laeuft As Boolean = False

    ''' <summary>
    ''' BuchenAfa builds these booking texts and passes them to JournalZeile; text 3 is set to an
    ''' empty string before each use.
    ''' </summary>
    Dim MStr_BuchungsText1 As String
    Dim MStr_BuchungsText2 As String
    Dim MStr_BuchungsText3 As String

#End Region

    Public Sub CreateSuchenTextBox()
        Dim LInt_Wert As Integer = 5376
        Dim LInt_Folgewert As Integer = LInt_Wert + 1
    End Sub

    Private Sub Option10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLinear.Click
        ' In the linear method the schedule books the same entered yearly amount each year.
        MInt_AFAArt = 0
    End Sub
    Private Sub Option11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDegressiv.Click
        ' In the degressive method the schedule applies the percentage rate to the remaining book
        ' value each year.
        MInt_AFAArt = 1
    End Sub
    ''' <summary>
    ''' This is the timing rule for the first and last year: 0 means full year, 1 means month-exact
    ''' and 2 means the half-year rule. It is saved as MONATSAFA and used both in the schedule and
    ''' when booking.
    ''' </summary>
    Dim MInt_Jahr_Monats_AFA As Integer
    Private Sub sevOption20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGanzJahresAbschreibung.Click
        MInt_Jahr_Monats_AFA = 0
    End Sub
    Private Sub sevOption22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHalbJahresRegelung.Click
        MInt_Jahr_Monats_AFA = 2
    End Sub
    Private Sub sevOption21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMonatsGenaueAbschreibung.Click
        MInt_Jahr_Monats_AFA = 1
    End Sub

    Private Sub AFA_Verwaltung_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Running this on every activation makes the main window's toolbar reflect this module,
        ' including the current change mode.
        SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strAFA, Modul.AFA, True, pForm, tp)
    End Sub
    Private MBoo_AenderungsModus As Boolean = False
    ''' <summary>
    ''' Builds the toolbar description for this module and hands it to the main window. Change and
    ''' delete are offered only in change mode, which Afa_anzeigen turns on after loading a record;
    ''' Auflisten, Neu and Load turn it off again.
    ''' </summary>
    Sub SetMode()
        Dim AFAAnsicht As FIMANAnsicht = New FIMANAnsicht()
        AFAAnsicht.Titel = "Afa"
        AFAAnsicht.TabStart = True
        AFAAnsicht.GroupModul = True
        AFAAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        AFAAnsicht.GroupEditieren = True
        AFAAnsicht.GroupEditierenNeu = True
        AFAAnsicht.GroupEditierenHinzufuegen = True
        AFAAnsicht.GroupAktionen = False
        AFAAnsicht.Assistent = True
        AFAAnsicht.TextNeu = "neue Afa beginnen"
        AFAAnsicht.TextHinzufuegen = "Afa hinzufügen"
        AFAAnsicht.TextAendern = "bestehende Afa ändern"
        AFAAnsicht.TextLoeschen = "bestehende Afa löschen"
        If MBoo_AenderungsModus = False Then
            AFAAnsicht.GroupEditierenAendern = False
            AFAAnsicht.GroupEditierenLoeschen = False
        Else
            AFAAnsicht.GroupEditierenAendern = True
            AFAAnsicht.GroupEditierenLoeschen = True
        End If
        AFAAnsicht.GroupAnsichtDrucken = True
        Hauptmenue_MDIForm.SetMode(AFAAnsicht)
    End Sub

    Private Sub AFA_Verwaltung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stores the splitter position, which Load reads back through SplittingCheck under the
        ' same section and key.
        SplittingSave("AFA", "SplitterDistanz1", SplitContainer1.SplitterDistance)
    End Sub
    Private Sub AFA_Verwaltung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Column widths are saved under the same keys that Load reads with
        ' SpaltenBreite_laden_Tabelle.
        SpaltenBreite_speichern_Tabelle("AfaAuflistung", Me.LvAfa)
        SpaltenBreite_speichern_Tabelle("AfaTabelle", Me.LvAfaTabelle)
        SpaltenBreite_speichern_Tabelle("AfaBuchungen", Me.LvAfaBuchungen)

        ' Removes this form's tab from the main window, undoing the TabSteuerung call in Load.
        TabSteuerungRemove(pForm, tp)

    End Sub
    ''' <summary>
    ''' Applies the night colour scheme to the form, its three lists, the four tab pages, the method
    ''' radio buttons, the search boxes and the combo boxes. The constructor calls it right after
    ''' InitializeComponent, so every control already exists at that point.
    ''' </summary>
    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Nacht)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Nacht)
        FIMANFarben.ListViewAnpassung(Me.LvAfa, True, FormArt.Nacht, False, False, FormName.KassenE)
        FIMANFarben.ListViewAnpassung(Me.LvAfaBuchungen, True, FormArt.Nacht, False, False, FormName.KassenE)
        FIMANFarben.TabPageAnpassung(Me.TabPage1, False, FormArt.Nacht)
        FIMANFarben.TabPageAnpassung(Me.TabPage2, False, FormArt.Nacht)
        FIMANFarben.TabPageAnpassung(Me.TabPage3, False, FormArt.Nacht)
        FIMANFarben.TabPageAnpassung(Me.PagSteuern, False, FormArt.Nacht)
        FIMANFarben.ListViewAnpassung(Me.LvAfaTabelle, True, FormArt.Nacht, False, False, FormName.KassenE)
        FIMANFarben.Schriftanpassung(Me.rbLinear, FormArt.Nacht)
        FIMANFarben.Schriftanpassung(Me.rbDegressiv, FormArt.Nacht)
        FIMANFarben.Schriftanpassung(Me.rbGanzJahresAbschreibung, FormArt.Nacht)
        FIMANFarben.Schriftanpassung(Me.rbMonatsGenaueAbschreibung, FormArt.Nacht)
        FIMANFarben.Schriftanpassung(Me.rbHalbJahresRegelung, FormArt.Nacht)
        FIMANFarben.SchriftanpassungenComboBoxen(Me, FormArt.Nacht)
        FIMANFarben.Tablet_Textbox_Suchfeld(Me.SuchenTextBox)
        FIMANFarben.Tablet_Textbox_Suchfeld(Me.txtObjekt)
        FIMANFarben.ComboBoxAnpassung(Me.cboKontoSoll, FormArt.Nacht, 15)
        FIMANFarben.ComboBoxAnpassung(Me.cboKontoHaben, FormArt.Nacht, 15)

    End Sub

    'Als erstes ganz am Anfang die Afa anzeigen
    Private Sub AFA_Verwaltung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim LInt_Ende As Integer
        Dim LInt_Zeile As Integer
        Dim LInt_Klasse As Integer

        ' Registers this form as a tab of the main window. pForm keeps the main window for the
        ' menu calls and for removing the tab on closing.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        Info_Zeile("DEBUG", "--- AFA-Liste wurde aufgerufen ---", "", False)
        'erst einmal die Position der Spalten setzen
        SpaltenBreite_laden_Tabelle("AfaAuflistung", Me.LvAfa)
        SpaltenBreite_laden_Tabelle("AfaTabelle", Me.LvAfaTabelle)
        SpaltenBreite_laden_Tabelle("AfaBuchungen", Me.LvAfaBuchungen)

        Waehrung_Standard_DM_EUR(cboWaehrungEB)

        SplitContainer1.SplitterDistance = SplittingCheck(170, "AFA", "SplitterDistanz1")

        cboKontoHaben.Items.Clear()
        cboKontoSoll.Items.Clear()

        'Kontenplan lesen
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", GSQLServer)

        ' KontoDB is a grid indexed by row 0 to 330 and account class 0 to 9. Only slots marked
        ' Konto_belegt = 1 are offered in both account combo boxes, and empty slots are logged as
        ' warnings. When the whole chart can't be loaded, both combo boxes stay empty.
        If Not IsNothing(KontoDB) = True Then

            For LInt_Klasse = 0 To 9
                ' Progress advances by one ninth per class; for example, class 3 gives CInt(100 *
                ' 3 / 9) = 33 %.
                FortschrittsAnzeige(CInt((0) + (100 * LInt_Klasse / (9))))

                For LInt_Zeile = 0 To 330

                    If Not IsNothing(KontoDB(LInt_Zeile, LInt_Klasse)) = True Then

                        If KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 1 Then
                            cboKontoHaben.Items.Add(Kontoanzeige(LInt_Zeile, LInt_Klasse))
                            cboKontoSoll.Items.Add(Kontoanzeige(LInt_Zeile, LInt_Klasse))
                        End If

                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" & LInt_Zeile.ToString & " / Klasse:" & LInt_Klasse.ToString & " ) kann nicht gelesen werden.", "", False)
                    End If
                Next
            Next
            FortschrittsAnzeigeOff()
        Else
            LInt_Ende = 1
        End If

        ' Lists all records here, because MStr_Suchbegriff is still empty at this point.
        Währungs_Anzeige_AFA_Verwaltung()
        ' Nothing is selected after loading, so change and delete stay disabled.
        MBoo_AenderungsModus = False
        SetMode()
        Me.dtpBuchungsDatum.Value = CDate(Now())
        ' Sets the default voucher text for a depreciation booking; Neu clears it again.
        Me.txtBeleg.Text = "AFA/SBK"

        ' In a closed year (GInt_AbSchluss = 1) booking is disabled; Befehl8_Click checks the same
        ' flag again before doing anything.
        If GInt_AbSchluss = 1 Then
            Me.btnBuchen.Enabled = False
        End If

        CreateSuchenTextBox()

        ' The parameters are loaded before the two fields below, which display FIMANAfa.AFA_Grenze
        ' and FIMANAfa.AFA_Info.
        Parameter_laden_AFA(Hauptmenue_MDIForm.NotifyIcon1)

        Me.txtAFAGrenze.Text = Helper.Zahlformat(FIMANAfa.AFA_Grenze, 0, True, False, 2)
        Me.txtAFAInfo.Text = FIMANAfa.AFA_Info

        ' Fills the tax-relevance check box and category list, which the save methods and
        ' BuchenAfa read.
        Steuerrelevanz_auflisten(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)
    End Sub
#Region "Assistent"
    ''' <summary>
    ''' Sets the offline help keyword for the form and opens a non-modal assistant window that
    ''' describes this module, brought in front of the other windows.
    ''' </summary>
    Public Sub Hilfe_Assistent()
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_AFA")

        Dim AssistentAllgemein As AssistentAllgemein = New AssistentAllgemein

        AssistentAllgemein.ModulName = "Assistent für 'Afa'"
        AssistentAllgemein.ModulVerwendung = "'Afa' verwenden"

        AssistentAllgemein.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Afa'"
        AssistentAllgemein.Info = "Sie können hier Ihre Abschreibungen verwalten. In der AFA-Tabelle wird die Berechnung der jährlichen Abscheibung aufgelistet."
        AssistentAllgemein.OfflineHilfe = "OFFLINE_HILFE_AFA"
        AssistentAllgemein.Show()
        Vordergrund(AssistentAllgemein, VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub
#End Region
#Region "Modul Beenden"
    Public Sub Modul_beenden()

        ' Closing is refused while a schedule is being built. The flag is reset in the Finally
        ' block of Afa_anzeigen, so closing becomes possible again once that method returns.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("AFA", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Asterik)
        End If
    End Sub
#End Region
#Region "Subroutinen für Menu und ToolBars"
    Public Sub Image2_Click(sender As Object, e As EventArgs)
        Hinzufuegen()
    End Sub
    ''' <summary>
    ''' Prints every stored record regardless of the search filter. It reloads the full list, fills
    ''' the print list with name, purchase date, cost, yearly amount, term and rate, and lets the
    ''' user adjust the print settings. It then shows a preview through a new PrintListView bound to
    ''' that list.
    ''' </summary>
    Public Sub Gesamtliste_drucken()

        Dim LInt_Anzahl As Integer

        Dim LLis_Liste As New List(Of FIMANAfa)
        LLis_Liste = FIMANAfa.Liste(GSQLServer, GMandant)

        ' The print list is cleared first so that repeated prints don't pile up rows.
        Me.prnListview.Items.Clear()
        For LInt_Anzahl = 0 To LLis_Liste.Count - 1
            Dim item As New ListViewItem(LLis_Liste(LInt_Anzahl).BEZEICHNUNG)
            item.SubItems.Add(Format(LLis_Liste(LInt_Anzahl).Anschaffungstag, "dd.MM.yyyy"))
            item.SubItems.Add(Helper.Zahlformat(LLis_Liste(LInt_Anzahl).AnschaffungsWert_EUR, ZAHLFORMAT_ART.EuroStellen, True, False, 2))
            item.SubItems.Add(Helper.Zahlformat(LLis_Liste(LInt_Anzahl).AFA_Betrag_EUR, ZAHLFORMAT_ART.EuroStellen, True, False, 2))
            ' Str adds a leading space for non-negative numbers, so a term of 5 prints as " 5".
            item.SubItems.Add(Str(LLis_Liste(LInt_Anzahl).LAUFZEIT))
            item.SubItems.Add(Helper.Zahlformat(LLis_Liste(LInt_Anzahl).AFA_Satz_Prozent, ZAHLFORMAT_ART.EuroStellen, False, False, 2))
            item.ToolTipText = LLis_Liste(LInt_Anzahl).BEZEICHNUNG
            Me.prnListview.Items.Add(item)
        Next

        Einstellungen_Drucker.Ueberschrift = "Abschreibungs-Gesamtliste"
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.Automatisch
        ' The print settings are edited in a modal dialog before they are copied into the
        ' PrintListView.
        Einstellungen_Drucker.ShowDialog()
        PrintListView = New PrintListView(Me.prnListview)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)


    End Sub
#End Region
#Region "Die vier Hauptbefehle ändern, löschen, neu und hinzufügen"
    'Data Changed
    Public Sub Aendern()

        Dim LInt_aendern As Integer

        ' Overwrites the selected record with the current field values. Get_Tag yields the record
        ' number that Auflisten stored in the list item's Tag, and only a positive number leads to
        ' a save.
        LInt_aendern = Get_Tag(Me.LvAfa)

        If LInt_aendern > 0 Then
            Try
                Dim FIMANAfa As New FIMANAfa
                Dim LInt_Ergebnis As Integer

                FIMANAfa.NR = LInt_aendern
                FIMANAfa.BEZEICHNUNG = Me.txtObjekt.Text
                FIMANAfa.Anschaffungstag = Me.dtpTagAnschaffung.Value
                FIMANAfa.Konto_Haben_Erstellung = Me.cboKontoHaben.Text 'Anlage-Konto
                FIMANAfa.AFA_KONTO = Me.cboKontoSoll.Text 'Aufwandskonto = Aufwand
                FIMANAfa.AnschaffungsWert_EUR = ConvertToDouble(txtAnschaffungswert.Text)
                FIMANAfa.Bemerkung = txtBemerkungen.Text
                FIMANAfa.LAUFZEIT = ConvertToDouble(txtLaufzeit.Text)
                FIMANAfa.AFA_Satz_Prozent = ConvertToDouble(txtAbschreibungsSatz.Text)
                FIMANAfa.AFA_Betrag_EUR = ConvertToDouble(Me.txtAbschreibungsBetrag.Text)
                FIMANAfa.AFA_ART = MInt_AFAArt
                ' HALB is written as 0 here and in Hinzufuegen. The degressive schedule halves the
                ' first and last year only when HALB is 1 or -1.
                FIMANAfa.HALB = 0
                FIMANAfa.RestbuchwertBuchung = Me.cbhkRestwertBuchung.Checked
                FIMANAfa.MONATSAFA = MInt_Jahr_Monats_AFA
                ' Resolves the address key in TxtAdresseSchluessel to the address number that is
                ' stored with the record.
                LInt_Ergebnis = FIMANAdresse.Adresse_Schluessel_Name(TxtAdresseSchluessel)
                FIMANAfa.Adresse_Schluessel = LInt_Ergebnis

                ' An empty last-booking date is stored as the Date default, which is midnight of 1
                ' January of year 1.
                If Me.dtpDatumLetzteBuchung.Text <> "" Then
                    FIMANAfa.DATUM_LETZTE_BUCHUNG = Me.dtpDatumLetzteBuchung.Value
                Else
                    FIMANAfa.DATUM_LETZTE_BUCHUNG = #12:00:00 AM#
                End If
                FIMANAfa.Waehrung = Me.cboWaehrungEB.Text

                FIMANAfa.Steuerrelevanz = ChkSteuerrelevanz.Checked
                FIMANAfa.SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text


                ' The acquisition date must lie after OLE Automation day 1000, which falls in
                ' 1902. An earlier date is rejected through Info_falsches_Datum before any
                ' database call is made.
                If FIMANAfa.Anschaffungstag > Date.FromOADate(1000) Then

                    If FIMANAfa.Change(GSQLServer, GMandant) = False Then
                        Fehler.Anzeige("AFA ändern", "AFA_aendern", "Beim ändern der AFA gab es einen Fehler", True, False, False)

                    Else
                        ' On success the list is reloaded with the current filter and the fields
                        ' are cleared. Clearing the fields also leaves change mode.
                        Auflisten(MStr_Suchbegriff)
                        Neu()
                    End If
                Else
                    Info_falsches_Datum()
                End If

            Catch Ex As Exception
                Fehler.Anzeige("ERROR", "AFA_aendern", Ex, Ex.Message, True, True, False)
            End Try
        End If
    End Sub
    Sub Info_falsches_Datum()
        Agenten_Speak("falsches Datum", "Das Datum muß nach 1902 sein", True, True, AgentenSpeakIcons.Exc)
        Info_Zeile("ERROR", "Das Datum muß nach 1902 sein", "", False)
    End Sub
    ''' <summary>
    ''' Deletes the record selected in LvAfa and keeps the current search filter for the reloaded
    ''' list.
    ''' </summary>
    Public Sub Loeschen()

        Dim LInt_aendern As Integer

        LInt_aendern = Get_Tag(Me.LvAfa)
        Loeschen(MStr_Suchbegriff, LInt_aendern)
    End Sub
    Private Sub Loeschen(ByVal LStr_Suchbegriff As String, ByVal LInt_aendern As Integer)
        Dim LInt_Ende As Integer

        ' The record is deleted only after the user answers Yes; any other answer leaves it
        ' untouched.
        LInt_Ende = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ? ", MsgBoxStyle.YesNo, "AFA-Wert löschen")

        If LInt_Ende = MsgBoxResult.Yes Then
            Try
                Dim FIMANAfa As New FIMANAfa

                FIMANAfa.NR = LInt_aendern

                ' Delete needs only the record number, so the rest of the object stays empty.
                If FIMANAfa.Delete(GSQLServer, GMandant) = False Then
                    Fehler.Anzeige("AFA löschen", "AFA_loeschen", "Beim Löschen aus der AFA gab es einen Fehler", True, False, False)

                Else
                    Auflisten(LStr_Suchbegriff)
                    Neu()
                End If
            Catch Ex As Exception
                Fehler.Anzeige("ERROR", "AFA_loeschen", Ex, Ex.Message, True, True, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves the field values as a new record. Each empty required field gets its own spoken
    ''' warning first, so several warnings can appear together. The record is saved only when none
    ''' of the seven fields is empty. The Soll (expense) account is not among the required fields.
    ''' </summary>
    Public Sub Hinzufuegen()
        Try
            Dim LInt_Ergebnis As Integer

            'Plausicheck
            If Me.txtObjekt.Text = "" Then
                Agenten_Speak("Eingabe-Fehler", "Der Objekt-Name fehlt", True, True, AgentenSpeakIcons.Asterik)
            End If
            If Me.dtpTagAnschaffung.Text = "" Then
                Agenten_Speak("Eingabe-Fehler", "Tag der Anschaffung fehlt ", True, True, AgentenSpeakIcons.Asterik)
            End If
            If Me.txtAnschaffungswert.Text = "" Then
                Agenten_Speak("Eingabe-Fehler", "Anschaffungswert fehlt ", True, True, AgentenSpeakIcons.Asterik)
            End If
            If Me.txtLaufzeit.Text = "" Then
                Agenten_Speak("Eingabe-Fehler", "Die Laufzeit fehlt", True, True, AgentenSpeakIcons.Asterik)
            End If
            If Me.txtAbschreibungsSatz.Text = "" Then
                Agenten_Speak("Eingabe-Fehler", "Der Abschreibungssatz in % fehlt", True, True, AgentenSpeakIcons.Asterik)
            End If
            If Me.txtAbschreibungsBetrag.Text = "" Then
                Agenten_Speak("Eingabe-Fehler", "Der Abschreibungs-Satz/Betrag fehlt ", True, True, AgentenSpeakIcons.Asterik)
            End If
            If Me.cboKontoHaben.Text = "" Then
                Agenten_Speak("Eingabe-Fehler", "Das Anlage-Konto fehlt ", True, True, AgentenSpeakIcons.Asterik)
            End If

            If Me.txtObjekt.Text <> "" And Me.dtpTagAnschaffung.Text <> "" And Me.txtAnschaffungswert.Text <> "" And Me.txtLaufzeit.Text <> "" And Me.txtAbschreibungsSatz.Text <> "" And Me.txtAbschreibungsBetrag.Text <> "" And Me.cboKontoHaben.Text <> "" Then

                ' The record is built the same way as in Aendern, except that NR is not set.
                Dim FIMANAfa As New FIMANAfa
                FIMANAfa.BEZEICHNUNG = Me.txtObjekt.Text
                FIMANAfa.Anschaffungstag = Me.dtpTagAnschaffung.Value
                FIMANAfa.Konto_Haben_Erstellung = Me.cboKontoHaben.Text 'Anlage-Konto
                FIMANAfa.AFA_KONTO = Me.cboKontoSoll.Text 'Aufwandskonto = Aufwand
                FIMANAfa.AnschaffungsWert_EUR = ConvertToDouble(txtAnschaffungswert.Text)
                FIMANAfa.Bemerkung = txtBemerkungen.Text
                FIMANAfa.LAUFZEIT = ConvertToDouble(txtLaufzeit.Text)
                FIMANAfa.AFA_Satz_Prozent = ConvertToDouble(txtAbschreibungsSatz.Text)
                FIMANAfa.AFA_Betrag_EUR = ConvertToDouble(Me.txtAbschreibungsBetrag.Text)
                FIMANAfa.AFA_ART = MInt_AFAArt
                FIMANAfa.HALB = 0
                FIMANAfa.RestbuchwertBuchung = Me.cbhkRestwertBuchung.Checked
                FIMANAfa.MONATSAFA = MInt_Jahr_Monats_AFA
                LInt_Ergebnis = FIMANAdresse.Adresse_Schluessel_Name(TxtAdresseSchluessel)
                FIMANAfa.Adresse_Schluessel = LInt_Ergebnis

                FIMANAfa.Steuerrelevanz = ChkSteuerrelevanz.Checked
                FIMANAfa.SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text

                FIMANAfa.Waehrung = Me.cboWaehrungEB.Text
                If Me.dtpDatumLetzteBuchung.Text <> "" Then
                    FIMANAfa.DATUM_LETZTE_BUCHUNG = Me.dtpDatumLetzteBuchung.Value
                Else
                    FIMANAfa.DATUM_LETZTE_BUCHUNG = #12:00:00 AM#
                End If

                ' The same 1902 date check as in Aendern applies before anything is written.
                If FIMANAfa.Anschaffungstag > Date.FromOADate(1000) Then

                    If FIMANAfa.Add(GSQLServer, GMandant) = False Then
                        Fehler.Anzeige("AFA hinzufügen", "AFA_hinzufuegen", "Beim sichern der AFA gab es einen Fehler", True, False, False)

                    Else
                        ' Neu runs before Auflisten here, the reverse of the order in Aendern.
                        ' Both orders end outside change mode.
                        Neu()
                        Auflisten(MStr_Suchbegriff)
                        Me.Refresh()
                    End If
                Else
                    Info_falsches_Datum()
                End If

            Else
            End If


        Catch Ex As Exception
            Fehler.Anzeige("ERROR", "AFA_hinzufuegen", Ex, Ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds LvAfa from all records in the database. Records whose name doesn't contain the
    ''' search term are skipped; InStr with CompareMethod.Text ignores case, so "pc" matches "Laptop
    ''' PC". Each item keeps its record number in Tag, which change, delete and booking read through
    ''' Get_Tag. Because the list is rebuilt, no selection remains afterwards and change mode is
    ''' switched off.
    ''' </summary>
    Private Sub Auflisten(ByVal LStr_Suchbegriff As String)
        Try

            Dim LInt_Anzahl As Integer
            Dim LStr_Bezeichnung As String

            Dim LLis_Liste As New List(Of FIMANAfa)
            LLis_Liste = FIMANAfa.Liste(GSQLServer, GMandant)

            Me.LvAfa.Items.Clear()
            If LLis_Liste.Count > 0 Then
                For LInt_Anzahl = 0 To LLis_Liste.Count - 1
                    LStr_Bezeichnung = LLis_Liste(LInt_Anzahl).BEZEICHNUNG
                    ' InStr returns 0 when the term is not found, so only non-matching names are
                    ' skipped while a filter is set.
                    If LStr_Suchbegriff <> "" AndAlso InStr(LStr_Bezeichnung, LStr_Suchbegriff, CompareMethod.Text) = 0 Then Continue For
                    Dim lvi4 = New ListViewItem(LStr_Bezeichnung)
                    'ein Fachbegriff wird im Vordergrundtext angezeigt, im Hintergrund die Textzahl
                    lvi4.Tag = LLis_Liste(LInt_Anzahl).NR
                    lvi4.ToolTipText = LStr_Bezeichnung
                    Me.LvAfa.Items.Add(lvi4)
                Next LInt_Anzahl
            End If
            Me.Refresh()
            MBoo_AenderungsModus = False
            SetMode()

        Catch Ex As Exception
            Fehler.Anzeige("ERROR", "AFA_auflisten", Ex, Ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Only lists the records again, using the current filter.
    ''' </summary>
    Sub Währungs_Anzeige_AFA_Verwaltung()
        Auflisten(MStr_Suchbegriff)
    End Sub
    ''' <summary>
    ''' Resets the input and booking fields to empty values or today's date and the currency to the
    ''' standard value, then leaves change mode. The address Tag is cleared together with its text,
    ''' so no earlier address number remains.
    ''' </summary>
    Public Sub Neu()
        'Eingabe-Boxen leeren, Fokus setzen 
        Me.txtObjekt.Text = ""
        Me.dtpTagAnschaffung.Value = CDate(Now())
        ' Clearing the value, term and rate boxes fires their TextChanged handlers. Berechnen then
        ' runs again and can write values back into the term and rate boxes.
        Me.txtAnschaffungswert.Text = ""
        Me.txtBemerkungen.Text = ""
        Me.txtLaufzeit.Text = ""
        Me.txtAbschreibungsSatz.Text = ""
        Me.txtAbschreibungsBetrag.Text = ""
        Me.TxtAdresseSchluessel.Text = ""
        Me.TxtAdresseSchluessel.Tag = ""

        Me.cboKontoHaben.Text = ""
        Me.cboKontoSoll.Text = ""

        Me.txtBetrag.Text = ""
        Me.dtpBuchungsDatum.Value = CDate(Now())
        Me.txtBeleg.Text = ""
        Me.cboWaehrungEB.Text = Konstanten.Waehrung_Standard()

        MBoo_AenderungsModus = False
        SetMode()

        ' Focus moves to the object name, the first of the required fields.
        Me.txtObjekt.Focus()

    End Sub
#End Region
#Region "AFA-Buchungsfunktionen"
    ''' <summary>
    ''' Books the amount in txtBetrag from the Soll to the Haben account. Nothing happens in a
    ''' closed year. Both accounts must be unlocked and present in the chart of accounts. A balance
    ''' below the amount triggers a warning; otherwise the amount is scaled for the booking year by
    ''' the timing rule before BuchenAfa asks for confirmation and posts it.
    ''' </summary>
    Private Sub Befehl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuchen.Click

        If GInt_AbSchluss = 1 Then
            Exit Sub
        End If

        Dim LDou_Betrag_EUR As Double
        Dim LInt_Fehler As Integer

        ' This is only a notice; after OK the booking continues with today's date.
        If Me.dtpBuchungsDatum.Value.ToShortDateString = Now.ToShortDateString Then

            Dim Meldung = MsgBox("Sie verwenden das heutige Datum.", vbOKOnly, "Datumsprüfung")

        End If


        ' The accounts are kept in fields because BuchenAfa reads them for the confirmation and
        ' the journal row.
        MStr_Soll = Me.cboKontoSoll.Text
        MStr_Haben = Me.cboKontoHaben.Text

        If KontoSperre(GStr_BuchungsJahr, MStr_Soll) = False And KontoSperre(GStr_BuchungsJahr, MStr_Haben) = False Then


            ' Non-numeric input gives 0, which BuchenAfa refuses to book.
            If IsNumeric(txtBetrag.Text) = False Then

                LDou_Betrag_EUR = 0
            Else
                LDou_Betrag_EUR = ConvertToDouble(txtBetrag.Text)
            End If
            MStr_Beleg = txtBeleg.Text
            ' Only day and month, for example "31.12", go into the shared GStr_Datum used for the
            ' journal row.
            GStr_Datum = Format(dtpBuchungsDatum.Value, "dd.MM")

            ' Account texts are padded with spaces and cut to 15 characters before the lookup. For
            ' example, "4830" becomes "4830" followed by 11 spaces.
            Dim LStr_Konto As String = LeftS(MStr_Soll & "                                                         ", 15)
            If Kontopruefen(GStr_BuchungsJahr, LStr_Konto) = True Then
                ' The row and class found for the Soll account are kept in shared fields. BUCHEN
                ' later receives them as the first coordinate pair.
                GInt_BuchenKoordinaten_ox1 = GInt_Konto_Suche_Zeile
                GInt_BuchenKoordinaten_oy1 = GInt_Konto_Suche_Klasse
                MInt_Ok = 1

                LStr_Konto = LeftS(MStr_Haben & "                                                         ", 15)
                If Kontopruefen(GStr_BuchungsJahr, LStr_Konto) = True Then
                    GInt_BuchenKoordinaten_ox2 = GInt_Konto_Suche_Zeile
                    GInt_BuchenKoordinaten_oy2 = GInt_Konto_Suche_Klasse

                    ' Buchung durchführen
                    If SaldenListe_Summen_ermitteln(GStr_BuchungsJahr, GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse) = True Then

                        MDou_AFA_Saldo = T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN
                    End If
                    ' A balance below the amount asks for confirmation. On Yes the entered amount
                    ' is booked as it stands, without the timing-rule scaling below.
                    If MDou_AFA_Saldo < LDou_Betrag_EUR Then
                        LInt_Fehler = MsgBox("Achtung, auf diesem Konto ist der Saldo geringer, als der AFA-Betrag. Wollen Sie trotzdem buchen ?" & Chr(013) & "Saldo: " & Helper.Zahlformat(MDou_AFA_Saldo, ZAHLFORMAT_ART.EuroStellen, True, False, 2) & "/ AFA-Betrag:" & Helper.Zahlformat(LDou_Betrag_EUR, ZAHLFORMAT_ART.EuroStellen, True, False, 2), vbYesNo, "geringer Saldo")

                        If LInt_Fehler = vbYes Then
                            BuchenAfa(LDou_Betrag_EUR)
                        Else
                            LInt_Fehler = MsgBox("Es erfolgte keine Buchung !")
                        End If
                    Else
                        ' j_Anschaffungsjahr holds the booking year from GStr_BuchungsJahr.
                        ' AFA_Ende is the purchase year plus the term, so a purchase in year J
                        ' with 5 years allows booking years up to J+5.
                        Dim j_Anschaffungsjahr As Integer = Helper.ConvertToInteger(GStr_BuchungsJahr)
                        Dim AFA_Jahr As Integer = Me.dtpTagAnschaffung.Value.Year
                        Dim AFA_Ende As Integer = AFA_Jahr + CInt(Val(txtLaufzeit.Text))
                        If AFA_Ende >= j_Anschaffungsjahr Then

                            Select Case MInt_Jahr_Monats_AFA
                                Case 0 ' Ganzjahresabschreibung
                                    BuchenAfa(LDou_Betrag_EUR)
                                Case 1 ' Monatsgenaue Abschreibung
                                    ' Month-exact: the first year counts the months from the
                                    ' purchase month inclusive, the final year counts the months
                                    ' before it, and every other year counts 12. For a purchase in
                                    ' April with 1200 a year, the first year is 12 - 4 + 1 = 9
                                    ' months, giving 900, and the final year is 3 months, giving
                                    ' 300.
                                    Dim AFA_Monat As Integer = 12
                                    If j_Anschaffungsjahr = AFA_Jahr Then
                                        AFA_Monat = 12 - Me.dtpTagAnschaffung.Value.Month + 1
                                    ElseIf j_Anschaffungsjahr = AFA_Ende Then
                                        AFA_Monat = Me.dtpTagAnschaffung.Value.Month - 1
                                    Else
                                        AFA_Monat = 12
                                    End If

                                    LDou_Betrag_EUR = LDou_Betrag_EUR / 12 * AFA_Monat
                                    BuchenAfa(LDou_Betrag_EUR)

                                Case 2 ' Halbjahresabschreibung
                                    ' The half-year rule halves the entered amount in the first
                                    ' and the final year, as the schedule does, e.g. 1000 posts
                                    ' 500 there and 1000 in the years between.
                                    If j_Anschaffungsjahr = AFA_Jahr Or j_Anschaffungsjahr = AFA_Ende Then LDou_Betrag_EUR = LDou_Betrag_EUR / 2
                                    BuchenAfa(LDou_Betrag_EUR)

                            End Select
                        Else
                            ' Booking years after AFA_Ende are refused with a message, and nothing
                            ' is posted.
                            LInt_Fehler = MsgBox("Die Abschreibung ist nach dem letzten Abschreibungsjahr. Bitte die Abschreibung anpassen.", MsgBoxStyle.Critical, "AFA-Buchen")
                        End If
                    End If
                Else
                    LInt_Fehler = MsgBox("Haben-Konto existiert nicht !", MsgBoxStyle.Critical, "AFA-Buchen")
                End If
            Else
                LInt_Fehler = MsgBox("Soll-Konto existiert nicht !", MsgBoxStyle.Critical, "AFA-Buchen")
            End If
        Else
            ' A lock on either account blocks the booking entirely.
            LInt_Fehler = MsgBox("Es existiert eine Kontosperre, daher ist die Buchung nicht möglich !", MsgBoxStyle.Critical, "AFA-Buchen")
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then posts the given amount as one journal entry and links the record
    ''' selected in LvAfa to the new journal row. It reads the voucher, the accounts, GStr_Datum and
    ''' the account coordinates that Befehl8_Click stored. A zero or negative amount is refused with
    ''' a message and not posted.
    ''' </summary>
    Sub BuchenAfa(LDou_Betrag_EUR As Double)

        Dim LInt_Fehler As Integer

        ' The confirmation shows the voucher, the day and month, both accounts, the amount and the
        ' object name.
        LInt_Fehler = MsgBox("Wollen Sie wirklich diese Buchung durchführen ?" & Chr(013) & Chr(013) & MStr_Beleg & "        " & GStr_Datum & Chr(013) & MStr_Soll & " / " & MStr_Haben & "             " & Helper.Zahlformat(LDou_Betrag_EUR, ZAHLFORMAT_ART.EuroStellen, False, False, 2) & Chr(013) & "Abschreibung " & Me.txtObjekt.Text, vbYesNo, "AFA")

        If LInt_Fehler = vbYes Then

            Dim LStr_Buchungstext4, LStr_Buchungstext5 As String

            'Buchungstext bilden


            MStr_BuchungsText1 = "Abschreibung " & Me.txtObjekt.Text
            ' Text 1 names the object, and text 2 shows the account pair as "Soll / Haben".
            MStr_BuchungsText2 = MStr_Soll & " / " & MStr_Haben


            LStr_Buchungstext4 = MStr_Soll
            LStr_Buchungstext5 = MStr_Haben
            Dim Waehrung As String
            Waehrung = Me.cboWaehrungEB.Text

            MStr_BuchungsText3 = ""

            Dim LInt_Ergebnis As Integer
            ' The address number of the entered key is passed on with the journal row.
            LInt_Ergebnis = FIMANAdresse.Adresse_Schluessel_Name(TxtAdresseSchluessel)


            If LDou_Betrag_EUR > 0 Then
                Dim FIMANJournal As New FIMANJournal

                Dim LInt_Buchen_Kopfdaten_geaendert As Integer = 0
                Dim LInt_Grundbuchnummer As Integer = 9
                Dim lStr_Waehrung_FW As String = ""
                Dim LStr_FW_Betrag As String = ""
                Dim LBoo_Steuerrelevanz As Boolean = ChkSteuerrelevanz.Checked
                Dim LStr_SteuerrelevanzKategorie As String = CboSteuerrelevanzKategorie.Text
                ' JournalZeile fills the journal object. The amount is passed as the total and
                ' again at the head of two groups of eight amount slots, whose other entries are
                ' zero. The Soll and Haben account texts head the two text groups in the same way.
                FIMANJournal = JournalZeile(GStr_BuchungsJahr, 0, 0, MStr_Beleg, GStr_Datum, MStr_Soll, MStr_Haben, LStr_Waehrung_FW, LStr_FW_Betrag, LDou_Betrag_EUR, MStr_BuchungsText1, MStr_BuchungsText2, MStr_BuchungsText3, False, False, _
                                                    0, 0, 0, 0, LInt_Buchen_Kopfdaten_geaendert, LInt_Grundbuchnummer, LStr_Buchungstext4, "", "", "", "", "", "", "", LStr_Buchungstext5, "", "", "", "", "", "", "", _
                                                    LDou_Betrag_EUR, 0, 0, 0, 0, 0, 0, 0, LDou_Betrag_EUR, 0, 0, 0, 0, 0, 0, 0, _
                                                    FIMANJournal, Waehrung, LInt_Ergebnis, LBoo_Steuerrelevanz, LStr_SteuerrelevanzKategorie)

                ' BUCHEN posts the journal row using the class and row of both accounts found in
                ' Befehl8_Click.
                BUCHEN(GStr_BuchungsJahr, 1, GT_BuchungsArt(2, GInt_Sprache).Code, LInt_Buchen_Kopfdaten_geaendert, LInt_Grundbuchnummer, True, False, GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, LDou_Betrag_EUR, FIMANJournal)

                LInt_Fehler = MsgBox("Buchung ist erfolgt !", MsgBoxStyle.Information, "AFA-Buchung")


                'AFA-Buchung in AFA_Buchungen festhalten
                'AfaBuchungen / Verknüpfung zur AFA_valutage
                Dim FIMANAfaBuchungen As New FIMANAfaBuchungen
                ' The link row stores the booking year, the time of booking, the record number of
                ' the selected list item and the new journal ID. Afa_anzeigen lists these rows
                ' under the record.
                FIMANAfaBuchungen.Buchungsjahr = GStr_BuchungsJahr
                FIMANAfaBuchungen.Datum = Now()

                FIMANAfaBuchungen.af_NR = Get_Tag(Me.LvAfa)
                FIMANAfaBuchungen.jo_NR = FIMANJournal.ID
                ' If the link can't be stored, the posting still stands and only the message
                ' reports the problem. Otherwise Afa_anzeigen reloads the record, so the new
                ' posting appears in the bookings list.
                If FIMANAfaBuchungen.Add(GSQLServer, GMandant) = False Then
                    LInt_Fehler = MsgBox("Die durchgeführte AFA-Buchung wurde leider nicht protokolliert!", MsgBoxStyle.Critical, "AFA-Fehler")
                Else
                    Call Afa_anzeigen()
                End If
            Else
                LInt_Fehler = MsgBox("Es ist leider keine Buchung erfolgt. Es gibt keinen Betrag!", MsgBoxStyle.Critical, "AFA-Fehler")
            End If
        End If
    End Sub
#End Region
    'Subroutinen für das Menu und die ToolBar

    Private Sub roCommand2_Click(sender As Object, e As EventArgs) Handles roCommand2.Click
        Me.Picture4.Visible = False
    End Sub
    Private Sub roCommand1_Click(sender As Object, e As EventArgs) Handles roCommand1.Click
        Noch_Nicht_Planung("Diese Funktion wird erst später eingebaut")
        Me.Picture4.Visible = False
    End Sub
#Region "ToolBar"
    Private Sub ToolStripButton17_Click()
        Call Neu()
    End Sub
#End Region

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_AFA")
    End Sub
    ''' <summary>
    ''' InitializeComponent must run before FarbenFestlegen, which styles the controls that
    ''' InitializeComponent creates.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        FarbenFestlegen()

    End Sub
    Private Sub GesamtlisteDruckenToolStripMenuItem1_Click()
        Call Gesamtliste_drucken()
    End Sub

    ''' <summary>
    ''' Previews the schedule currently shown in LvAfaTabelle, titled with the object name.
    ''' Afa_anzeigen must therefore have filled the schedule for a record first.
    ''' </summary>
    Public Sub Abschreibungstabelle_drucken()

        Einstellungen_Drucker.Ueberschrift = "Abschreibungsliste " & Me.txtObjekt.Text
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.Automatisch
        Einstellungen_Drucker.ShowDialog()
        PrintListView = New PrintListView(Me.LvAfaTabelle)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Opens the short chart of accounts modally for the Soll combo box; Button1 does the same
        ' for the Haben combo box.
        KurzKontenPlan_Modal_aufrufen(True, Me.cboKontoSoll)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        KurzKontenPlan_Modal_aufrufen(True, Me.cboKontoHaben)
    End Sub
    ''' <summary>
    ''' Any change of cost, term or rate recomputes the rate and the yearly amount through
    ''' Berechnen.
    ''' </summary>
    Private Sub Text3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnschaffungswert.TextChanged
        Berechnen()
    End Sub
    ''' <summary>
    ''' Derives the linear rate and yearly amount from cost and term: rate = 100 / term and amount =
    ''' cost / term. For example, a cost of 12000 and a term of 4 give 25 % and 3000. Because the
    ''' rate follows the term, a rate typed by hand is overwritten. Each box this method changes
    ''' runs it again through the TextChanged handlers.
    ''' </summary>
    Public Sub Berechnen()

        ' A non-numeric term first becomes "0", and the zero check below turns it into "1", so the
        ' divisions use 1. Each assignment re-enters this method through the term box's
        ' TextChanged handler.
        If Not IsNumeric(Me.txtLaufzeit.Text) Then
            Me.txtLaufzeit.Text = "0"
        End If

        If ConvertToDouble(txtLaufzeit.Text) = 0.0 Then
            Me.txtLaufzeit.Text = "1"
        End If

        Me.txtAbschreibungsSatz.Text = Helper.Zahlformat(100 / ConvertToDouble(txtLaufzeit.Text), ZAHLFORMAT_ART.EuroStellen, True, False, 2)

        If ConvertToDouble(txtLaufzeit.Text) = 0.0 Then

            Me.txtAbschreibungsBetrag.Text = "0"

        Else

            Me.txtAbschreibungsBetrag.Text = Helper.Zahlformat(ConvertToDouble(txtAnschaffungswert.Text) / ConvertToDouble(txtLaufzeit.Text), ZAHLFORMAT_ART.EuroStellen, True, False, 2)

        End If
    End Sub
    Private Sub Text4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLaufzeit.TextChanged
        Berechnen()
    End Sub
    Private Sub Text5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAbschreibungsSatz.TextChanged
        Berechnen()
    End Sub
    ''' <summary>
    ''' Clears the filter and lists every record again.
    ''' </summary>
    Private Sub btnSuchenLoeschen_Click(sender As Object, e As EventArgs) Handles btnSuchenLoeschen.Click

        Me.SuchenTextBox.Text = ""
        MStr_Suchbegriff = Me.SuchenTextBox.Text
        Auflisten(MStr_Suchbegriff)

    End Sub
    ''' <summary>
    ''' Filters while typing: each change of the text reloads the list from the database with the
    ''' new term.
    ''' </summary>
    Private Sub SuchenTextBox_TextChanged(sender As Object, e As EventArgs) Handles SuchenTextBox.TextChanged

        MStr_Suchbegriff = Me.SuchenTextBox.Text
        Auflisten(MStr_Suchbegriff)

    End Sub
#Region "Alte Routinen"
    ''' <summary>
    ''' Loads the record selected in LvAfa into the fields, rebuilds the schedule in LvAfaTabelle
    ''' and the list of postings in LvAfaBuchungen, and enters change mode. Nothing happens when no
    ''' row is selected. A failed read shows an error and leaves the fields as they were.
    ''' </summary>
    Private Sub Afa_anzeigen()
        Dim LInt_Anzahl As Integer
        Dim LInt_Anschaffungsjahr As Integer
        Dim LInt_Monat As Integer = 0

        ' Blocks Modul_beenden while the schedule is built. It is cleared when this method
        ' leaves.
        MBoo_Berechnung_laeuft = True
        Try

            ' GInt_AbSchluss = 2 shows the hint label and picture.
            If GInt_AbSchluss = 2 Then
                Me.LblHinweisEBK.Visible = True
                Me.PicHinweisEBK.Visible = True
            End If

            Dim LInt_Nr As Integer

            If Me.LvAfa.SelectedItems.Count > 0 Then

                LInt_Nr = Helper.Get_Tag(Me.LvAfa)
                Dim FIMANAfa As New FIMANAfa
                If FIMANAfa.Read(LInt_Nr, GSQLServer, GMandant) = True Then
                    ' TrimEnd removes trailing blanks from the stored texts before they are shown.
                    Me.txtObjekt.Text = FIMANAfa.BEZEICHNUNG.TrimEnd
                    Me.dtpTagAnschaffung.Value = FIMANAfa.Anschaffungstag
                    Me.cboKontoHaben.Text = FIMANAfa.Konto_Haben_Erstellung.TrimEnd 'Anlage-Konto
                    Me.cboKontoSoll.Text = FIMANAfa.AFA_KONTO.TrimEnd 'Aufwandskonto = Aufwand
                    Me.txtAnschaffungswert.Text = Helper.Zahlformat(FIMANAfa.AnschaffungsWert_EUR, ZAHLFORMAT_ART.EuroStellen, True, False, 2)
                    Me.txtBemerkungen.Text = FIMANAfa.Bemerkung
                    Me.txtLaufzeit.Text = FIMANAfa.LAUFZEIT.ToString
                    Me.txtAbschreibungsSatz.Text = Helper.Zahlformat(FIMANAfa.AFA_Satz_Prozent, ZAHLFORMAT_ART.EuroStellen, False, False, 2)
                    Me.txtAbschreibungsBetrag.Text = Helper.Zahlformat(FIMANAfa.AFA_Betrag_EUR, ZAHLFORMAT_ART.EuroStellen, True, False, 2)
                    ' For the linear method the booking amount is prefilled with the yearly
                    ' amount.
                    Me.txtBetrag.Text = Helper.Zahlformat(FIMANAfa.AFA_Betrag_EUR, ZAHLFORMAT_ART.EuroStellen, True, False, 2)
                    Me.dtpDatumLetzteBuchung.Value = FIMANAfa.DATUM_LETZTE_BUCHUNG
                    FIMANAdresse.Adresse_Schluessel_ID(FIMANAfa.Adresse_Schluessel, TxtAdresseSchluessel, GSQLServer, GMandant)
                    Me.cboWaehrungEB.Text = FIMANAfa.Waehrung

                    Me.ChkSteuerrelevanz.Checked = FIMANAfa.Steuerrelevanz
                    Anzeige_Steuerrelevanz(CboSteuerrelevanzKategorie, FIMANAfa.SteuerrelevanzKategorie)

                    ' The radio buttons are set through Checked, which doesn't raise their Click
                    ' handlers. The option fields are therefore assigned directly, here and for
                    ' the timing rule below.
                    MInt_AFAArt = FIMANAfa.AFA_ART
                    Select Case FIMANAfa.AFA_ART
                        Case 0
                            Me.rbLinear.Checked = True
                        Case 1
                            Me.rbDegressiv.Checked = True
                    End Select

                    ' Degressive amounts change every year, so no booking amount is suggested.
                    If FIMANAfa.AFA_ART = 1 Then
                        Me.txtBetrag.Text = ""
                    End If

                    MInt_Jahr_Monats_AFA = FIMANAfa.MONATSAFA
                    FIMANAdresse.Adresse_Schluessel_ID(FIMANAfa.Adresse_Schluessel, TxtAdresseSchluessel, GSQLServer, GMandant)

                    Select Case MInt_Jahr_Monats_AFA
                        Case 0
                            Me.rbGanzJahresAbschreibung.Checked = True
                        Case 1
                            Me.rbMonatsGenaueAbschreibung.Checked = True
                        Case 2
                            Me.rbHalbJahresRegelung.Checked = True
                    End Select

                    Me.cbhkRestwertBuchung.Checked = FIMANAfa.RestbuchwertBuchung

                    MBoo_AenderungsModus = True
                    SetMode()

                    MDou_Buchwert_EUR = FIMANAfa.AnschaffungsWert_EUR
                    MInt_Laufzeit_Jahre = FIMANAfa.LAUFZEIT
                    ' With residual value booking the schedule gets one more year. A first year
                    ' that was cut to half or to its remaining months is then completed in that
                    ' extra final row.
                    If FIMANAfa.RestbuchwertBuchung = True Then
                        MInt_Laufzeit_Jahre = MInt_Laufzeit_Jahre + 1
                    End If

                    Me.LvAfaTabelle.Items.Clear()

                    LInt_Anschaffungsjahr = FIMANAfa.Anschaffungstag.Year
                    LInt_Monat = FIMANAfa.Anschaffungstag.Month

                    ' There is one row per year, starting at the purchase year. Str puts a space
                    ' in front of the year, so keeping the last 4 characters leaves the bare year.
                    For LInt_Anzahl = 1 To MInt_Laufzeit_Jahre

                        Dim LItem As New ListViewItem(RightS("                                                         " & Str(LInt_Anschaffungsjahr), 4))

                        If FIMANAfa.AFA_ART = 0 Then
                            'linear
                            ' Bei Restbuchwert und halbe AFA Not-AFA beachten im ersten und letzen jahr durch halbe AFA
                            If FIMANAfa.RestbuchwertBuchung = True Then
                                ' With residual booking, the first and last rows are reduced. The
                                ' half-year rule halves both. For example, a cost of 10000 over 5
                                ' years at 2000 a year gives six rows: 1000, 2000, 2000, 2000,
                                ' 2000, 1000.
                                MDou_AFA_Wert_EUR = FIMANAfa.AFA_Betrag_EUR

                                If MInt_Jahr_Monats_AFA = 2 And (LInt_Anzahl = 1 Or LInt_Anzahl = MInt_Laufzeit_Jahre) Then
                                    MDou_AFA_Wert_EUR = MDou_AFA_Wert_EUR / 2
                                End If

                                ' Month-exact, for a purchase in April at 2000 a year: the first
                                ' row is 2000 / 12 * 9 = 1500 and the last row is 2000 / 12 * 3 =
                                ' 500. Together with four full years of 2000 this totals 10000.
                                If MInt_Jahr_Monats_AFA = 1 Then
                                    If LInt_Anzahl = 1 Then
                                        MDou_AFA_Wert_EUR = MDou_AFA_Wert_EUR / 12 * (12 - LInt_Monat + 1)
                                    ElseIf LInt_Anzahl = MInt_Laufzeit_Jahre Then
                                        MDou_AFA_Wert_EUR = MDou_AFA_Wert_EUR / 12 * (LInt_Monat - 1)
                                    End If
                                End If

                            Else
                                ' Without residual booking every year gets the full amount,
                                ' whatever the timing rule.
                                MDou_AFA_Wert_EUR = FIMANAfa.AFA_Betrag_EUR
                            End If

                            ' Depreciation is capped at the remaining book value. The last row can
                            ' therefore be smaller, and any later rows show 0.
                            If MDou_AFA_Wert_EUR > MDou_Buchwert_EUR Then
                                MDou_AFA_Wert_EUR = MDou_Buchwert_EUR
                            End If

                            ' The value left after this row becomes the starting book value of the
                            ' next row.
                            MDou_RestBuchWert_EUR = MDou_Buchwert_EUR - MDou_AFA_Wert_EUR
                            ' Amounts are right-aligned by padding them with spaces and keeping
                            ' the last 13 characters.
                            LItem.SubItems.Add(RightS("                                                         " & Helper.Zahlformat(MDou_Buchwert_EUR, ZAHLFORMAT_ART.EuroStellen, False, False, 2), 13))
                            LItem.SubItems.Add(RightS("                                                         " & Helper.Zahlformat(MDou_AFA_Wert_EUR, ZAHLFORMAT_ART.EuroStellen, False, False, 2), 13))
                            LItem.SubItems.Add(RightS("                                                         " & Helper.Zahlformat(MDou_RestBuchWert_EUR, ZAHLFORMAT_ART.EuroStellen, False, False, 2), 13))
                            MDou_Buchwert_EUR = MDou_RestBuchWert_EUR
                        ElseIf FIMANAfa.AFA_ART = 1 Then

                            ' Degressive: the rate is applied to the current book value. For
                            ' example, 10000 at 20 % gives 2000, then 1600, then 1280.
                            MDou_AFA_Wert_EUR = MDou_Buchwert_EUR * FIMANAfa.AFA_Satz_Prozent / 100
                            ' Records saved by this form carry HALB = 0. Only for 1 or -1 are the
                            ' first and last rows halved.
                            If (FIMANAfa.HALB = 1 Or FIMANAfa.HALB = -1) And (LInt_Anzahl = 1 Or LInt_Anzahl = MInt_Laufzeit_Jahre) Then
                                MDou_AFA_Wert_EUR = MDou_AFA_Wert_EUR / 2
                            End If
                            If MDou_AFA_Wert_EUR > MDou_Buchwert_EUR Then
                                MDou_AFA_Wert_EUR = MDou_Buchwert_EUR
                            End If
                            MDou_RestBuchWert_EUR = MDou_Buchwert_EUR - MDou_AFA_Wert_EUR
                            LItem.SubItems.Add(RightS("                                                         " & Helper.Zahlformat(MDou_Buchwert_EUR, ZAHLFORMAT_ART.EuroStellen, False, False, 2), 13))
                            LItem.SubItems.Add(RightS("                                                         " & Helper.Zahlformat(MDou_AFA_Wert_EUR, ZAHLFORMAT_ART.EuroStellen, False, False, 2), 13))
                            LItem.SubItems.Add(RightS("                                                         " & Helper.Zahlformat(MDou_RestBuchWert_EUR, ZAHLFORMAT_ART.EuroStellen, False, False, 2), 13))
                            MDou_Buchwert_EUR = MDou_RestBuchWert_EUR
                        End If

                        LItem.ToolTipText = RightS("                                                         " & Str(LInt_Anschaffungsjahr), 4)
                        Me.LvAfaTabelle.Items.Add(LItem)

                        LInt_Anschaffungsjahr = LInt_Anschaffungsjahr + 1
                    Next LInt_Anzahl

                    Me.LvAfaBuchungen.Items.Clear()

                    Dim LLis_FIMANAfa_Buchungen As New List(Of FIMANAfaBuchungen)
                    ' These are the postings linked to this record through FIMANAfaBuchungen,
                    ' written there by BuchenAfa.
                    LLis_FIMANAfa_Buchungen = FIMANAfaBuchungen.Liste(LInt_Nr, GSQLServer, GMandant)

                    For Each TAfaBuchung As FIMANAfaBuchungen In LLis_FIMANAfa_Buchungen

                        Dim item1 As New ListViewItem(TAfaBuchung.NR.ToString)
                        item1.SubItems.Add(TAfaBuchung.jo_NR.ToString)
                        item1.SubItems.Add(TAfaBuchung.joBeleg)
                        item1.SubItems.Add(Format(TAfaBuchung.joDatum, "dd.MM.yyyy"))
                        item1.SubItems.Add(TAfaBuchung.Buchungsjahr)
                        item1.SubItems.Add(TAfaBuchung.joSollKontoEinzelbuchung)
                        item1.SubItems.Add(TAfaBuchung.joHabenKontoEinzelbuchung)
                        Dim LStr_Betrag = Helper.Zahlformat(TAfaBuchung.joBetragEinzelbuchung, ZAHLFORMAT_ART.EuroStellen, False, False, 2)
                        item1.SubItems.Add(LStr_Betrag)
                        Dim LStr_Buchungstext1 = GStr_PlatzVorSpalte & TAfaBuchung.joText1
                        item1.SubItems.Add(LStr_Buchungstext1)

                        Dim LStr_Adresse_Name As String = ""
                        Dim LInt_Adresse_Schluessel As Integer = TAfaBuchung.Adresse_Schluessel
                        ' Only a positive address key is resolved to a name; otherwise the column
                        ' stays empty.
                        If LInt_Adresse_Schluessel > 0 Then
                            LStr_Adresse_Name = FIMANAdresse.Adresse_Schluessel_ID(LInt_Adresse_Schluessel, GSQLServer, GMandant)
                        End If
                        item1.SubItems.Add(LStr_Adresse_Name)

                        Dim LStr_Quelle As String = Buchungsquelle_Text(TAfaBuchung.joBuchungsquelle)
                        item1.SubItems.Add(LStr_Quelle)

                        Dim Ext As String = ""
                        ' A failing document lookup is reported for its row only. The row is still
                        ' added with an empty document column, and the loop continues.
                        Try
                            Ext = Dokument_darstellen(TAfaBuchung.jo_NR, 1, GSQLServer, GMandant)

                        Catch ex As Exception
                            Fehler.Anzeige("ERROR", "Afa_anzeigen_Dokument", ex, ex.Message, True, True, False)

                        End Try
                        item1.SubItems.Add(Ext)

                        'Kontrolle
                        Dim LStr_Kontrolle As String = ""
                        ' "X" marks a posting that carries the check flag.
                        If TAfaBuchung.joKontrolle = True Then
                            LStr_Kontrolle = "X"
                        Else
                            LStr_Kontrolle = ""
                        End If
                        item1.SubItems.Add(LStr_Kontrolle)

                        ' Tag holds the link number from FIMANAfaBuchungen, not the journal
                        ' number.
                        item1.Tag = TAfaBuchung.NR
                        item1.ToolTipText = TAfaBuchung.NR.ToString
                        Me.LvAfaBuchungen.Items.Add(item1)
                    Next

                    ' Change mode enables change and delete for the loaded record.
                    MBoo_AenderungsModus = True
                    SetMode()
                Else
                    Fehler.Anzeige("Fehler bei Anzeige", "tlvAfa_ClickElement", "Der Datensatz konnte nicht gelesen werden", True, False, False)
                End If
            End If
        Finally
            ' This runs on every exit, including exceptions, so Modul_beenden can close the form
            ' again.
            MBoo_Berechnung_laeuft = False
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Reopens the database connection into GSQLServer, then fills TxtAdresseSchluessel from the
    ''' two stored values read below. The save methods and BuchenAfa later turn that key into an
    ''' address number through Adresse_Schluessel_Name.
    ''' </summary>
    Private Sub BtnAdresse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdresse.Click

        Try
            'Datenbank öffnen
            GSQLServer = Draveno_Datenbank_oeffnen(True, True)

            ' Schluessel and nr come from the Draveno_Zwischenspeicher section. The key is shown
            ' and the number is kept in Tag.
            Dim LStr_Schluessel As String = Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
            Dim LStr_Adresse_nr As String = Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)

            Me.TxtAdresseSchluessel.Text = LStr_Schluessel
            Me.TxtAdresseSchluessel.Tag = LStr_Adresse_nr

        Catch Ex As Exception
            Fehler.Anzeige("ERROR", "AFA_Verwaltung:BtnAdresse_Click", Ex, Ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub SuchenTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SuchenTextBox.KeyPress
        BingBlogger(e)
    End Sub

    ''' <summary>
    ''' A click on a list row loads that record. Afa_anzeigen does nothing if the click leaves no
    ''' row selected.
    ''' </summary>
    Private Sub LvAfa_Click(sender As Object, e As EventArgs) Handles LvAfa.Click
        Afa_anzeigen()
    End Sub

    Private Sub LvAfaTabelle_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvAfaTabelle.DrawColumnHeader

    End Sub

    Private Sub LvAfa_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvAfa.DrawColumnHeader

    End Sub

    Private Sub LvAfaTabelle_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvAfaTabelle.DrawItem

    End Sub

    Private Sub LvAfaTabelle_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvAfaTabelle.DrawSubItem

    End Sub

    Private Sub LvAfa_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvAfa.DrawItem

    End Sub

    Private Sub LvAfa_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvAfa.DrawSubItem

    End Sub

    ''' <summary>
    ''' Passes the check box and the category combo box to SteuerrelevanzAktivieren each time the
    ''' check box is clicked.
    ''' </summary>
    Private Sub ChkSteuerrelevanz_Click(sender As Object, e As EventArgs) Handles ChkSteuerrelevanz.Click
        SteuerrelevanzAktivieren(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)
    End Sub
End Class
