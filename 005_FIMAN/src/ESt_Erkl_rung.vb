Imports FIMAN.FIBU_Global

Partial Public Class EinkommensSteuer_Erklärung
    Inherits System.Windows.Forms.Form

    Private est As New FIMANSteuer
    Friend WithEvents UcDokumentHinzufuegen As DokumentHinzufuegen
    Friend WithEvents BtnDokumentAnsehen As Button

    ''' <summary>
    ''' Fills the list of saved returns for the current server and client, one row per return,
    ''' showing its name and tax year.
    ''' </summary>
    Public Sub Auflisten()
        ' The list is cleared first, so calling this again replaces the rows instead of adding
        ' duplicates.
        LvSteuererklaerungen.Items.Clear()

        For Each item In FIMANSteuer.Liste(GSQLServer, GMandant)
            Dim li As New ListViewItem(item.Bezeichnung)
            li.SubItems.Add(item.SteuerJahr.ToString)
            ' The record number is kept in Tag so a row can be traced back to its saved return
            ' without matching on the name. The document buttons read the selected row's id
            ' through Helper.Get_Tag and act only when it is above zero.
            li.Tag = item.NR
            LvSteuererklaerungen.Items.Add(li)
        Next
    End Sub
    ''' <summary>
    ''' Colours are applied after InitializeComponent because the controls they are set on only
    ''' exist once it has run.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()


    End Sub

    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Modul_beenden()
    End Sub

    Private Sub RbNeu_Click(sender As Object, e As EventArgs) Handles RbNeu.Click
        Neu()
    End Sub

    Private Sub RbHinzufuegen_Click(sender As Object, e As EventArgs) Handles RbHinzufuegen.Click
        Hinzufuegen()
    End Sub

    Private Sub RbAendern_Click(sender As Object, e As EventArgs) Handles RbAendern.Click
        Aendern()
    End Sub

    Private Sub RbLoeschen_Click(sender As Object, e As EventArgs) Handles RbLoeschen.Click
        Noch_Nicht_Planung("Löschen ist noch in Planung")
    End Sub

    ''' <summary>
    ''' Section indexes for FensterZuruecksetzen are 0 introduction, 1 personal data and 2 income.
    ''' The Back and Next buttons below reuse these numbers, so renumbering a section means changing
    ''' every caller.
    ''' </summary>
    Private Sub RbEinleitung_Click(sender As Object, e As EventArgs) Handles RbEinleitung.Click
        FensterZuruecksetzen(0)
    End Sub

    Private Sub RbPersoenlicheDaten_Click(sender As Object, e As EventArgs) Handles RbPersoenlicheDaten.Click
        FensterZuruecksetzen(1)
    End Sub

    Private Sub RbEinkuenfte_Click(sender As Object, e As EventArgs) Handles RbEinkuenfte.Click
        FensterZuruecksetzen(2)

    End Sub

    Private Sub RbNichtselbstArbeit_Click(sender As Object, e As EventArgs)
        FensterZuruecksetzen(3)
    End Sub

    Private Sub RbSonstigeEinnahmen_Click(sender As Object, e As EventArgs)
        FensterZuruecksetzen(4)
    End Sub

    Private Sub RbSummen_Click(sender As Object, e As EventArgs)
        FensterZuruecksetzen(5)
    End Sub

    Private Sub RbAbzuege_Click(sender As Object, e As EventArgs)
        FensterZuruecksetzen(6)
    End Sub

    Private Sub RbVerstEinkommen_Click(sender As Object, e As EventArgs)
        FensterZuruecksetzen(7)
    End Sub

    Private Sub RbBerechnungen_Click(sender As Object, e As EventArgs)
        FensterZuruecksetzen(8)
    End Sub

    ''' <summary>
    ''' A return is loaded on a mouse click on an item. Moving the selection with the keyboard does
    ''' not raise Click, so the shown return stays as it was until an item is clicked.
    ''' </summary>
    Private Sub LvSteuererklaerungen_Click(sender As Object, e As EventArgs) Handles LvSteuererklaerungen.Click
        Laden()
    End Sub

    ''' <summary>
    ''' Runs the same recalculation the field handlers trigger, for when no field has been left
    ''' since the last change.
    ''' </summary>
    Private Sub RbRefresh_Click(sender As Object, e As EventArgs) Handles RbRefresh.Click
        Berechnung_durchführen()
    End Sub

    ''' <summary>
    ''' Back from personal data goes to section 0, the same target as the introduction button.
    ''' </summary>
    Private Sub BtnZurueckPersoenlich_Click(sender As Object, e As EventArgs) Handles BtnZurueckPersoenlich.Click
        FensterZuruecksetzen(0)
    End Sub

    ''' <summary>
    ''' Next from personal data goes to section 2, the same target as the income button.
    ''' </summary>
    Private Sub BtnWeiterPersoenlich_Click(sender As Object, e As EventArgs) Handles BtnWeiterPersoenlich.Click
        FensterZuruecksetzen(2)
    End Sub

    Private Sub EinkommensSteuer_Erklärung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Window position is stored under this key. Renaming the key leaves any position already
        ' saved under the old name unused.
        Fenster_Koordinaten_speichern("ESt_Erklaerung", Me)
    End Sub
    Private Sub Waehrungen_auflisten()
        Waehrung_Standard_DM_EUR(cboWaehrungEB)
    End Sub
    ''' <summary>
    ''' Each input recalculates the whole return when focus leaves it. Leave fires even if the value
    ''' did not change, so tabbing through the form recalculates once per field. A field is only
    ''' included if its control is listed in a Handles clause here.
    ''' </summary>
    Private Sub TxtEinkuenfteLandwirtschaftSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteLandwirtschaftSumme_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteLandwirtschaftEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteLandwirtschaftSumme_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteGewerbebetriebSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteGewerbebetriebSumme_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteGewerbebetriebEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteGewerbebetriebSumme_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteSelbstaendigeArbeitSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteSelbstaendigeArbeitEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnVersorgungsfreibetragSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnVersorgungsfreibetragEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnWerbungskostenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnWerbungskostenEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinnahmenKapitalvermoegenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinnahmenKapitalvermoegenSumme_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinnahmenKapitalvermoegenEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinnahmenKapitalvermoegenSumme_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinnahmenKapitalvermoegenWerbungskostenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinnahmenKapitalvermoegenWerbungskostenEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinnahmenKapitalvermoegenSparerfreivbetragSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinnahmenKapitalvermoegenSparerfreivbetragEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteVermietungSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteVermietungVerpachtungSumme_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteVermietungEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteVermietungVerpachtungSumme_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSonstigeEinnahmenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtSonstigeEinnahmenSumme_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSonstigeEinnahmenEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtSonstigeEinnahmenSumme_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSonstigeEinnahmenWerbungskostenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtSonstigeEinnahmenWerbungskosten_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSonstigeEinnahmenWerbungskostenEhegatten_Leave(sender As Object, e As EventArgs) Handles TxtSonstigeEinnahmenWerbungskosten_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSonstigeEinnahmenSpekulationsgewinneSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSonstigeEinnahmenSpekulationsgewinneEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtVerlustausgleichSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtVerlustausgleich_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtVerlustausgleichEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtVerlustausgleich_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtZwischensummeSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtZwischensumme_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtZwischensummeEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtZwischensumme_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    ''' <summary>
    ''' Total fields such as this one also recalculate on Leave, so editing a total by hand starts a
    ''' new calculation from the current field contents.
    ''' </summary>
    Private Sub TxtSummeEinkuenfte_Leave(sender As Object, e As EventArgs) Handles TxtSummeEinkuenfte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtAltersentlastungsbeitragSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtAltersentlastungsbeitrag_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtAltersentlastungsbeitragEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtAltersentlastungsbeitrag_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtGesamtbetragEinkuenfte_Leave(sender As Object, e As EventArgs) Handles TxtGesamtbetragEinkuenfte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtVerlustabzug_Leave(sender As Object, e As EventArgs) Handles TxtVerlustabzug.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSonderausgabenVorsorgeaufwendungen_Leave(sender As Object, e As EventArgs) Handles TxtSonderausgabenVorsorgeaufwendungen.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSonderausgabenAndere_Leave(sender As Object, e As EventArgs) Handles TxtSonderausgabenAndere.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtAussergewoehnlicheBelastungen_Leave(sender As Object, e As EventArgs) Handles TxtAussergewoehnlicheBelastungen.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBehindertenPauschbetrag_Leave(sender As Object, e As EventArgs) Handles TxtBehindertenPauschbetrag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtFoerderungWohneigentum_Leave(sender As Object, e As EventArgs) Handles TxtFoerderungWohneigentum.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkommen_Leave(sender As Object, e As EventArgs) Handles TxtEinkommen.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKinderfreibetrag_Leave(sender As Object, e As EventArgs) Handles TxtKinderfreibetrag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBetreuungsfreibetrag_Leave(sender As Object, e As EventArgs) Handles TxtBetreuungsfreibetrag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtHaushaltsfreibetrag_Leave(sender As Object, e As EventArgs) Handles TxtHaushaltsfreibetrag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtZuVersteuerndesEinkommen_Leave(sender As Object, e As EventArgs) Handles TxtZuVersteuerndesEinkommen.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKapitalertraege_Leave(sender As Object, e As EventArgs) Handles TxtKapitalertraege.Leave
        Berechnung_durchführen()
    End Sub


    Private Sub TxtGewinneVeraeusserungAktien_Leave(sender As Object, e As EventArgs) Handles TxtGewinneVeraeusserungAktien.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKapitalertraegeZwischensumme_Leave(sender As Object, e As EventArgs) Handles TxtKapitalertraegeZwischensumme.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKapitalertraegeSparerPauschbetrag_Leave(sender As Object, e As EventArgs) Handles TxtKapitalertraegeSparerPauschbetrag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKapitalertraegeEinkuenfte_Leave(sender As Object, e As EventArgs) Handles TxtKapitalertraegeEinkuenfte.Leave
        Berechnung_durchführen()
    End Sub

    ''' <summary>
    ''' The year and table type take effect when the combo box loses focus, not the moment a new
    ''' entry is picked.
    ''' </summary>
    Private Sub CboBerechnungsJahr_Leave(sender As Object, e As EventArgs) Handles CboBerechnungsJahr.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub CboTabellenArt_Leave(sender As Object, e As EventArgs) Handles CboTabellenArt.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtZuversteuern_Leave(sender As Object, e As EventArgs) Handles TxtZuversteuern.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtHandwerkerleistungen_Leave(sender As Object, e As EventArgs) Handles TxtHandwerkerleistungen.Leave
        Berechnung_durchführen()

    End Sub

    Private Sub TxtSteuerVerbleiben_Leave(sender As Object, e As EventArgs) Handles TxtSteuerVerbleiben.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSteuerKapitalertraege_Leave(sender As Object, e As EventArgs) Handles TxtZuVersteuernKapitalertraege.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtAltersvorsorgeZuschlaege_Leave(sender As Object, e As EventArgs) Handles TxtAltersvorsorgeZuschlaege.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtFestzusetzendeEinkommenssteuer_Leave(sender As Object, e As EventArgs) Handles TxtFestzusetzendeEinkommenssteuer.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSolidaritaetszuschlagBemessungsgrundlage_Leave(sender As Object, e As EventArgs) Handles TxtSolidaritaetszuschlagBemessungsgrundlage.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSolidaritaetszuschlagAufVersteuerndesEinkommen_Leave(sender As Object, e As EventArgs) Handles TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtSolidaritaetszuschlagKapitalertraege_Leave(sender As Object, e As EventArgs) Handles TxtSolidaritaetszuschlagAufKapitalertraege.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtFestzusetzenderSolidaritaetszuschlag_Leave(sender As Object, e As EventArgs) Handles TxtFestzusetzenderSolidaritaetszuschlag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKirchensteuerZuVersteuendesEinkommen_Leave(sender As Object, e As EventArgs) Handles TxtKirchensteuerZuVersteuendesEinkommen.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKirchensteuerEntfallendeEinkommenssteuer_Leave(sender As Object, e As EventArgs) Handles TxtKirchensteuerEntfallendeEinkommenssteuer.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKirchensteuerBetrag_Leave(sender As Object, e As EventArgs) Handles TxtKirchensteuerBetrag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKirchensteuerMonate_Leave(sender As Object, e As EventArgs) Handles TxtKirchensteuerMonate.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer_Leave(sender As Object, e As EventArgs) Handles TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKirchensteuerKapitalertraegeBetrag_Leave(sender As Object, e As EventArgs) Handles TxtKirchensteuerKapitalertraegeBetrag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKirchensteuerSumme_Leave(sender As Object, e As EventArgs) Handles TxtKirchensteuerSumme.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtAbSteuerabzugEinkommenssteuer_Leave(sender As Object, e As EventArgs) Handles TxtAbSteuerabzugLohnEinkommenssteuer.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtAbSteuerabzugSolidaritaetszuschlag_Leave(sender As Object, e As EventArgs) Handles TxtAbSteuerabzugLohnSolidaritaetszuschlag.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtAbSteuerabzugKirchensteuer_Leave(sender As Object, e As EventArgs) Handles TxtAbSteuerabzugLohnKirchensteuer.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub BtnWeiterStart_Click(sender As Object, e As EventArgs) Handles BtnWeiterStart.Click
        FensterZuruecksetzen(1)
    End Sub

    Private Sub TxtEinkuenfteLandwirtschaftWerbungskostenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteLandwirtschaftWerbungskostenEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteGewerbebetriebWerbungskostenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteGewerbebetriebWerbungskostenEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteSelbstaendigeArbeitWerbungskostenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteSelbstaendigeArbeitWerbungskostenEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnEntfernungspauschaleSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnEntfernungspauschaleEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnArbeitsmittelSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnArbeitsmittelEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnHomeofficeSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnHomeofficeEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteVermietungWerbungskostenSteuerpflichtiger_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteVermietungWerbungskostenEhegatte_Leave(sender As Object, e As EventArgs) Handles TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKrankheitskosten_Leave(sender As Object, e As EventArgs) Handles TxtKrankheitskosten.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtKrankheitskostenZumutbareBelastung_Leave(sender As Object, e As EventArgs) Handles TxtKrankheitskostenZumutbareBelastung.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtAbziehbareKrankheitskosten_Leave(sender As Object, e As EventArgs) Handles TxtAbziehbareKrankheitskosten.Leave
        Berechnung_durchführen()
    End Sub

    ''' <summary>
    ''' Handlers ending in _1 are bound to the plain income fields. The handlers without the suffix
    ''' are bound to the matching Summe fields. Both sets must stay so that leaving either field
    ''' recalculates.
    ''' </summary>
    Private Sub TxtEinkuenfteLandwirtschaftSteuerpflichtiger_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteLandwirtschaft_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteLandwirtschaftEhegatte_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteLandwirtschaft_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteGewerbebetriebSteuerpflichtiger_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteGewerbebetrieb_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteGewerbebetriebEhegatte_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteGewerbebetrieb_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteSelbstaendigeArbeitSteuerpflichtiger_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteSelbstaendigeArbeit_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteSelbstaendigeArbeitEhegatte_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteSelbstaendigeArbeit_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnSteuerpflichtiger_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtBruttoarbeitslohnEhegatte_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinnahmenKapitalvermoegenSteuerpflichtiger_Leave_1(sender As Object, e As EventArgs) Handles TxtEinnahmenKapitalvermoegen_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinnahmenKapitalvermoegenEhegatte_Leave_1(sender As Object, e As EventArgs) Handles TxtEinnahmenKapitalvermoegen_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteVermietungSteuerpflichtiger_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteVermietungVerpachtung_Stpf.Leave
        Berechnung_durchführen()
    End Sub

    Private Sub TxtEinkuenfteVermietungEhegatte_Leave_1(sender As Object, e As EventArgs) Handles TxtEinkuenfteVermietungVerpachtung_Gatte.Leave
        Berechnung_durchführen()
    End Sub

    ''' <summary>
    ''' Shows or hides the attach panel for the selected return.
    ''' </summary>
    Private Sub BtnDokumentHinzufuegen_Click(sender As Object, e As EventArgs) Handles BtnDokumentHinzufuegen.Click
        ' Attaching needs a selected return. With nothing selected, only the info line is written.
        If LvSteuererklaerungen.SelectedItems.Count > 0 Then
            Dim id As Integer = Helper.Get_Tag(LvSteuererklaerungen)
            ' Only a positive id counts as a saved return. An id of zero or below gets the same
            ' message as having no selection.
            If id > 0 Then
                ' The panel works as a toggle. While it is visible, a click only hides it, even if
                ' another return is selected now. The new id is applied on the next click that
                ' shows it again.
                If Not UcDokumentHinzufuegen.Visible Then
                    ' Source and id are set before the panel becomes visible, so a document added
                    ' from it is filed under this return and not the one shown last time.
                    UcDokumentHinzufuegen.Quelle = eQuelle.Einkommenssteuererklaerung
                    UcDokumentHinzufuegen.DokumentenlID = id
                    UcDokumentHinzufuegen.Visible = True
                    ' Brought to the front so the panel is not hidden behind the section panels of
                    ' the form.
                    UcDokumentHinzufuegen.BringToFront()
                Else
                    UcDokumentHinzufuegen.Visible = False
                End If
            Else
                Info_Zeile("INFO", "Sie müssen erst eine Auswahl treffen.", "", False)
            End If
        Else
            Info_Zeile("INFO", "Sie müssen erst eine Auswahl treffen.", "", False)
        End If
    End Sub

    ''' <summary>
    ''' Opens a document belonging to the steuererklaerung source, but only while a return with a
    ''' positive id is selected.
    ''' </summary>
    Private Sub BtnDokumentAnsehen_Click(sender As Object, e As EventArgs) Handles BtnDokumentAnsehen.Click
        If LvSteuererklaerungen.SelectedItems.Count > 0 Then
            Dim id = Helper.Get_Tag(LvSteuererklaerungen)
            If id > 0 Then
                ' The selected return only decides whether this call happens. Which document opens
                ' depends on the number held in the button's Tag, converted with ConvertToInteger.
                Dokumentanzeige_Aufrufen(ConvertToInteger(BtnDokumentAnsehen.Tag), eQuelle.Einkommenssteuererklaerung)
            Else
                Info_Zeile("INFO", "Sie müssen erst eine Auswahl treffen.", "", False)
            End If
        Else
            Info_Zeile("INFO", "Sie müssen erst eine Auswahl treffen.", "", False)
        End If
    End Sub

End Class
