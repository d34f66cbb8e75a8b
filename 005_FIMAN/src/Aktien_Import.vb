Imports System.Windows.Forms.RibbonPanel

Public Class Aktien_Import
    'Globale Variablen
    Dim MStr_File As String 'Dateiname der Import-File
    Dim MStr_Text As String
    Dim MInt_Such_Art As Integer 'UNION = 0; dit = 1
    Dim MInt_Datums_Art As Integer
    Dim MInt_Datums_Art2 As Integer
    Dim MInt_Such_Art2 As Integer
    Dim MInt_Format As Integer
    Dim MInt_Anzahl_Methode3 As Integer
    Dim MInt_aendern As Integer 'für Methode 3
    Dim MStr_File_Name As String   'Name der Datei die geöffnet wurde
    Dim MStr_WertPapierNummer As String 'Laufende Nummer der WKN bzw. ISIN
    Dim MStr_TickerNr As String 'Ticker-Nummer (dit-Datei)
    Dim MStr_Datum As String 'Datum als String
    Dim MStr_Kurs As String
    Dim MStr_AktienName As String
    Dim MDou_Kurs, MDou_Datum As Double
    Dim MDou_Heute As Double
    Dim MInt_Pos As Integer
    Dim MInt_Aktien_Art As Integer '0= Aktien, 1= Fonds 2=Indiz 3=Kunden-Fonds
    Dim MStr_DS1, MStr_DS2, MStr_DS3, MStr_DS4 As String
    Dim MStr_Trennzeichen As String
    Dim GInt_DS_Pos_Alt, GInt_DS_Pos_Neu As Integer
    Dim MStr_Dummy As String
    Dim MDou_SplittingFaktor As Double
    Dim MStr_Umsatz As String
    Dim MInt_Methode_Nummer As Integer  'Die entsprechende Importmethode ist bereits vorher ausgewählt worden
    Dim MInt_Art_Union As Integer
    Dim MInt_Art_DIT As Integer
    Dim MStr_Pfad_Anzeige1 As String
    Dim MStr_Pfad_Anzeige2 As String
    Dim MStr_Info_Text_Anzeige1 As String
    Dim MStr_Info_Text_Anzeige2 As String


    ''' <summary>
    ''' Holds 501 entries, indexes 0 to 500.
    ''' </summary>
    Dim MT_Kurslisten_Inhalt(500) As Aktien_Modul.TYPE_DEF_KURSLISTEN_NAMEN
    Dim MInt_Kurs_Update_Auswahl As Integer 'Auswahl, welcher Kurs-Update-Modus gerade verarbeitet wird
    Dim MInt_Kurs_DB_Update_Auswahl As Integer
    Dim MDou_Beginn_Zeit As Double
    Dim MInt_Zeit_Zähler As Integer

    Public Sub New()
        InitializeComponent()
        ' Must follow InitializeComponent, because it styles controls created there.
        FarbenFestlegen()
    End Sub

    Private Sub TaskItem1_Click(ByVal sender As Object, ByVal e As EventArgs)
        BtnImport.Enabled = False
        BtnModul.Enabled = False
        Module_ausblenden()
        panVerlaufsanzeige.Visible = True
        GBoo_Berechnungs_Abbruch = False
        BtnImportStop.Enabled = True
        Dim LStr1 As Verlaufsanzeige
        LStr1.PanelName = panVerlaufsanzeige
        LStr1.sichtbar = True
        Dim LStr_Protokoll As New FIMANProtokoll
        LStr_Protokoll.LvProtokoll = LvProtokoll
        LStr_Protokoll.Protokoll_Art = FIMANProtokoll.Art.Manueller_Kursimport
        LStr_Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        LStr_Protokoll.PanVerlaufsanzeige = LStr1
        ' This does the same run as Formaterkennung but leaves MBoo_Berechnung_laeuft unchanged.
        ' During this run Modul_beenden does not refuse to close.
        Internet_Kurs_Modul.Automatik_Erkennung("", "", False, LStr_Protokoll, ImportFenster.Aktienkurse, True, ChkVorhandeneKurseUeberschreiben.Checked, LvImportListe, chkUebernahmeInStammdaten.Checked, GSQLServer)

        ProgressBar1.Visible = False
        BtnImportStop.Enabled = False
        Letztes_Import_Datum_Anzeige(GSQLServer, LvImportListe, True)

        BtnImport.Enabled = True
        BtnModul.Enabled = True
    End Sub
    Private Sub Modul_beenden()
        'Datumssuchart (kürzestes Datum usw.)
        Dim Lint_Return As Integer
        ' These keys and stores must match the reads in AktienKurse_Import_Load. M2UEB goes to
        ' ClientDaten and all others to ServerDaten.
        Lint_Return = INIFile.Schreiben("Aktien", "WDA", MInt_Datums_Art, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Lint_Return = INIFile.Schreiben("Aktien", "M2DAT", MInt_Datums_Art2, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Lint_Return = INIFile.Schreiben("Aktien", "M2UEB", chkUebernahmeInStammdaten.Checked, INIFile.ENUM_INIPROFIL.LOKAL_0)
        Lint_Return = INIFile.Schreiben("Aktien", "Kurse_ueberschreiben", ChkVorhandeneKurseUeberschreiben.Checked, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Lint_Return = INIFile.Schreiben("Aktien", "M2SUC", MInt_Such_Art2, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Lint_Return = INIFile.Schreiben("Aktien", "M2FOR", MInt_Format, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Lint_Return = INIFile.Schreiben("Aktien", "Import_Pfad_allgemein", Text27.Text, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        ' Settings are written before this check, so they are saved even when closing is refused.
        ' Only Formaterkennung sets MBoo_Berechnung_laeuft.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Import", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Info)
        End If
    End Sub

    Private Sub TaskItem2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Module_ausblenden()
    End Sub
    Public Sub Hinweis_Kurse_Abos()
        Agenten_Speak("Kurs-Abos", "Verschiedene Anbieter bieten kostenlose oder günstige Kurse-Abos per E-Mail, die der FIMAN importieren kann. Folgende Internet-Seiten können wir hierzu empfehlen: https://www.union-investment.de", True, True, AgentenSpeakIcons.Info)
    End Sub
    Private Sub Aktien_Import_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The key "KursImport" must match the one used in Fenster_Koordinaten_laden.
        Fenster_Koordinaten_speichern("KursImport", Me)
    End Sub
    Private Sub AktienKurse_Import_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SpaltenBreite_speichern_Tabelle("TabelleEinstellungen", LvImportListe)
        SpaltenBreite_speichern_Tabelle("ManuellerImportProtokoll", LvProtokoll)
    End Sub
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        'nicht dynamisch - alle Formulare
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        RibbonAnpassung(Ribbon1, False, False, 200)
        HintergrundAnpassungForm(Me, FormArt.Aktienkurse)
        ButtonAnpassung(BtnImportStop, FormArt.Aktienkurse, True)

        ListViewAnpassung(LvImportListe, True, FormArt.Aktienkurse, False, False, FormName.Standard)
        ListViewAnpassung(LvProtokoll, True, FormArt.Aktienkurse, False, False, FormName.Standard)

        Schriftanpassung(ChkVorhandeneKurseUeberschreiben)
        Schriftanpassung(chkUebernahmeInStammdaten)

        SchriftanpassungenTextBoxen(Me, FormArt.Aktienkurse)
        SchriftanpassungenComboBoxen(Me, FormArt.Aktienkurse)
        SchriftanpassungenLabel(Me, FormArt.Aktienkurse)
        LabelAnpassung(chkUebernahmeInStammdaten, FormArt.Aktienkurse)
        LabelAnpassung(ChkVorhandeneKurseUeberschreiben, FormArt.Aktienkurse)

    End Sub
    Private Sub AktienKurse_Import_Load(sender As Object, e As EventArgs) Handles Me.Load
        Info_Zeile("DEBUG", "--- Kursimport wurde aufgerufen ---", "", False)
        Try
            ' Falls back to 760 x 680, tall enough for the options panel at the bottom, if no
            ' position is stored. A failure is reported, and loading continues.
            Fenster_Koordinaten_laden("KursImport", Me, 760, 680)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_AktienKurseImport", ex.Message, True, True, False)
        End Try
        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strImportVonBoersenkurse)
        Module_ausblenden()
        panVerlaufsanzeige.Visible = True
        panVerlaufsanzeige.BringToFront()
        Dim LBoo_Speak As Boolean
        ' Must run before the currency list is built, because the list selects Waehrung_Nr
        ' afterwards.
        Währung_ändern(GInt_Währung_Vorgabe_import_aktienkurse)


        ' GSQLServer is opened here only when GBoo_Aktien_Anzeige is False. Otherwise the existing
        ' connection is used.
        If Aktien_Modul.GBoo_Aktien_Anzeige = False Then
            Info_Zeile("DEBUG", "--- Aktien_Import:AKTIEN_Datenbank_oeffnen/AktienKurse_Import_Load ---", "", False)
            GSQLServer = AKTIEN_Datenbank_oeffnen(False, False, ENU_FORMMODULE.AktienKurse_verwalten4, False)
        End If

        ' The table names must match those used when saving in AktienKurse_Import_FormClosing.
        SpaltenBreite_laden_Tabelle("TabelleEinstellungen", LvImportListe)
        SpaltenBreite_laden_Tabelle("ManuellerImportProtokoll", LvProtokoll)
        Internet_Pfade_laden()
        Parameter_FIMAN_Anbieter_laden()
        Parameter_Proxy_laden()
        LBoo_Speak = INIFile.Auslesen("Aktien", "Internet_Download_Anzeige", False, 7)
        ' Defaults apply when a key is missing: WDA 0, M2DAT 3, M2SUC 0, M2FOR 0. The import path
        ' falls back to the client's data path.
        MInt_Datums_Art = INIFile.Auslesen("Aktien", "WDA", 0, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        MInt_Datums_Art2 = INIFile.Auslesen("Aktien", "M2DAT", 3, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        chkUebernahmeInStammdaten.Checked = INIFile.Auslesen("Aktien", "M2UEB", False, INIFile.ENUM_INIPROFIL.LOKAL_0)
        ChkVorhandeneKurseUeberschreiben.Checked = INIFile.Auslesen("Aktien", "Kurse_ueberschreiben", False, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        MInt_Such_Art2 = INIFile.Auslesen("Aktien", "M2SUC", 0, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        MInt_Format = INIFile.Auslesen("Aktien", "M2FOR", 0, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Text27.Text = INIFile.Auslesen("Aktien", "Import_Pfad_allgemein", GMandant.Datenpfad, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)

        Menue_Währungs_Anzeige_auflisten(False, True, True)
        ' Only two items are listed, so Waehrung_Nr must be 0 or 1 here. Any other index throws.
        Währung.SelectedIndex = Waehrung_Nr
        MInt_Art_Union = 0
        MInt_Art_DIT = 0

        Letztes_Import_Datum_Anzeige(GSQLServer, LvImportListe, True)

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_manueller_Import")
    End Sub
    Private Sub Menue_Währungs_Anzeige_auflisten(ByVal LBoo_nur_DM_EURO As Boolean, ByVal LBoo_AufEinenBlick_aktualisieren As Boolean, ByVal LBoo_sichtbar As Boolean)
        'Liste beim Neustart aufbauen
        Währung.Visible = LBoo_sichtbar
        Währung.Items.Clear()
        If LBoo_nur_DM_EURO = False Then
            ' Only the first two entries of GStr_Währung_Name are offered.
            For LInt_Zaehler1 As Integer = 0 To 1
                Währung.Items.Add(GStr_Währung_Name(LInt_Zaehler1))
            Next
            Währung.SelectedIndex = Waehrung_Nr
        Else
            Währung.Items.Add("DEM")
            Währung.Items.Add("EURO")
            ' In the DEM/EURO list, index 1 selects EURO.
            Währung.SelectedIndex = 1
        End If
        If LBoo_AufEinenBlick_aktualisieren = True Then
            If GBoo_auf_einen_Blick_unterdrücken = False And FIBU_Modul.GBoo_Exist = True Then Auf_einen_Blick_Fenster_Größe(2)
        End If
    End Sub
    Public Sub Hilfe_Assistent()
        Dim frm_1 As New AssistentAllgemein()
        Dim LStr_Dummy As String = "Import"
        frm_1.ModulName = "Assistent für '" & LStr_Dummy & "'"
        frm_1.ModulVerwendung = "'" & LStr_Dummy & "' verwenden"
        frm_1.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & LStr_Dummy & "'"
        frm_1.Info = "Sie können hier Aktien-/Fonds-Kurse importieren. Bitte wählen Sie das gewünschte Format aus. Ist kein erforderliches Format vorhanden, dann wenden Sie sich an den Autor dieses Programmes."
        frm_1.OfflineHilfe = "OFFLINE_HILFE_manueller_Import"
        frm_1.Show()
        Vordergrund(frm_1, HelperModul.VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub
    ''' <summary>
    ''' Currency numbers passed in are 1-based and Waehrung_Nr is 0-based. For example, 2 sets
    ''' Waehrung_Nr to 1. A value of 0 or less never changes it, and no change is made while
    ''' GBoo_Berechnung_läuft is True.
    ''' </summary>
    Public Sub Währung_ändern(ByVal LInt_Neue_Währung As Integer)
        'Währungsänderung
        If LInt_Neue_Währung - 1 <> Waehrung_Nr Then
            If GBoo_Berechnung_läuft = False Then
                If LInt_Neue_Währung > 0 Then Waehrung_Nr = LInt_Neue_Währung - 1
            End If
        End If

    End Sub

    Private Sub Command23_Click(ByVal sender As Object, ByVal e As EventArgs)
        MInt_Methode_Nummer = 2
        befehl3_Click()
    End Sub
    Private Sub befehl3_Click()

        ' Stored as an OLE Automation date, where the integer part counts days and the fraction
        ' the time of day. Noon gives a fraction of 0.5.
        MDou_Heute = DateAndTime.Now.ToOADate
        'Datei mit Dialog öffnen
        MStr_File_Name = MStr_File
        ' The dialog starts from the data path plus the previously used file name.
        MStr_File_Name = Open_File("Kurs-Import", "", GMandant.Datenpfad & MStr_File_Name)
        Prozent_Anzeige(ProgressBar1, Pfad_Anzeige1, Info_Text1, MStr_File_Name, 0, 0)
        Dim LStr_Verlaufsanzeige As Verlaufsanzeige
        LStr_Verlaufsanzeige.PanelName = panVerlaufsanzeige
        LStr_Verlaufsanzeige.sichtbar = True
        Dim LStr_Protokoll As New FIMANProtokoll
        LStr_Protokoll.LvProtokoll = LvProtokoll
        LStr_Protokoll.Protokoll_Art = FIMANProtokoll.Art.Manueller_Kursimport
        LStr_Protokoll.PanVerlaufsanzeige = LStr_Verlaufsanzeige
        LStr_Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        Dim LStr_File As String = MStr_File_Name
        MStr_Text = ""
        If MsgBox("Ist die Währung " & GStr_Währung_Name(Waehrung_Nr) & " korrekt ?", MsgBoxStyle.YesNo, "Währungsprüfung") = vbYes Then
            ' Uses the same 1-based offset as Währung_ändern. The second question is asked only
            ' when the chosen currency differs from the import default.
            If Waehrung_Nr + 1 <> GInt_Währung_Vorgabe_import_aktienkurse Then
                If MsgBox("Sind Sie sicher, doch die Währung " & GStr_Währung_Name(Waehrung_Nr) & " zu nehmen ?", MsgBoxStyle.YesNo, "Währungsprüfung") <> vbYes Then
                    ' This exit comes before OKON, so OKOFF is not reached on this path.
                    Exit Sub
                End If
            End If
            ' The import runs only when Disk_Test2 returns True for the chosen file. Otherwise
            ' only OKOFF follows.
            If Disk_Test2(LStr_File, True) Then
                OKON()
                ' Method 0 does nothing, and methods 3 and 5 only show a message. The
                ' Command*_Click handlers set MInt_Methode_Nummer before calling this.
                If MInt_Methode_Nummer = 0 Then
                    'Union-Methode 1
                ElseIf MInt_Methode_Nummer = 1 Then
                    Internet_Kurs_Modul.Import_Methode2(LStr_File, "", LStr_Protokoll, ImportFenster.Aktienkurse, True, ChkVorhandeneKurseUeberschreiben.Checked, LvImportListe, chkUebernahmeInStammdaten.Checked, GSQLServer)
                ElseIf MInt_Methode_Nummer = 2 Then  'Formatwahl festlegen (Deka)
                    Internet_Kurs_Modul.Import_Deka(LStr_File, LStr_Protokoll, ImportFenster.Aktienkurse, ChkVorhandeneKurseUeberschreiben.Checked, LvImportListe, chkUebernahmeInStammdaten.Checked, GSQLServer)
                ElseIf MInt_Methode_Nummer = 3 Then
                    Agenten_Speak("ADIG/fnet", "Dies ist eine alte Methode, die nicht mehr unterstützt wird.", True, True, AgentenSpeakIcons.Info)
                ElseIf MInt_Methode_Nummer = 4 Then
                    Internet_Kurs_Modul.Import_UnionErkennung(LStr_File, Nothing, LStr_Protokoll, ImportFenster.Aktienkurse, ChkVorhandeneKurseUeberschreiben.Checked, LvImportListe, chkUebernahmeInStammdaten.Checked, GSQLServer)
                ElseIf MInt_Methode_Nummer = 5 Then
                    Agenten_Speak("Market-Connect", "Dies ist eine alte Methode, die nicht mehr unterstützt wird.", True, True, AgentenSpeakIcons.Info)
                ElseIf MInt_Methode_Nummer = 6 Then
                    Internet_Kurs_Modul.Import_DIT(LStr_File, Nothing, LStr_Protokoll, ImportFenster.Aktienkurse, ChkVorhandeneKurseUeberschreiben.Checked, LvImportListe, chkUebernahmeInStammdaten.Checked, GSQLServer)
                End If
            End If
        End If
        OKOFF()

    End Sub

    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Modul_beenden()
    End Sub


    Private Sub BtnImport_Click(sender As Object, e As EventArgs) Handles BtnImport.Click
        Formaterkennung()
    End Sub

    Private Sub BtnImportUebersicht_Click(sender As Object, e As EventArgs) Handles BtnImportUebersicht.Click
        ImportUebersicht_anzeigen()
    End Sub


    Public Sub Module_ausblenden()
        panVerlaufsanzeige.Visible = False
    End Sub

    ''' <summary>
    ''' A click anywhere on the panel also opens the assistant, not only on RbAssistent.
    ''' </summary>
    Private Sub RibbonPanel3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonPanel3.Click
        Hilfe_Assistent()
    End Sub

    Private Sub RbAssistent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RbAssistent.Click
        Hilfe_Assistent()
    End Sub

    Private Sub BtnOnlineKurse_Click(sender As Object, e As EventArgs) Handles BtnOnlineKurse.Click
        Offlinehilfe_anzeigen()
    End Sub

    Private Sub BtnKursAbos_Click(sender As Object, e As EventArgs) Handles BtnKursAbos.Click
        Hinweis_Kurse_Abos()
    End Sub

    Private Sub Command15_Click(ByVal sender As Object, ByVal e As EventArgs)
        MInt_Methode_Nummer = 1
        befehl3_Click()
    End Sub

    Private Sub RBHilfe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RBHilfe.Click
        Hinweis_Kurse_Abos()
    End Sub
    Private Sub Command37_Click(ByVal sender As Object, ByVal e As EventArgs)
        MInt_Methode_Nummer = 6
        befehl3_Click()
    End Sub

    Private Sub Command21_Click(ByVal sender As Object, ByVal e As EventArgs)
        MInt_Methode_Nummer = 4
        befehl3_Click()
    End Sub
    Private Sub Command17_Click(ByVal sender As Object, ByVal e As EventArgs)
        MInt_Methode_Nummer = 0
        befehl3_Click()
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_manueller_Import")
    End Sub
    Private Sub Command25_Click(ByVal sender As Object, ByVal e As EventArgs)
        MInt_Methode_Nummer = 3
        befehl3_Click()
    End Sub
    Private Sub Command7_Click(ByVal sender As Object, ByVal e As EventArgs)
        MInt_Methode_Nummer = 5
        befehl3_Click()
    End Sub
    Private Sub Formaterkennung()
        ' The flag stays True for the whole run, so Modul_beenden will not close the window
        ' meanwhile.
        MBoo_Berechnung_laeuft = True
        BtnImport.Enabled = False
        BtnModul.Enabled = False
        Module_ausblenden()
        panVerlaufsanzeige.Visible = True
        ' The flag must be reset before each run. Otherwise a stop pressed during the previous run
        ' would still be set.
        GBoo_Berechnungs_Abbruch = False
        Info_Text1.Text = ""
        BtnImportStop.Enabled = True
        Dim LStr_Verlaufsanzeige As Verlaufsanzeige
        LStr_Verlaufsanzeige.PanelName = panVerlaufsanzeige
        LStr_Verlaufsanzeige.sichtbar = True
        Dim LStr_Protokoll As New FIMANProtokoll
        LStr_Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        LStr_Protokoll.Protokoll_Art = FIMANProtokoll.Art.Manueller_Kursimport
        LStr_Protokoll.PanVerlaufsanzeige = LStr_Verlaufsanzeige
        LStr_Protokoll.LvProtokoll = LvProtokoll
        Internet_Kurs_Modul.Automatik_Erkennung("", "", False, LStr_Protokoll, ImportFenster.Aktienkurse, True, ChkVorhandeneKurseUeberschreiben.Checked, LvImportListe, chkUebernahmeInStammdaten.Checked, GSQLServer)

        ProgressBar1.Visible = False
        BtnImportStop.Enabled = False
        ' Reloads the last import dates so the list reflects what this run imported.
        Letztes_Import_Datum_Anzeige(GSQLServer, LvImportListe, True)

        BtnImport.Enabled = True
        BtnModul.Enabled = True
        MBoo_Berechnung_laeuft = False
    End Sub
    Private Sub Offlinehilfe_anzeigen()
        ' Replaces the F1 help keyword set in AktienKurse_Import_Load for the rest of the window's
        ' life.
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_automatischer_import_Kurse")
        Onlinehilfe_anzeigen("ONLINE_HILFE_automatischer_import_Kurse")
    End Sub
    Private Sub ImportUebersicht_anzeigen()
        Module_ausblenden()
        panVerlaufsanzeige.Visible = True
        panVerlaufsanzeige.BringToFront()

    End Sub
    ''' <summary>
    ''' This flag is separate from the global GBoo_Berechnung_läuft that Währung_ändern checks.
    ''' </summary>
    Dim MBoo_Berechnung_laeuft As Boolean = False
    ''' <summary>
    ''' Only sets the stop flag and disables the button. The running import is not interrupted here.
    ''' Refresh repaints the disabled button at once.
    ''' </summary>
    Private Sub Command8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnImportStop.Click
        GBoo_Berechnungs_Abbruch = True
        BtnImportStop.Enabled = False
        Refresh()
    End Sub

End Class
