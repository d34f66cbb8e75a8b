Imports System.Windows.Forms.Ribbon35
Imports System.Windows.Forms.DataVisualization.Charting
Imports ObteNix
Imports FIMANKonstante
Imports System.Web.UI.WebControls


Partial Public Class EinkommensSteuer_Erklärung
    Inherits System.Windows.Forms.Form


    Private Sub EinkommensSteuer_Erklärung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelperModul.OKON()

        Try
            Dim LMand As FIMANMandant
            LMand = FIMANMandant.GMandant
            ' The saved window position and size are looked up under the key ESt_Erklaerung, with
            ' 1024 x 768 as the size passed in. A failure here is reported, but the form still
            ' loads.
            FIMANKoordinaten.Fenster_Koordinaten_laden("ESt_Erklaerung", Me, 1024, 768)
        Catch Ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_DravenoMANager", Ex, Ex.Message, True, True, False)
        End Try

        Waehrungen_auflisten()

        Neu()
        EST_Jahre_auflisten()

        ' Cleared before adding so the two entries appear only once. Selecting index 0 makes
        ' Grundtabelle the default.
        CboTabellenArt.Items.Clear()
        CboTabellenArt.Items.Add("Grundtabelle")
        CboTabellenArt.Items.Add("Splittingtabelle")
        CboTabellenArt.SelectedIndex = 0

        ' Shows the start panel first.
        FensterZuruecksetzen(0)


        Auflisten()

        HelperModul.OKOFF()
    End Sub

    Public Sub FensterZuruecksetzen(LInt_FensterNr As Integer)
        Dim LSt_Titel As String = ""
        panStart.Visible = False
        panPersoenlicheDaten.Visible = False
        panEinkuenfte.Visible = False

        ' All three panels were hidden above, so only the chosen one shows. Any number other than
        ' 0, 1 or 2, such as the 7 passed by Command17_Click, leaves every panel hidden and the
        ' title empty.
        Select Case LInt_FensterNr
            Case 0
                panStart.Visible = True
                LSt_Titel = "Steuererklärung"
            Case 1
                panPersoenlicheDaten.Visible = True
                LSt_Titel = "persönl. Daten"
            Case 2
                panEinkuenfte.Visible = True
                LSt_Titel = "Berechnungen"
        End Select
        LblTitel.Text = LSt_Titel
    End Sub

    Private Sub Command17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FensterZuruecksetzen(7)
        Berechnung_durchführen()
    End Sub

    Private Sub Command16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub


    Private Sub Werte_uebernehmen()

        est.Nachname = txtNachname.Text
        est.Vorname = txtVorname.Text
        est.Bezeichnung = TxtBezeichnung.Text
        est.Religion = CboReligion.Text
        est.Bundesland = CboBundesland.Text
        ' The year is stored as an integer. The calculation itself passes the trimmed combo text
        ' to the tax functions.
        est.SteuerJahr = HelperModul.ConvertToInteger(CboBerechnungsJahr.Text)
        est.Waehrung = cboWaehrungEB.Text

        ' The table type is the list position plus one: Grundtabelle gives 1 and Splittingtabelle
        ' gives 2. This relies on the order the items are added in the Load handler.
        est.SteuerGrundSpittingtabelle = CboTabellenArt.SelectedIndex + 1

        est.EinkuenfteLandForstWirtschaft_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteLandwirtschaft_Stpf.Text)
        est.EinkuenfteLandForstWirtschaft_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteLandwirtschaft_Gatte.Text)
        est.EinkuenfteLandForstWirtschaftWerbungskosten_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf.Text)
        est.EinkuenfteLandForstWirtschaftWerbungskosten_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte.Text)

        est.EinkuenfteGewerbebetrieb_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteGewerbebetrieb_Stpf.Text)
        est.EinkuenfteGewerbebetrieb_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteGewerbebetrieb_Gatte.Text)
        est.EinkuenfteGewerbebetriebWerbungskosten_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf.Text)
        est.EinkuenfteGewerbebetriebWerbungskosten_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte.Text)
        
        est.EinkuenfteSelbstaendigeArbeit_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteSelbstaendigeArbeit_Stpf.Text)
        est.EinkuenfteSelbstaendigeArbeit_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteSelbstaendigeArbeit_Gatte.Text)
        est.EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf.Text)
        est.EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte.Text)

        est.EinkuenfteNichtSelbstStaendigeArbeit_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeit_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf.Text)
        est.EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte.Text)

        est.EinkuenfteKapitalVermoegen_Stpf = HelperModul.ConvertToDouble(TxtEinnahmenKapitalvermoegen_Stpf.Text)
        est.EinkuenfteKapitalVermoegen_Gatte = HelperModul.ConvertToDouble(TxtEinnahmenKapitalvermoegen_Gatte.Text)
        est.EinkuenfteKapitalVermoegenWerbungskosten_Stpf = HelperModul.ConvertToDouble(TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.Text)
        est.EinkuenfteKapitalVermoegenWerbungskosten_Gatte = HelperModul.ConvertToDouble(TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.Text)
        est.EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf = HelperModul.ConvertToDouble(TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.Text)
        est.EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte = HelperModul.ConvertToDouble(TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.Text)

        est.EinkuenfteVermietungVerpachtung_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteVermietungVerpachtung_Stpf.Text)
        est.EinkuenfteVermietungVerpachtung_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteVermietungVerpachtung_Gatte.Text)
        est.EinkuenfteVermietungVerpachtungWerbungskosten_Stpf = HelperModul.ConvertToDouble(TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf.Text)
        est.EinkuenfteVermietungVerpachtungWerbungskosten_Gatte = HelperModul.ConvertToDouble(TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte.Text)
        
        est.EinkuenfteSonstigeEinnahmen_Stpf = HelperModul.ConvertToDouble(TxtSonstigeEinnahmen_Stpf.Text)
        est.EinkuenfteSonstigeEinnahmen_Gatte = HelperModul.ConvertToDouble(TxtSonstigeEinnahmen_Gatte.Text)
        est.EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf = HelperModul.ConvertToDouble(TxtSonstigeEinnahmenWerbungskosten_Stpf.Text)
        est.EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte = HelperModul.ConvertToDouble(TxtSonstigeEinnahmenWerbungskosten_Gatte.Text)
        est.EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf = HelperModul.ConvertToDouble(TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.Text)
        est.EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte = HelperModul.ConvertToDouble(TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.Text)

        est.EinkuenfteVerlustausgleich_Stpf = HelperModul.ConvertToDouble(TxtVerlustausgleich_Stpf.Text)
        est.EinkuenfteVerlustausgleich_Gatte = HelperModul.ConvertToDouble(TxtVerlustausgleich_Gatte.Text)
        est.EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf = HelperModul.ConvertToDouble(TxtAltersentlastungsbeitrag_Stpf.Text)
        est.EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte = HelperModul.ConvertToDouble(TxtAltersentlastungsbeitrag_Gatte.Text)
        est.Verlustabzug = HelperModul.ConvertToDouble(TxtVerlustabzug.Text)

        est.Vorsorgeaufwendungen = HelperModul.ConvertToDouble(TxtSonderausgabenVorsorgeaufwendungen.Text)
        est.Sonderausgaben = HelperModul.ConvertToDouble(TxtSonderausgabenAndere.Text)
        est.AussergewoehnlicheBelastungen = HelperModul.ConvertToDouble(TxtAussergewoehnlicheBelastungen.Text)
        est.Krankheitskosten = HelperModul.ConvertToDouble(TxtKrankheitskosten.Text)
        est.KrankheitskostenZumutbareBelastung = HelperModul.ConvertToDouble(TxtKrankheitskostenZumutbareBelastung.Text)
        est.AbziehbareKrankheitskosten = System.Math.Max(0, est.Krankheitskosten - est.KrankheitskostenZumutbareBelastung)
        est.BehindertenPauschbetrag = HelperModul.ConvertToDouble(TxtBehindertenPauschbetrag.Text)
        est.ForderungWohneigentum = HelperModul.ConvertToDouble(TxtFoerderungWohneigentum.Text)
        
        est.Kinderfreibetrag = HelperModul.ConvertToDouble(TxtKinderfreibetrag.Text)
        est.BetreuungsfreibetragKinder = HelperModul.ConvertToDouble(TxtBetreuungsfreibetrag.Text)
        est.Haushaltsfreibetrag = HelperModul.ConvertToDouble(TxtHaushaltsfreibetrag.Text)

        est.abSteuerabzugLohn_Einkommenssteuer = HelperModul.ConvertToDouble(TxtAbSteuerabzugLohnEinkommenssteuer.Text)
        est.abSteuerabzugKapitalertragssteuer_Einkommenssteuer = HelperModul.ConvertToDouble(TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer.Text)
        est.FestgesetztEinkommenssteuer = HelperModul.ConvertToDouble(TxtFestgesetztEinkommenssteuer.Text)
        est.FestgesetztSolidaritaetszuschlag = HelperModul.ConvertToDouble(TxtFestgesetztSolidaritaetszuschlag.Text)
        est.abSteuerabzugLohn_Solidaritaetszuschlag = HelperModul.ConvertToDouble(TxtAbSteuerabzugLohnSolidaritaetszuschlag.Text)
        est.abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag = HelperModul.ConvertToDouble(TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag.Text)
        est.FestgesetztKirchensteuer = HelperModul.ConvertToDouble(TxtFestgesetztKirchensteuer.Text)
        est.abSteuerabzugLohn_Kirchensteuer = HelperModul.ConvertToDouble(TxtAbSteuerabzugLohnKirchensteuer.Text)
        est.abSteuerabzugKapitalertragssteuer_Kirchensteuer = HelperModul.ConvertToDouble(TxtAbSteuerabzugKapitalertragssteuerKirchensteuer.Text)

        est.BerechnungsDatum = Now

        est.Kapitalertraege = HelperModul.ConvertToDouble(TxtKapitalertraege.Text)
        est.GewinneVeraeusserungAktien = HelperModul.ConvertToDouble(TxtGewinneVeraeusserungAktien.Text)
        est.KapitalertraegeZwischensumme = HelperModul.ConvertToDouble(TxtKapitalertraegeZwischensumme.Text)
        est.KapitalertraegeSparerPauschbetrag = HelperModul.ConvertToDouble(TxtKapitalertraegeSparerPauschbetrag.Text)
        est.KapitalertraegeEinkuenfte = HelperModul.ConvertToDouble(TxtKapitalertraegeEinkuenfte.Text)

        est.Handwerkerleistungen = HelperModul.ConvertToDouble(TxtHandwerkerleistungen.Text)
        est.SteuerVerbleiben = HelperModul.ConvertToDouble(TxtSteuerVerbleiben.Text)
        est.ZuVersteuernKapitalertraege = HelperModul.ConvertToDouble(TxtZuVersteuernKapitalertraege.Text)
        est.AltersvorsorgeZuschlaege = HelperModul.ConvertToDouble(TxtAltersvorsorgeZuschlaege.Text)
        est.FestzusetzendeEinkommenssteuer = HelperModul.ConvertToDouble(TxtFestzusetzendeEinkommenssteuer.Text)
        est.SolidaritaetszuschlagBemessungsgrundlage = HelperModul.ConvertToDouble(TxtSolidaritaetszuschlagBemessungsgrundlage.Text)
        est.SolidaritaetszuschlagAufVersteuerndesEinkommen = HelperModul.ConvertToDouble(TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.Text)
        est.SolidaritaetszuschlagAufKapitalertraege = HelperModul.ConvertToDouble(TxtSolidaritaetszuschlagAufKapitalertraege.Text)
        est.FestzusetzenderSolidaritaetszuschlag = HelperModul.ConvertToDouble(TxtFestzusetzenderSolidaritaetszuschlag.Text)

        est.KirchensteuerZuVersteuendesEinkommen = HelperModul.ConvertToDouble(TxtKirchensteuerZuVersteuendesEinkommen.Text)
        est.KirchensteuerEntfallendeEinkommenssteuer = HelperModul.ConvertToDouble(TxtKirchensteuerEntfallendeEinkommenssteuer.Text)
        est.KirchensteuerBetrag = HelperModul.ConvertToDouble(TxtKirchensteuerBetrag.Text)
        est.KirchensteuerMonate = HelperModul.ConvertToInteger(TxtKirchensteuerMonate.Text)
        est.KirchensteuerBemessungsgrundlageKapitalertragssteuer = HelperModul.ConvertToDouble(TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer.Text)
        est.KirchensteuerKapitalertraegeBetrag = HelperModul.ConvertToDouble(TxtKirchensteuerKapitalertraegeBetrag.Text)
        est.KirchensteuerSumme = HelperModul.ConvertToDouble(TxtKirchensteuerSumme.Text)
    End Sub


    ''' <summary>
    ''' Runs the whole return calculation from whatever the controls currently show. The inputs are
    ''' read first, then each income type is netted per person, summed, reduced to taxable income,
    ''' and finally income tax, solidarity surcharge and church tax are set. The results are written
    ''' back to the controls at the end.
    ''' </summary>
    Public Sub Berechnung_durchführen()
        Dim LSt_Jahr As String
        Dim LSt_Religion As String
        Dim LSt_Bundesland As String
        Dim LInt_Steuerart As Integer
        Dim Lflo_Freibetrag As Double

        ' This must run first. Every figure below is read from the est fields it fills, including
        ' typed-in values such as Handwerkerleistungen, ZuVersteuernKapitalertraege,
        ' AltersvorsorgeZuschlaege and KirchensteuerMonate that the steps below do not compute.
        Werte_uebernehmen()

        LSt_Jahr = Helper.Trim(CboBerechnungsJahr.Text)
        LSt_Religion = Helper.Trim(CboReligion.Text)
        LSt_Bundesland = Helper.Trim(CboBundesland.Text)

        est.EinkuenfteLandForstWirtschaftSumme_Stpf = est.EinkuenfteLandForstWirtschaft_Stpf - est.EinkuenfteLandForstWirtschaftWerbungskosten_Stpf
        est.EinkuenfteLandForstWirtschaftSumme_Gatte = est.EinkuenfteLandForstWirtschaft_Gatte - est.EinkuenfteLandForstWirtschaftWerbungskosten_Gatte

        est.EinkuenfteGewerbebetriebSumme_Stpf = est.EinkuenfteGewerbebetrieb_Stpf - est.EinkuenfteGewerbebetriebWerbungskosten_Stpf
        est.EinkuenfteGewerbebetriebSumme_Gatte = est.EinkuenfteGewerbebetrieb_Gatte - est.EinkuenfteGewerbebetriebWerbungskosten_Gatte

        est.EinkuenfteSelbstaendigeArbeitSumme_Stpf = est.EinkuenfteSelbstaendigeArbeit_Stpf - est.EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf
        est.EinkuenfteSelbstaendigeArbeitSumme_Gatte = est.EinkuenfteSelbstaendigeArbeit_Gatte - est.EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte

        ' Every allowance and cost item is subtracted from wages. For example, 40000 - 1000 - 1500
        ' - 200 - 600 gives 36700.
        est.EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf = est.EinkuenfteNichtSelbstStaendigeArbeit_Stpf - est.EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf - est.EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf - est.EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf - est.EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf - est.EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf
        est.EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte = est.EinkuenfteNichtSelbstStaendigeArbeit_Gatte - est.EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte - est.EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte - est.EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte - est.EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte - est.EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte

        est.EinkuenfteKapitalVermoegenSumme_Stpf = est.EinkuenfteKapitalVermoegen_Stpf - est.EinkuenfteKapitalVermoegenWerbungskosten_Stpf - System.Math.Min(est.EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf, System.Math.Max(0, est.EinkuenfteKapitalVermoegen_Stpf - est.EinkuenfteKapitalVermoegenWerbungskosten_Stpf))
        est.EinkuenfteKapitalVermoegenSumme_Gatte = est.EinkuenfteKapitalVermoegen_Gatte - est.EinkuenfteKapitalVermoegenWerbungskosten_Gatte - System.Math.Min(est.EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte, System.Math.Max(0, est.EinkuenfteKapitalVermoegen_Gatte - est.EinkuenfteKapitalVermoegenWerbungskosten_Gatte))

        est.EinkuenfteVermietungVerpachtungSumme_Stpf = est.EinkuenfteVermietungVerpachtung_Stpf - est.EinkuenfteVermietungVerpachtungWerbungskosten_Stpf
        est.EinkuenfteVermietungVerpachtungSumme_Gatte = est.EinkuenfteVermietungVerpachtung_Gatte - est.EinkuenfteVermietungVerpachtungWerbungskosten_Gatte

        ' Speculative gains are added to the other income, not deducted.
        est.EinkuenfteSonstigeEinnahmenSumme_Stpf = est.EinkuenfteSonstigeEinnahmen_Stpf - est.EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf + est.EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf
        est.EinkuenfteSonstigeEinnahmenSumme_Gatte = est.EinkuenfteSonstigeEinnahmen_Gatte - est.EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte + est.EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte

        ' Verlustausgleich is added, so an offsetting loss has to be entered as a negative amount.
        est.Zwischensumme_Stpf = est.EinkuenfteLandForstWirtschaftSumme_Stpf + est.EinkuenfteGewerbebetriebSumme_Stpf + est.EinkuenfteSelbstaendigeArbeitSumme_Stpf + est.EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf + est.EinkuenfteKapitalVermoegenSumme_Stpf + est.EinkuenfteVermietungVerpachtungSumme_Stpf + est.EinkuenfteSonstigeEinnahmenSumme_Stpf + est.EinkuenfteVerlustausgleich_Stpf
        est.Zwischensumme_Gatte = est.EinkuenfteLandForstWirtschaftSumme_Gatte + est.EinkuenfteGewerbebetriebSumme_Gatte + est.EinkuenfteSelbstaendigeArbeitSumme_Gatte + est.EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte + est.EinkuenfteKapitalVermoegenSumme_Gatte + est.EinkuenfteVermietungVerpachtungSumme_Gatte + est.EinkuenfteSonstigeEinnahmenSumme_Gatte + est.EinkuenfteVerlustausgleich_Gatte

        ' Both spouses' columns are always summed, whichever table type is selected.
        est.SummeEinkuenfte = est.Zwischensumme_Stpf + est.Zwischensumme_Gatte

        ' The old-age relief amounts of both persons come off the joint sum, not off each person's
        ' subtotal.
        est.GesamtbetragEinkuenfte = est.SummeEinkuenfte _
                                           - est.EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf _
                                           - est.EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte

        ' Recomputed from the values Werte_uebernehmen just read, so the figure below matches the
        ' current input.
        est.AbziehbareKrankheitskosten = System.Math.Max(0, est.Krankheitskosten - est.KrankheitskostenZumutbareBelastung)

        est.Einkommen = est.GesamtbetragEinkuenfte _
                            - est.Verlustabzug _
                            - est.Vorsorgeaufwendungen _
                            - est.Sonderausgaben _
                            - est.AussergewoehnlicheBelastungen _
                            - est.AbziehbareKrankheitskosten _
                            - est.ForderungWohneigentum _
                            - est.BehindertenPauschbetrag

        ' Example: an Einkommen of 50000 less 6000, 2000 and 0 in allowances gives 42000 taxable.
        est.ZuVersteuerndesEinkommen = est.Einkommen - est.Kinderfreibetrag - est.BetreuungsfreibetragKinder - est.Haushaltsfreibetrag


        ' These two capital income figures are stored only. The capital tax that enters the totals
        ' below is ZuVersteuernKapitalertraege as typed.
        est.KapitalertraegeZwischensumme = est.Kapitalertraege + est.GewinneVeraeusserungAktien
        est.KapitalertraegeEinkuenfte = est.KapitalertraegeZwischensumme - est.KapitalertraegeSparerPauschbetrag

        ' Einkommenssteuer
        ' -----------------
        est.ZuVersteuern = EinkommensSteuer_Betrag(CboTabellenArt.SelectedIndex + 1, est.ZuVersteuerndesEinkommen, est.ZuVersteuerndesEinkommen, LSt_Jahr)
        ' Handwerkerleistungen reduces the tax itself, not the taxable income.
        est.SteuerVerbleiben = est.ZuVersteuern - est.Handwerkerleistungen
        ' Math.Round with no mode rounds halves to the even neighbour: 1234.5 becomes 1234 and
        ' 1235.5 becomes 1236.
        est.FestzusetzendeEinkommenssteuer = System.Math.Round(est.SteuerVerbleiben + est.ZuVersteuernKapitalertraege + est.AltersvorsorgeZuschlaege, 0)
        ' This overwrites the fixed amount, so any value typed into that field is replaced on
        ' every run.
        est.FestgesetztEinkommenssteuer = est.FestzusetzendeEinkommenssteuer

        ' Solidaritätszuschlag
        ' ------------------------
        est.SolidaritaetszuschlagBemessungsgrundlage = est.FestzusetzendeEinkommenssteuer
        ' Same mapping as in Werte_uebernehmen. Changing the list order changes the table passed
        ' to both the income tax and the solidarity surcharge functions.
        LInt_Steuerart = CboTabellenArt.SelectedIndex + 1

        Lflo_Freibetrag = Solidaritaetszuschlag_Freibetrag(LSt_Jahr, LInt_Steuerart)
        est.SolidaritaetszuschlagAufVersteuerndesEinkommen = Solidaritaetszuschlag_Betrag(est.SolidaritaetszuschlagBemessungsgrundlage, LSt_Jahr, LInt_Steuerart)
        ' The comparison is strictly greater than. A basis equal to the allowance yields no
        ' surcharge at all, and the surcharge on capital income is charged only when the income
        ' tax basis itself exceeds the allowance.
        If est.SolidaritaetszuschlagBemessungsgrundlage > Lflo_Freibetrag Then
            est.SolidaritaetszuschlagAufKapitalertraege = Solidaritaetszuschlag_Betrag(est.ZuVersteuernKapitalertraege, LSt_Jahr, LInt_Steuerart)
            est.SolidaritaetszuschlagAufVersteuerndesEinkommen = Solidaritaetszuschlag_Betrag(est.SolidaritaetszuschlagBemessungsgrundlage, LSt_Jahr, LInt_Steuerart)
        Else
            est.SolidaritaetszuschlagAufKapitalertraege = 0
            est.SolidaritaetszuschlagAufVersteuerndesEinkommen = 0
        End If
        est.FestzusetzenderSolidaritaetszuschlag = est.SolidaritaetszuschlagAufVersteuerndesEinkommen + est.SolidaritaetszuschlagAufKapitalertraege
        est.FestgesetztSolidaritaetszuschlag = est.FestzusetzenderSolidaritaetszuschlag

        ' Kirchensteuer
        ' =================
        est.KirchensteuerZuVersteuendesEinkommen = est.ZuVersteuerndesEinkommen
        ' Church tax is based on the fixed income tax, the same figure as the solidarity basis,
        ' not on taxable income. The taxable income above is only stored for display.
        est.KirchensteuerEntfallendeEinkommenssteuer = est.SolidaritaetszuschlagBemessungsgrundlage
        ' Pro rata by months. A yearly amount of 900 for 8 months gives 900 * 8 / 12 = 600. VB's /
        ' always divides in floating point, so no months are truncated, and 0 months gives no
        ' church tax.
        est.KirchensteuerBetrag = Kirchensteuer_Betrag(est.KirchensteuerEntfallendeEinkommenssteuer, LSt_Bundesland, LSt_Religion) * est.KirchensteuerMonate / 12
        est.KirchensteuerBemessungsgrundlageKapitalertragssteuer = est.ZuVersteuernKapitalertraege
        est.KirchensteuerKapitalertraegeBetrag = Kirchensteuer_Betrag(est.ZuVersteuernKapitalertraege, LSt_Bundesland, LSt_Religion) * est.KirchensteuerMonate / 12
        est.KirchensteuerSumme = est.KirchensteuerBetrag + est.KirchensteuerKapitalertraegeBetrag
        est.FestgesetztKirchensteuer = est.KirchensteuerSumme


        ' A negative remaining amount means more was withheld than is due.
        est.VerbleibendeSteuerEinkommenssteuer = est.FestzusetzendeEinkommenssteuer - est.abSteuerabzugLohn_Einkommenssteuer - est.abSteuerabzugKapitalertragssteuer_Einkommenssteuer
        est.VerbleibendeSteuerSolidaritaetszuschlag = est.FestzusetzenderSolidaritaetszuschlag - est.abSteuerabzugLohn_Solidaritaetszuschlag - est.abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag
        est.VerbleibendeSteuerKirchensteuer = est.FestgesetztKirchensteuer - est.abSteuerabzugLohn_Kirchensteuer - est.abSteuerabzugKapitalertragssteuer_Kirchensteuer

        ' Set again so that the stored date is the time of the finished calculation.
        est.BerechnungsDatum = Now

        ' Writes the results back into the controls, which the next run reads in again through
        ' Werte_uebernehmen.
        ESt_anzeigen()
    End Sub


    Sub EST_Jahre_auflisten()
        EinkommensSteuer_Jahre(CboBerechnungsJahr)
        Bundeslaender(CboBundesland)
        Religion(CboReligion)
    End Sub

    Private Sub Modul_beenden()
        Me.Close()
    End Sub

    Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Einkommenssteuererklaerung")
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Berechnung_durchführen()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Modul_beenden()
    End Sub


    Private Sub btnModulBeenden_Click(sender As Object, e As EventArgs)
        Modul_beenden()
    End Sub

    Private Sub btnLaden_Click(sender As Object, e As EventArgs)
        Laden()
    End Sub

    Private Sub Laden()
        HelperModul.OKON()

        ' Clears the form before loading so that values from the previously shown return cannot
        ' carry over into this one.
        Neu()

        Dim LInt_ID As Integer = Helper.Get_Tag(LvSteuererklaerungen)
        ' An ID of zero or less does nothing here, not even a message.
        If LInt_ID > 0 Then
            ' ESt_anzeigen has to come before Berechnung_durchführen. The calculation reads its
            ' inputs back from the controls, so in the other order it would compute from the form
            ' Neu just cleared.
            If est.ReadNr(LInt_ID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                ESt_anzeigen()
                Berechnung_durchführen()
                BtnDokumentHinzufuegen.Visible = True
                ' A failure to show the document button is caught on its own, so the loaded return
                ' stays on screen.
                Try
                    HelperModul.Dokument_ButtonAnzeige(BtnDokumentAnsehen, LInt_ID, 24, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "EinkommensSteuer_Erklärung:Laden", ex, ex.Message, True, True, False)
                End Try
            Else
                HelperModul.Info_Zeile("ERROR", "Die Steuererklärung " + LInt_ID.ToString + " konnte nicht geladen werden.", "", False)
            End If
        End If


        HelperModul.OKOFF()
    End Sub


End Class
