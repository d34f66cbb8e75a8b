Public Class Aktien_Depot_Daueraufträge
    ''' <summary>Beschreibung: Nummer des gewählten Dauerauftrags</summary>
    Private MInt_aendern As Integer

    ''' <summary>Beschreibung: Dieses Formular wird sofort geschlossen</summary>
    Private Sub Modul_beenden()
        Me.Close()
    End Sub

    ''' <summary>Beschreibung: Einen Dauerauftrag hinzufügen</summary>
    Private Sub Hinzufuegen()
        ' --- Dauerauftraeige HINZUFÜGEN
        If GInt_Aktien_DauerSparen_Anzahl >= 20 Then Exit Sub
        If TxtBezeichnung.Text <> "" Then
            ' The count is raised before the shift so that the last slot is free to receive the
            ' moved entry.
            GInt_Aktien_DauerSparen_Anzahl = GInt_Aktien_DauerSparen_Anzahl + 1

            Dim LInt_count As Integer
            LInt_count = 0

            Do Until LInt_count > GInt_Aktien_DauerSparen_Anzahl
                LInt_count = LInt_count + 1

                ' Keeps the plans sorted by NAME in the 1-based array: the new entry goes into the
                ' first slot whose name sorts after it, or into the last slot. Example: with "A"
                ' and "C" stored, adding "B" raises the count to 3, shifts "C" from slot 2 to slot
                ' 3 and writes "B" into slot 2.
                If T_Aktien_DauerSparen(LInt_count).NAME > TxtBezeichnung.Text Or LInt_count = GInt_Aktien_DauerSparen_Anzahl Then

                    For j = (GInt_Aktien_DauerSparen_Anzahl - 1) To LInt_count Step -1
                        T_Aktien_DauerSparen(j + 1) = T_Aktien_DauerSparen(j)
                    Next

                    T_Aktien_DauerSparen(LInt_count).NAME = TxtBezeichnung.Text
                    T_Aktien_DauerSparen(LInt_count).AKTIE = TxtAktie.Text
                    ' Val reads only the leading number and always uses a period as the decimal
                    ' point, so a decimal comma is turned into a period first; text without a
                    ' number gives 0.
                    T_Aktien_DauerSparen(LInt_count).SPAR_BETRAG = Val(TxtSumme.Text.Replace(",", "."))
                    T_Aktien_DauerSparen(LInt_count).SPAR_STUECK = Val(TxtStueckzahl.Text.Replace(",", "."))

                    DtpDatum.Value = HelperModul.Datum_Check(DtpDatum.Value, 0, True)
                    ' The start date is stored as an OLE Automation date number and read back with
                    ' Date.FromOADate when an entry is clicked.
                    T_Aktien_DauerSparen(LInt_count).DATUM_BEGINN = DtpDatum.Value.ToOADate
                    T_Aktien_DauerSparen(LInt_count).Zeitraum = CboRhytmus.SelectedIndex

                    T_Aktien_DauerSparen(LInt_count).EK_CLEARING = Val(TxtClearing.Text.Replace(",", "."))
                    T_Aktien_DauerSparen(LInt_count).EK_COURTAGE = Val(TxtCourtage.Text.Replace(",", "."))
                    T_Aktien_DauerSparen(LInt_count).EK_PAUSCH = Val(TxtGebuehren.Text.Replace(",", "."))
                    T_Aktien_DauerSparen(LInt_count).EK_PROZENT = Val(TxtProvision.Text.Replace(",", "."))
                    T_Aktien_DauerSparen(LInt_count).Waehrung = CboWährung.Text
                    LInt_count = GInt_Aktien_DauerSparen_Anzahl
                End If
            Loop
        End If

        ' Saves and relists even when the name is empty or the limit of 20 is reached. Relisting
        ' disables edit and delete until the next click.
        DauerSparen_Speichern(GStr_Fonds_Pfad)
        Daueraufträge_auflisten()
    End Sub


    ''' <summary>Beschreibung: Einen Dauerauftrag ändern</summary>
    Private Sub Aendern()
        ' --- Dauerauftraeige ÄNDERN
        If MInt_aendern <= 0 Then Exit Sub
        ' Writes in place, so a renamed plan keeps its slot and the list is not re-sorted.
        T_Aktien_DauerSparen(MInt_aendern).NAME = TxtBezeichnung.Text
        T_Aktien_DauerSparen(MInt_aendern).AKTIE = TxtAktie.Text
        T_Aktien_DauerSparen(MInt_aendern).SPAR_BETRAG = Val(TxtSumme.Text.Replace(",", "."))
        T_Aktien_DauerSparen(MInt_aendern).SPAR_STUECK = Val(TxtStueckzahl.Text.Replace(",", "."))

        DtpDatum.Value = HelperModul.Datum_Check(DtpDatum.Value, 0, True)

        T_Aktien_DauerSparen(MInt_aendern).DATUM_BEGINN = DtpDatum.Value.ToOADate
        T_Aktien_DauerSparen(MInt_aendern).Zeitraum = CboRhytmus.SelectedIndex
        T_Aktien_DauerSparen(MInt_aendern).EK_CLEARING = Val(TxtClearing.Text.Replace(",", "."))
        T_Aktien_DauerSparen(MInt_aendern).EK_COURTAGE = Val(TxtCourtage.Text.Replace(",", "."))
        T_Aktien_DauerSparen(MInt_aendern).EK_PAUSCH = Val(TxtGebuehren.Text.Replace(",", "."))
        T_Aktien_DauerSparen(MInt_aendern).EK_PROZENT = Val(TxtProvision.Text.Replace(",", "."))
        T_Aktien_DauerSparen(MInt_aendern).Waehrung = CboWährung.Text

        DauerSparen_Speichern(GStr_Fonds_Pfad)
        Daueraufträge_auflisten()
    End Sub

    ''' <summary>Beschreibung: Einen Dauerauftrag löschen</summary>
    Private Sub Loeschen()
        ' --- Dauerauftraege löschen
        If MInt_aendern > 0 And MInt_aendern <= GInt_Aktien_DauerSparen_Anzahl Then
            ' Moves every later entry down one slot over the selected one. This relies on the
            ' delete button being enabled only after a click on the list.
            For m = MInt_aendern To GInt_Aktien_DauerSparen_Anzahl - 1
                T_Aktien_DauerSparen(m) = T_Aktien_DauerSparen(m + 1)
            Next
            GInt_Aktien_DauerSparen_Anzahl = GInt_Aktien_DauerSparen_Anzahl - 1
        End If

        DauerSparen_Speichern(GStr_Fonds_Pfad)
        Daueraufträge_auflisten()
    End Sub

    ''' <summary>Beschreibung: Neuen Eintrag anlegen</summary>
    Private Sub Neu()
        TxtBezeichnung.Text = ""
        TxtAktie.Text = ""
        TxtSumme.Text = ""
        TxtStueckzahl.Text = ""
        DtpDatum.Value = Date.Now
        CboRhytmus.SelectedIndex = 0
        TxtClearing.Text = ""
        TxtCourtage.Text = ""
        TxtGebuehren.Text = ""
        TxtProvision.Text = ""
    End Sub

    ''' <summary>Beschreibung: Farbeneinstellung für dieses Formular  Modul Farben</summary>
    Sub FarbenFestlegen()

        'Farbeinstellungen aus dem Modul Farben aufrufen
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Tage)
        SchriftanpassungenTextBoxen(Me, FormArt.Tage)
        SchriftanpassungenComboBoxen(Me, FormArt.Tage)
        SchriftanpassungenLabel(Me, FormArt.Tage)
        Tablet_Textbox_Suchfeld(TxtBezeichnung)

        ListBoxAnpassung(LbDauerauftraege, True, FormArt.Tage, BorderStyle.None, FormName.Aktien_Depot_Dauerauftraege)
        'Ribbonanpassung
        RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub

    ''' <summary>Beschreibung: Form_Load</summary>
    Private Sub AktienDepot_Daueraufträge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Info_Zeile("INFO", "Daueraufträge wurden aufgerufen", "", False)
        Me.Text = HelperModul.Jahresanzeige(My.Resources.SpracheRessource.strDaueraufträgeFürAktiendepot)
        Me.DoubleBuffered = True
        HintergrundAnpassungForm(Me, FormArt.Tage)
        ListBoxAnpassung(LbDauerauftraege, True, FormArt.Tage, BorderStyle.None, FormName.Aktien_Depot_Dauerauftraege)
        Schriftanpassung(LbDauerauftraege, FormName.Aktien_Depot_Dauerauftraege)

        Waehrung_Standard_DM_EUR(CboWährung)

        CboRhytmus.Items.Clear()
        CboRhytmus.Items.Add("jeden 1. im Monat")
        ' Only one interval exists, so the index stored as Zeitraum is 0.
        CboRhytmus.SelectedIndex = CboRhytmus.Items.Count - 1

        If GBoo_Aktien_Anzeige = False Then
            Info_Zeile("DEBUG", "--- Aktien_Depot_Dauerauftraege:AKTIEN_Datenbank_oeffnen/AktienDepot_Daueraufträge_Load ---", "", False)
            GSQLServer = AKTIEN_Datenbank_oeffnen(False, False, Aktien_Modul.ENU_FORMMODULE.AktienKurse_verwalten4, False)
        End If

        DauerSparen_Laden(GStr_Fonds_Pfad)
        Daueraufträge_auflisten()

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Depotverwaltung")
    End Sub

    ''' <summary>Beschreibung: Diese Funktion übernimmt eine geänderte Währung</summary>
    Private Sub Währung_ändern(ByVal LInt_Neue_Währung As Integer)
        ' The parameter counts currencies from 1, while Waehrung_Nr counts them from 0. For
        ' example, 3 selects Waehrung_Nr 2. Zero or a negative value is ignored, and no change is
        ' made while a calculation is running.
        If Waehrung_Nr = LInt_Neue_Währung - 1 Then Exit Sub
        If GBoo_Berechnung_läuft = True Then Exit Sub

        If LInt_Neue_Währung <= 0 Then Exit Sub

        Waehrung_Nr = LInt_Neue_Währung - 1
    End Sub

    ''' <summary>Beschreibung: Die Daueraufträge auflisten</summary>
    Sub Daueraufträge_auflisten()
        ' Rebuilding the list clears the selection, so edit and delete stay disabled until a new
        ' entry is clicked.
        LbDauerauftraege.Items.Clear()
        For m = 1 To GInt_Aktien_DauerSparen_Anzahl
            LbDauerauftraege.Items.Add(T_Aktien_DauerSparen(m).NAME)
        Next
        BtnAendern.Enabled = False
        BtnLoeschen.Enabled = False
    End Sub

    ''' <summary>Beschreibung: Wenn im ListBoxfeld ein Eintrag angeklickt wird, werden alle Werte des gewählten Dauerauftrags angezeigt</summary>
    Private Sub List1_Click(sender As Object, e As EventArgs) Handles LbDauerauftraege.Click
        ' The list index is 0-based and the array is 1-based, so list row i maps to slot i + 1.
        MInt_aendern = LbDauerauftraege.SelectedIndex + 1
        TxtBezeichnung.Text = T_Aktien_DauerSparen(MInt_aendern).NAME
        TxtAktie.Text = T_Aktien_DauerSparen(MInt_aendern).AKTIE
        ' Str writes a period as the decimal point, which Val reads back in Aendern and
        ' Hinzufuegen.
        TxtSumme.Text = Str(T_Aktien_DauerSparen(MInt_aendern).SPAR_BETRAG)
        TxtStueckzahl.Text = Str(T_Aktien_DauerSparen(MInt_aendern).SPAR_STUECK)

        DtpDatum.Value = Date.FromOADate(T_Aktien_DauerSparen(MInt_aendern).DATUM_BEGINN)
        ' An interval above 1 leaves the current selection of the interval box unchanged.
        If T_Aktien_DauerSparen(MInt_aendern).Zeitraum <= 1 Then CboRhytmus.SelectedIndex = T_Aktien_DauerSparen(MInt_aendern).Zeitraum
        TxtClearing.Text = Str(T_Aktien_DauerSparen(MInt_aendern).EK_CLEARING)
        TxtCourtage.Text = Str(T_Aktien_DauerSparen(MInt_aendern).EK_COURTAGE)
        TxtGebuehren.Text = Str(T_Aktien_DauerSparen(MInt_aendern).EK_PAUSCH)
        TxtProvision.Text = Str(T_Aktien_DauerSparen(MInt_aendern).EK_PROZENT)
        CboWährung.Text = T_Aktien_DauerSparen(MInt_aendern).Waehrung

        BtnAendern.Enabled = True
        BtnLoeschen.Enabled = True
    End Sub

    ''' <summary>Beschreibung: Währung_Anzeige_Daueraufträge   Modul Währungsanzeigen</summary>
    Sub Währungs_Anzeige_Daueraufträge()
        CboWährung.SelectedIndex = Waehrung_Nr
    End Sub

    ''' <summary>Beschreibung: Diese Funktion zeigt die Hilfe zur Depotverwaltung an</summary>
    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Depotverwaltung")
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Runs after InitializeComponent because it styles controls that are created there.
        FarbenFestlegen()

    End Sub

    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Modul_beenden()
    End Sub

    Private Sub BtnNeu_Click(sender As Object, e As EventArgs) Handles BtnNeu.Click
        Neu()
    End Sub

    Private Sub BtnHinzufuegen_Click(sender As Object, e As EventArgs) Handles BtnHinzufuegen.Click
        Hinzufuegen()
    End Sub

    Private Sub BtnAendern_Click(sender As Object, e As EventArgs) Handles BtnAendern.Click
        Aendern()
    End Sub

    Private Sub BtnLoeschen_Click(sender As Object, e As EventArgs) Handles BtnLoeschen.Click
        Loeschen()
    End Sub

    Private Sub BtnAktienAuswahl_Click(sender As Object, e As EventArgs) Handles BtnAktienAuswahl.Click
        Dim L_Aktie As FIMANAktienName = Aktien_Modul.Aktien_Auswahl_Show()
        TxtAktie.Text = L_Aktie.AKTIE
        ' Tag keeps the share number as text next to the displayed name.
        TxtAktie.Tag = L_Aktie.NR.ToString
    End Sub
End Class
