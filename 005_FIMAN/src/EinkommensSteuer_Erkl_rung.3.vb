' Moves an income tax return between the object est and the form's controls, and stores it.
' ESt_anzeigen fills labels, text boxes and combos from est and formats each amount through
' Zahlformat. Neu empties most of those controls for a fresh entry and leaves est alone.
' Hinzufuegen and Aendern go the other way: they copy the controls into est through
' Werte_uebernehmen, call est.Add or est.Change with GSQLServer and GMandant, and rebuild the list
' with Auflisten, all between OKON and OKOFF. est is a field shared by these methods and read or
' written directly, not passed in. As a result, whatever was last shown or copied is what the next
' store writes.
Imports System.Windows.Forms
Imports FIMAN.Portfolio
Imports FIMANBase.BaseModule
Imports FIMANHelper.HelperModul
Imports FIMANKonstante.Konstante
Imports FIMANKonstante.WährungModule
Imports FIMAN.Forderungen_Modul
Imports FIMAN.ForderungWohneigentum_Modul
Imports FIMAN.AussergewöhnlicheBelastungen_Modul
Imports FIMAN.AssetVerwaltung_Modul
Imports FIMAN.Steuern_Modul
Imports FIMANHelper.Helper
Imports FIMAN.EinkommensSteuer_Erklärung


Partial Public Class EinkommensSteuer_Erklärung
    Inherits Form

#Region "Combobox"


#End Region

