Partial Public Class EinkommensSteuer_Erklärung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new instance to a field
    ''' moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TxtKrankheitskostenZumutbareBelastung As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TxtKrankheitskosten As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents TxtAbziehbareKrankheitskosten As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinnahmenKapitalvermoegen_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinnahmenKapitalvermoegen_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteVermietungVerpachtung_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteVermietungVerpachtung_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteLandwirtschaft_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteLandwirtschaft_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteGewerbebetrieb_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteGewerbebetrieb_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteSelbstaendigeArbeit_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtEinkuenfteSelbstaendigeArbeit_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtSonstigeEinnahmen_Gatte As System.Windows.Forms.TextBox
    Friend WithEvents TxtSonstigeEinnahmen_Stpf As System.Windows.Forms.TextBox
    Friend WithEvents TxtSolidaritaetszuschlagFreibleibenderBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer As System.Windows.Forms.TextBox
    Friend WithEvents TxtAbSteuerabzugKapitalertragssteuerKirchensteuer As System.Windows.Forms.TextBox
    Friend WithEvents TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag As System.Windows.Forms.TextBox
    Friend WithEvents BtnDokumentHinzufuegen As System.Windows.Forms.Button

    Public Sub FarbenFestlegen()
        ' Double buffering draws the form off-screen first, so the repaints caused by the colour
        ' changes below show less flicker.
        Me.DoubleBuffered = True
        ' Every call in this method passes FormArt.Klient, so the form, fonts, button, list and
        ' title all take the same scheme. A different FormArt in one call would leave that control
        ' out of step.
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Klient)
        FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 200)
        'Label verändern mit HintergrundAnpassungLabel und für Checkbox Radiobutton gibt es die SpeziellenFarben
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Klient)
        FIMANFarben.ButtonAnpassung(Me.BtnWeiterStart, FormArt.Klient, True)
        FIMANFarben.ButtonAnpassung(Me.BtnDokumentAnsehen, FormArt.Klient, True)
        FIMANFarben.ListViewAnpassung(LvSteuererklaerungen, True, FormArt.Klient, False, False, FormName.Keine)
        FIMANFarben.TitelAnpassung(LblTitel, True, FormArt.Klient)
    End Sub

End Class
