Partial Class EinkommensSteuer_Erklärung
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtSummeEinkuenfte As System.Windows.Forms.TextBox
    Friend WithEvents TxtZwischensumme_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtZwischensumme_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtVerlustausgleich_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtVerlustausgleich_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtSonstigeEinnahmenSpekulationsgewinne_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtSonstigeEinnahmenSpekulationsgewinne_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtSonstigeEinnahmenWerbungskosten_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtSonstigeEinnahmenWerbungskosten_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtSonstigeEinnahmenSumme_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtSonstigeEinnahmenSumme_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtEinkuenfteVermietungVerpachtungSumme_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteVermietungVerpachtungSumme_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinnahmenKapitalvermoegenSumme_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinnahmenKapitalvermoegenSumme_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CboBerechnungsJahr As System.Windows.Forms.ComboBox
    Friend WithEvents CboTabellenArt As System.Windows.Forms.ComboBox
    Friend WithEvents TxtZuversteuern As System.Windows.Forms.TextBox
End Class