#Region "Hilfsprogramme"
    ''' <summary>
    ''' Copies every value of est into the screen controls and never writes back into est. Amounts
    ''' get two decimals and no thousands separator; the church tax months get none.
    ''' </summary>
    Sub ESt_anzeigen()
        ' getrennt and mitTausender are set once here and passed unchanged to each Zahlformat call
        ' below. Changing either one alters the formatting of every amount on the screen at once.
        ' Only the decimals argument differs between the calls.
        Dim getrennt As Boolean = True
        Dim mitTausender As Boolean = False
        ' Text values are assigned exactly as est holds them, with no formatting, trimming or
        ' check. An empty string in est simply leaves the box empty, and assigning Nothing to a
        ' WinForms Text also leaves it empty.
        TxtBezeichnung.Text = est.Bezeichnung
        txtNachname.Text = est.Nachname
        txtVorname.Text = est.Vorname
        ' The state, religion and currency combos are set through Text rather than by index. An
        ' item is therefore selected only when the stored string matches one of the combo's items.
        CboBundesland.Text = est.Bundesland
        CboReligion.Text = est.Religion
        cboWaehrungEB.Text = est.Waehrung
        ' Date shown day first with dots, e.g. 05.03.2024, whatever the system culture.
        lblBerechnungsDatum.Text = Format$(est.BerechnungsDatum, "dd.MM.yyyy")
        ' Einkünfte Land- und Forstswirtschaft -------------------------------------------------------
        TxtEinkuenfteLandwirtschaft_Stpf.Text = Zahlformat(est.EinkuenfteLandForstWirtschaft_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Each income block writes its _Stpf and _Gatte controls from the est properties with the
        ' same suffix. The two columns come from separate est values and are not derived from each
        ' other anywhere in this method.
        TxtEinkuenfteLandwirtschaft_Gatte.Text = Zahlformat(est.EinkuenfteLandForstWirtschaft_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf.Text = Zahlformat(est.EinkuenfteLandForstWirtschaftWerbungskosten_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte.Text = Zahlformat(est.EinkuenfteLandForstWirtschaftWerbungskosten_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The Summe boxes show the totals exactly as est holds them. This method adds nothing up,
        ' so a total on screen is only as current as est's value at the moment the method runs.
        TxtEinkuenfteLandwirtschaftSumme_Stpf.Text = Zahlformat(est.EinkuenfteLandForstWirtschaftSumme_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteLandwirtschaftSumme_Gatte.Text = Zahlformat(est.EinkuenfteLandForstWirtschaftSumme_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Gewerbebetrieb -------------------------------------------------------------------
        TxtEinkuenfteGewerbebetrieb_Stpf.Text = Zahlformat(est.EinkuenfteGewerbebetrieb_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Uses the same six-box layout as the block above: amount, Werbungskosten and Summe for
        ' each of the two columns, each read straight from est.
        TxtEinkuenfteGewerbebetrieb_Gatte.Text = Zahlformat(est.EinkuenfteGewerbebetrieb_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf.Text = Zahlformat(est.EinkuenfteGewerbebetriebWerbungskosten_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte.Text = Zahlformat(est.EinkuenfteGewerbebetriebWerbungskosten_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteGewerbebetriebSumme_Stpf.Text = Zahlformat(est.EinkuenfteGewerbebetriebSumme_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteGewerbebetriebSumme_Gatte.Text = Zahlformat(est.EinkuenfteGewerbebetriebSumme_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Selbstständige Arbeit ------------------------------------------------------------
        TxtEinkuenfteSelbstaendigeArbeit_Stpf.Text = Zahlformat(est.EinkuenfteSelbstaendigeArbeit_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Here the control names and the est property names match after the Txt prefix, so a
        ' search on either name finds the other.
        TxtEinkuenfteSelbstaendigeArbeit_Gatte.Text = Zahlformat(est.EinkuenfteSelbstaendigeArbeit_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf.Text = Zahlformat(est.EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte.Text = Zahlformat(est.EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf.Text = Zahlformat(est.EinkuenfteSelbstaendigeArbeitSumme_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte.Text = Zahlformat(est.EinkuenfteSelbstaendigeArbeitSumme_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte nichtselbstständiger Arbeit -----------------------------------------------------------
        TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeit_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' This is the largest block, with seven rows per column. The control names spell
        ' NichtSelbstaendige, while the est properties spell NichtSelbstStaendige, which matters
        ' when searching for where a box gets its value.
        TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeit_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The boxes named Versorgungsfreibetrag are filled from est's Vorsorgefreibetrag
        ' properties. The link between control and property is made only by this assignment, not
        ' by matching names.
        TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Entfernungspauschale, Arbeitsmittel and Homeoffice are each read on their own from est.
        ' They are shown next to the Summe without being combined into it here.
        TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte.Text = Zahlformat(est.EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Kapitalvermögen ----------------------------------------------------------------------
        TxtEinnahmenKapitalvermoegen_Stpf.Text = Zahlformat(est.EinkuenfteKapitalVermoegen_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The Einnahmen boxes of this block receive est's EinkuenfteKapitalVermoegen properties.
        ' The control prefix and the property prefix differ, as they did for the
        ' Versorgungsfreibetrag row.
        TxtEinnahmenKapitalvermoegen_Gatte.Text = Zahlformat(est.EinkuenfteKapitalVermoegen_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.Text = Zahlformat(est.EinkuenfteKapitalVermoegenWerbungskosten_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.Text = Zahlformat(est.EinkuenfteKapitalVermoegenWerbungskosten_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' This Sparerfreibetrag is split by column. It is a different value from the single
        ' KapitalertraegeSparerPauschbetrag shown further down, which has no _Stpf or _Gatte
        ' split.
        TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.Text = Zahlformat(est.EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.Text = Zahlformat(est.EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinnahmenKapitalvermoegenSumme_Stpf.Text = Zahlformat(est.EinkuenfteKapitalVermoegenSumme_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinnahmenKapitalvermoegenSumme_Gatte.Text = Zahlformat(est.EinkuenfteKapitalVermoegenSumme_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Vermietung und Verpachtung ------------------------------------------------------------
        TxtEinkuenfteVermietungVerpachtung_Stpf.Text = Zahlformat(est.EinkuenfteVermietungVerpachtung_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Rental income follows the plain amount, Werbungskosten and Summe pattern, with no extra
        ' rows.
        TxtEinkuenfteVermietungVerpachtung_Gatte.Text = Zahlformat(est.EinkuenfteVermietungVerpachtung_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf.Text = Zahlformat(est.EinkuenfteVermietungVerpachtungWerbungskosten_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte.Text = Zahlformat(est.EinkuenfteVermietungVerpachtungWerbungskosten_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteVermietungVerpachtungSumme_Stpf.Text = Zahlformat(est.EinkuenfteVermietungVerpachtungSumme_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtEinkuenfteVermietungVerpachtungSumme_Gatte.Text = Zahlformat(est.EinkuenfteVermietungVerpachtungSumme_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Sonstige Einnahmen --------------------------------------------------------------------
        TxtSonstigeEinnahmen_Stpf.Text = Zahlformat(est.EinkuenfteSonstigeEinnahmen_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' This block has one extra row, Spekulationsgewinne, between Werbungskosten and Summe. The
        ' control names drop the Einkuenfte prefix that the est names carry.
        TxtSonstigeEinnahmen_Gatte.Text = Zahlformat(est.EinkuenfteSonstigeEinnahmen_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtSonstigeEinnahmenWerbungskosten_Stpf.Text = Zahlformat(est.EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtSonstigeEinnahmenWerbungskosten_Gatte.Text = Zahlformat(est.EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.Text = Zahlformat(est.EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.Text = Zahlformat(est.EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtSonstigeEinnahmenSumme_Stpf.Text = Zahlformat(est.EinkuenfteSonstigeEinnahmenSumme_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtSonstigeEinnahmenSumme_Gatte.Text = Zahlformat(est.EinkuenfteSonstigeEinnahmenSumme_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Zwischensum ---------------------------------------------------------------------------
        TxtZwischensumme_Stpf.Text = Zahlformat(est.Zwischensumme_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Zwischensumme is the last per-column amount of the income part. The next line,
        ' SummeEinkuenfte, is a single combined figure with no column split.
        TxtZwischensumme_Gatte.Text = Zahlformat(est.Zwischensumme_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Summe der Einkünfte -------------------------------------------------------------------
        TxtSummeEinkuenfte.Text = Zahlformat(est.SummeEinkuenfte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Verlustausgleich ----------------------------------------------------------------------
        TxtVerlustausgleich_Stpf.Text = Zahlformat(est.EinkuenfteVerlustausgleich_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Verlustausgleich is shown per column again. GesamtbetragEinkuenfte on the next line is
        ' one figure for both columns.
        TxtVerlustausgleich_Gatte.Text = Zahlformat(est.EinkuenfteVerlustausgleich_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtGesamtbetragEinkuenfte.Text = Zahlformat(est.GesamtbetragEinkuenfte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Verlustausgleich - Altersentlastungsbeitrag -------------------------------------------
        TxtAltersentlastungsbeitrag_Stpf.Text = Zahlformat(est.EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The boxes named Altersentlastungsbeitrag are filled from est properties that carry the
        ' Verlustausgleich prefix in their names.
        TxtAltersentlastungsbeitrag_Gatte.Text = Zahlformat(est.EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Einkünfte Verlustabzug --------------------------------------------------------------------------
        TxtVerlustabzug.Text = Zahlformat(est.Verlustabzug, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Sonderausgaben Vorsorgeaufwendungen --------------------------------------------------------------
        TxtSonderausgabenVorsorgeaufwendungen.Text = Zahlformat(est.Vorsorgeaufwendungen, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Sonderausgaben Andere Sonderausgaben -------------------------------------------------------------
        TxtSonderausgabenAndere.Text = Zahlformat(est.Sonderausgaben, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Außergewöhnliche Belastungen ----------------------------------------------------------------------
        TxtAussergewoehnlicheBelastungen.Text = Zahlformat(est.AussergewoehnlicheBelastungen, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Krankheitskosten ----------------------------------------------------------------------------------
        TxtKrankheitskosten.Text = Zahlformat(est.Krankheitskosten, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Krankheitskosten, the zumutbare Belastung and AbziehbareKrankheitskosten are three
        ' separate est values. The deductible figure is read as stored, not computed here as a
        ' difference of the other two.
        TxtKrankheitskostenZumutbareBelastung.Text = Zahlformat(est.KrankheitskostenZumutbareBelastung, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtAbziehbareKrankheitskosten.Text = Zahlformat(est.AbziehbareKrankheitskosten, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Behindertenpauschbetrag u.a. Freibeträge -----------------------------------------------------------
        TxtBehindertenPauschbetrag.Text = Zahlformat(est.BehindertenPauschbetrag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Förderung des Wohneigentums -------------------------------------------------------------------------
        TxtFoerderungWohneigentum.Text = Zahlformat(est.ForderungWohneigentum, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' TxtEinkommen follows directly after the Wohneigentum box. That box is filled from
        ' est.ForderungWohneigentum, while the control itself is spelled
        ' TxtFoerderungWohneigentum.
        TxtEinkommen.Text = Zahlformat(est.Einkommen, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' The child and care allowances come from est.Kinderfreibetrag and
        ' est.BetreuungsfreibetragKinder. Neither is split by column.
        TxtKinderfreibetrag.Text = Zahlformat(est.Kinderfreibetrag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtBetreuungsfreibetrag.Text = Zahlformat(est.BetreuungsfreibetragKinder, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Haushaltsfreibetrag and ZuVersteuerndesEinkommen are single figures taken from est as
        ' they are.
        TxtHaushaltsfreibetrag.Text = Zahlformat(est.Haushaltsfreibetrag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtZuVersteuerndesEinkommen.Text = Zahlformat(est.ZuVersteuerndesEinkommen, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The capital income chain, from Kapitalertraege through Zwischensumme and
        ' SparerPauschbetrag to KapitalertraegeEinkuenfte, is read value by value. No line of it
        ' is recomputed from the lines above it.
        TxtKapitalertraege.Text = Zahlformat(est.Kapitalertraege, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtGewinneVeraeusserungAktien.Text = Zahlformat(est.GewinneVeraeusserungAktien, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtKapitalertraegeZwischensumme.Text = Zahlformat(est.KapitalertraegeZwischensumme, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtKapitalertraegeSparerPauschbetrag.Text = Zahlformat(est.KapitalertraegeSparerPauschbetrag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtKapitalertraegeEinkuenfte.Text = Zahlformat(est.KapitalertraegeEinkuenfte, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

        ' Must stay before the solidarity surcharge allowance below, which reads the year back
        ' from this combo's text rather than from est.
        CboBerechnungsJahr.Text = est.SteuerJahr.ToString()
        ' TxtZuversteuern and TxtZuVersteuerndesEinkommen are different boxes, fed from
        ' est.ZuVersteuern and est.ZuVersteuerndesEinkommen. Their names differ by only a few
        ' letters, so edits to one are easily made to the wrong one.
        TxtZuversteuern.Text = Zahlformat(est.ZuVersteuern, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtHandwerkerleistungen.Text = Zahlformat(est.Handwerkerleistungen, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtSteuerVerbleiben.Text = Zahlformat(est.SteuerVerbleiben, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Capital income to be taxed and the pension supplements are separate est values, shown
        ' just before the income tax to be set.
        TxtZuVersteuernKapitalertraege.Text = Zahlformat(est.ZuVersteuernKapitalertraege, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtAltersvorsorgeZuschlaege.Text = Zahlformat(est.AltersvorsorgeZuschlaege, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtFestzusetzendeEinkommenssteuer.Text = Zahlformat(est.FestzusetzendeEinkommenssteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The surcharge base is read from est, unlike the allowance on the next statement, which
        ' is worked out again on the screen.
        TxtSolidaritaetszuschlagBemessungsgrundlage.Text = Zahlformat(est.SolidaritaetszuschlagBemessungsgrundlage, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' This is the only amount on the screen not taken from est. It is recomputed from the year
        ' text and the table type, with the combo index shifted to start at 1. With no table type
        ' selected, SelectedIndex is -1 and 0 is passed. The shown allowance can therefore differ
        ' from the one behind the stored surcharge if the table type combo does not match the
        ' return.
        TxtSolidaritaetszuschlagFreibleibenderBetrag.Text = Zahlformat(Solidaritaetszuschlag_Freibetrag(Helper.Trim(CboBerechnungsJahr.Text),
                                                                                                        CboTabellenArt.SelectedIndex + 1),
                                                                                                        ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The surcharge on taxable income, the surcharge on capital income and the surcharge to be
        ' set are all read from est. The recomputed allowance just above is not fed into any of
        ' them.
        TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.Text = Zahlformat(est.SolidaritaetszuschlagAufVersteuerndesEinkommen, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtSolidaritaetszuschlagAufKapitalertraege.Text = Zahlformat(est.SolidaritaetszuschlagAufKapitalertraege, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtFestzusetzenderSolidaritaetszuschlag.Text = Zahlformat(est.FestzusetzenderSolidaritaetszuschlag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The church tax block shows the taxable income and income tax it rests on, the amount,
        ' the months, the capital gains tax base and amount, and the sum, all read from est.
        TxtKirchensteuerZuVersteuendesEinkommen.Text = Zahlformat(est.KirchensteuerZuVersteuendesEinkommen, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtKirchensteuerEntfallendeEinkommenssteuer.Text = Zahlformat(est.KirchensteuerEntfallendeEinkommenssteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtKirchensteuerBetrag.Text = Zahlformat(est.KirchensteuerBetrag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Zero decimals because this is a count of months, e.g. 12 and not 12,00.
        TxtKirchensteuerMonate.Text = Zahlformat(est.KirchensteuerMonate, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 0)
        ' The church tax values for capital gains tax are separate est properties, listed after
        ' the months and before KirchensteuerSumme.
        TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer.Text = Zahlformat(est.KirchensteuerBemessungsgrundlageKapitalertragssteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtKirchensteuerKapitalertraegeBetrag.Text = Zahlformat(est.KirchensteuerKapitalertraegeBetrag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtKirchensteuerSumme.Text = Zahlformat(est.KirchensteuerSumme, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' These three boxes hold the income tax, surcharge and church tax as set, each read on its
        ' own from est.
        TxtFestgesetztEinkommenssteuer.Text = Zahlformat(est.FestgesetztEinkommenssteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtFestgesetztSolidaritaetszuschlag.Text = Zahlformat(est.FestgesetztSolidaritaetszuschlag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtFestgesetztKirchensteuer.Text = Zahlformat(est.FestgesetztKirchensteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' Six withholding boxes follow, one each for wage deduction and capital gains tax under
        ' each of the three taxes. Their order here is income tax, then surcharge, then church
        ' tax.
        TxtAbSteuerabzugLohnEinkommenssteuer.Text = Zahlformat(est.abSteuerabzugLohn_Einkommenssteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer.Text = Zahlformat(est.abSteuerabzugKapitalertragssteuer_Einkommenssteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtAbSteuerabzugLohnSolidaritaetszuschlag.Text = Zahlformat(est.abSteuerabzugLohn_Solidaritaetszuschlag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag.Text = Zahlformat(est.abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtAbSteuerabzugLohnKirchensteuer.Text = Zahlformat(est.abSteuerabzugLohn_Kirchensteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtAbSteuerabzugKapitalertragssteuerKirchensteuer.Text = Zahlformat(est.abSteuerabzugKapitalertragssteuer_Kirchensteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        ' The three remaining-tax boxes are the last ones filled. The method returns nothing and
        ' changes no field other than the controls.
        TxtVerbleibendeSteuerEinkommenssteuer.Text = Zahlformat(est.VerbleibendeSteuerEinkommenssteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtVerbleibendeSteuerSolidaritaetszuschlag.Text = Zahlformat(est.VerbleibendeSteuerSolidaritaetszuschlag, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)
        TxtVerbleibendeSteuerKirchensteuer.Text = Zahlformat(est.VerbleibendeSteuerKirchensteuer, ZAHLFORMAT_ART.ohne_Währung, mitTausender, getrennt, 2)

    End Sub


    ''' <summary>
    ''' Resets the screen for a new return. Name, religion and state become empty, the currency
    ''' becomes EUR and the church tax months become 12. Only the controls listed here are reset.
    ''' Fields not named here keep the values of the previously shown return, and est itself is not
    ''' touched.
    ''' </summary>
    Sub Neu()
        ' Blank strings are written rather than zeros. Amount boxes therefore appear empty until
        ' ESt_anzeigen or the user fills them.
        TxtBezeichnung.Text = ""
        txtNachname.Text = ""
        txtVorname.Text = ""
        CboReligion.Text = ""
        CboBundesland.Text = ""
        ' Currency starts as EUR rather than empty.
        cboWaehrungEB.Text = "EUR"
        ' For land, business and self-employed income only the Summe boxes are emptied. The amount
        ' and Werbungskosten boxes beside them are not in this list.
        TxtEinkuenfteLandwirtschaftSumme_Stpf.Text = ""
        TxtEinkuenfteLandwirtschaftSumme_Gatte.Text = ""
        TxtEinkuenfteGewerbebetriebSumme_Stpf.Text = ""
        TxtEinkuenfteGewerbebetriebSumme_Gatte.Text = ""
        TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf.Text = ""
        TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte.Text = ""
        ' For NichtSelbstaendige the Summe, Versorgungsfreibetrag and Werbungskosten boxes are
        ' cleared. Its amount, Entfernungspauschale, Arbeitsmittel and Homeoffice boxes are not in
        ' this list.
        TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf.Text = ""
        TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte.Text = ""
        TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.Text = ""
        TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.Text = ""
        TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.Text = ""
        TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.Text = ""
        ' For capital income the Summe, Werbungskosten and Sparerfreibetrag boxes are cleared, but
        ' not the Einnahmen amount boxes.
        TxtEinnahmenKapitalvermoegenSumme_Stpf.Text = ""
        TxtEinnahmenKapitalvermoegenSumme_Gatte.Text = ""
        TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.Text = ""
        TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.Text = ""
        TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.Text = ""
        TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.Text = ""
        ' Rental income has only its Summe boxes cleared here.
        TxtEinkuenfteVermietungVerpachtungSumme_Stpf.Text = ""
        TxtEinkuenfteVermietungVerpachtungSumme_Gatte.Text = ""
        ' Sonstige clears Summe, Werbungskosten and Spekulationsgewinne, but not the Einnahmen
        ' amount boxes.
        TxtSonstigeEinnahmenSumme_Stpf.Text = ""
        TxtSonstigeEinnahmenSumme_Gatte.Text = ""
        TxtSonstigeEinnahmenWerbungskosten_Stpf.Text = ""
        TxtSonstigeEinnahmenWerbungskosten_Gatte.Text = ""
        TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.Text = ""
        TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.Text = ""
        TxtVerlustausgleich_Stpf.Text = ""
        TxtVerlustausgleich_Gatte.Text = ""
        TxtAltersentlastungsbeitrag_Stpf.Text = ""
        TxtAltersentlastungsbeitrag_Gatte.Text = ""
        TxtVerlustabzug.Text = ""
        TxtZwischensumme_Stpf.Text = ""
        TxtZwischensumme_Gatte.Text = ""
        TxtSummeEinkuenfte.Text = ""
        TxtAltersentlastungsbeitrag_Stpf.Text = ""
        TxtAltersentlastungsbeitrag_Gatte.Text = ""
        TxtGesamtbetragEinkuenfte.Text = ""
        TxtVerlustabzug.Text = ""
        TxtSonderausgabenVorsorgeaufwendungen.Text = ""
        TxtSonderausgabenAndere.Text = ""
        TxtSonderausgabenVorsorgeaufwendungen.Text = ""
        TxtSonderausgabenAndere.Text = ""
        TxtAussergewoehnlicheBelastungen.Text = ""
        TxtFoerderungWohneigentum.Text = ""
        TxtEinkommen.Text = ""
        ' The child, care and household allowances are cleared together. The Krankheitskosten
        ' boxes shown by ESt_anzeigen are not among them.
        TxtKinderfreibetrag.Text = ""
        TxtBetreuungsfreibetrag.Text = ""
        TxtHaushaltsfreibetrag.Text = ""
        ' The calculation date is cleared as well, so an empty label shows that no stored or
        ' calculated return is on screen.
        lblBerechnungsDatum.Text = ""
        TxtZuVersteuerndesEinkommen.Text = ""
        TxtBehindertenPauschbetrag.Text = ""
        TxtZuversteuern.Text = ""
        ' Among the set and withheld boxes, only the Lohn columns are cleared. The
        ' Kapitalertragssteuer columns and the remaining-tax boxes are not in this list.
        TxtFestgesetztEinkommenssteuer.Text = ""
        TxtAbSteuerabzugLohnEinkommenssteuer.Text = ""
        TxtFestgesetztSolidaritaetszuschlag.Text = ""
        TxtAbSteuerabzugLohnSolidaritaetszuschlag.Text = ""
        TxtFestgesetztKirchensteuer.Text = ""
        TxtAbSteuerabzugLohnKirchensteuer.Text = ""
        ' The whole capital income chain is cleared, together with Handwerkerleistungen and the
        ' remaining-tax field that follows it.
        TxtKapitalertraege.Text = ""
        TxtGewinneVeraeusserungAktien.Text = ""
        TxtKapitalertraegeZwischensumme.Text = ""
        TxtKapitalertraegeSparerPauschbetrag.Text = ""
        TxtKapitalertraegeEinkuenfte.Text = ""
        TxtHandwerkerleistungen.Text = ""
        TxtSteuerVerbleiben.Text = ""
        TxtZuVersteuernKapitalertraege.Text = ""
        TxtAltersvorsorgeZuschlaege.Text = ""
        TxtFestzusetzendeEinkommenssteuer.Text = ""
        TxtSolidaritaetszuschlagBemessungsgrundlage.Text = ""
        TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.Text = ""
        TxtSolidaritaetszuschlagAufKapitalertraege.Text = ""
        ' The solidarity boxes cleared here do not include
        ' TxtSolidaritaetszuschlagFreibleibenderBetrag, which ESt_anzeigen works out again each
        ' time it runs.
        TxtFestzusetzenderSolidaritaetszuschlag.Text = ""
        ' Church tax months start at 12, a full year, rather than empty.
        TxtKirchensteuerMonate.Text = "12"
    End Sub

#End Region

#Region "Buttons"
    ''' <summary>
    ''' Ignores sender and e and passes straight on to Hinzufuegen.
    ''' </summary>
    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs)
        Hinzufuegen()
    End Sub

    ''' <summary>
    ''' Order matters. The controls are copied into est first, so Add stores what the user sees. The
    ''' list is rebuilt afterwards, so it includes the new row. There is no Try/Finally, so if
    ''' Werte_uebernehmen, Add or Auflisten throws, OKOFF is not reached.
    ''' </summary>
    Private Sub Hinzufuegen()
        ' OKON runs first and OKOFF runs last, so whatever OKON sets stays in place during the
        ' copy, the store and the list refresh.
        OKON()
        Werte_uebernehmen()
        ' Add receives GSQLServer and GMandant as arguments, while est itself supplies the values
        ' to store. That is why the copy on the previous line has to come first.
        est.Add(GSQLServer, GMandant)
        ' Auflisten runs only after Add returns, so the rebuilt list reflects the stored state,
        ' not the state before saving.
        Auflisten()
        OKOFF()
    End Sub


    ''' <summary>
    ''' Updates the stored return that is selected in LvSteuererklaerungen. A tag of zero or less
    ''' counts as no selection. In that case only the info line is shown and nothing is copied or
    ''' written. OKON and OKOFF enclose both branches.
    ''' </summary>
    Private Sub Aendern()
        OKON()
        ' The tag is read only to check that something is selected. It is not passed to Change, so
        ' the row that gets written depends on what est already holds.
        Dim tag As Integer = Get_Tag(LvSteuererklaerungen)
        ' For example, a tag of 7 takes the update branch, while 0 or any negative tag takes the
        ' info branch.
        If tag > 0 Then
            Werte_uebernehmen()
            ' Change gets the same GSQLServer and GMandant that Add gets in Hinzufuegen, so both
            ' paths store using the same two arguments.
            est.Change(GSQLServer, GMandant)
            Auflisten()
        Else
            ' The message asks the user to make a selection first. The empty third argument and
            ' False are passed to Info_Zeile unchanged.
            Info_Zeile("Info", "Sie müssen vorher eine Auswahl treffen", "", False)
        End If
        OKOFF()
    End Sub

    ''' <summary>
    ''' Ignores sender and e and passes straight on to Aendern, where the selection check happens.
    ''' </summary>
    Private Sub btnAendern_Click(sender As Object, e As EventArgs)
        Aendern()
    End Sub

    ''' <summary>
    ''' Copies only the description into est. All other properties of est keep their current values.
    ''' </summary>
    Public Sub Dateiname_uebernehmen()
        ' The text is taken as typed, without trimming or a check. An empty box therefore sets an
        ' empty description on est.
        est.Bezeichnung = TxtBezeichnung.Text
    End Sub

#End Region

End Class
