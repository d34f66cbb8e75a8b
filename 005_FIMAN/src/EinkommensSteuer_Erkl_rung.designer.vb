Partial Class EinkommensSteuer_Erklärung
    Inherits System.Windows.Forms.Form

    'Wichtig für den Designer
    'Kann mit dem Windows Form-Designer modifiziert werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EinkommensSteuer_Erklärung))
        Me.panStart = New System.Windows.Forms.Panel()
        Me.BtnDokumentAnsehen = New System.Windows.Forms.Button()
        Me.BtnDokumentHinzufuegen = New System.Windows.Forms.Button()
        Me.lblBerechnungsDatum = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnWeiterStart = New System.Windows.Forms.Button()
        Me.panPersoenlicheDaten = New System.Windows.Forms.Panel()
        Me.BtnWeiterPersoenlich = New System.Windows.Forms.Button()
        Me.BtnZurueckPersoenlich = New System.Windows.Forms.Button()
        Me.txtSteuernummer = New System.Windows.Forms.TextBox()
        Me.lblFinanzamtsnummer = New System.Windows.Forms.TextBox()
        Me.cbFinanzamt = New System.Windows.Forms.ComboBox()
        Me.CboReligion = New System.Windows.Forms.ComboBox()
        Me.CboBundesland = New System.Windows.Forms.ComboBox()
        Me.lblSteuernummer = New System.Windows.Forms.Label()
        Me.Text60 = New System.Windows.Forms.TextBox()
        Me.lblFa13 = New System.Windows.Forms.Label()
        Me.Text59 = New System.Windows.Forms.TextBox()
        Me.lblFa0 = New System.Windows.Forms.Label()
        Me.Text58 = New System.Windows.Forms.TextBox()
        Me.Text57 = New System.Windows.Forms.TextBox()
        Me.Text56 = New System.Windows.Forms.TextBox()
        Me.txtNachname = New System.Windows.Forms.TextBox()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.Text48 = New System.Windows.Forms.TextBox()
        Me.Text55 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.panEinkuenfte = New System.Windows.Forms.Panel()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer = New System.Windows.Forms.TextBox()
        Me.TxtAbSteuerabzugKapitalertragssteuerKirchensteuer = New System.Windows.Forms.TextBox()
        Me.TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag = New System.Windows.Forms.TextBox()
        Me.TxtSolidaritaetszuschlagFreibleibenderBetrag = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TxtSonstigeEinnahmen_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtSonstigeEinnahmen_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteLandwirtschaft_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteLandwirtschaft_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteGewerbebetrieb_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteGewerbebetrieb_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteSelbstaendigeArbeit_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteSelbstaendigeArbeit_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenKapitalvermoegen_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenKapitalvermoegen_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteVermietungVerpachtung_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteVermietungVerpachtung_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtKrankheitskostenZumutbareBelastung = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TxtKrankheitskosten = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TxtAbziehbareKrankheitskosten = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TxtKirchensteuerSumme = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TxtKirchensteuerKapitalertraegeBetrag = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TxtKirchensteuerMonate = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TxtKirchensteuerBetrag = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TxtKirchensteuerEntfallendeEinkommenssteuer = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TxtKirchensteuerZuVersteuendesEinkommen = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TxtFestzusetzendeEinkommenssteuer = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TxtFestzusetzenderSolidaritaetszuschlag = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TxtSolidaritaetszuschlagAufKapitalertraege = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtSolidaritaetszuschlagAufVersteuerndesEinkommen = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtSolidaritaetszuschlagBemessungsgrundlage = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtAltersvorsorgeZuschlaege = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtZuVersteuernKapitalertraege = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtSteuerVerbleiben = New System.Windows.Forms.TextBox()
        Me.TxtHandwerkerleistungen = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtKapitalertraegeEinkuenfte = New System.Windows.Forms.TextBox()
        Me.TxtKapitalertraegeSparerPauschbetrag = New System.Windows.Forms.TextBox()
        Me.TxtKapitalertraegeZwischensumme = New System.Windows.Forms.TextBox()
        Me.TxtGewinneVeraeusserungAktien = New System.Windows.Forms.TextBox()
        Me.TxtKapitalertraege = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtVerbleibendeSteuerEinkommenssteuer = New System.Windows.Forms.TextBox()
        Me.TxtVerbleibendeSteuerKirchensteuer = New System.Windows.Forms.TextBox()
        Me.TxtVerbleibendeSteuerSolidaritaetszuschlag = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtBehindertenPauschbetrag = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtAbSteuerabzugLohnEinkommenssteuer = New System.Windows.Forms.TextBox()
        Me.TxtFestgesetztEinkommenssteuer = New System.Windows.Forms.TextBox()
        Me.TxtAbSteuerabzugLohnKirchensteuer = New System.Windows.Forms.TextBox()
        Me.TxtAbSteuerabzugLohnSolidaritaetszuschlag = New System.Windows.Forms.TextBox()
        Me.TxtFestgesetztKirchensteuer = New System.Windows.Forms.TextBox()
        Me.TxtFestgesetztSolidaritaetszuschlag = New System.Windows.Forms.TextBox()
        Me.CboBerechnungsJahr = New System.Windows.Forms.ComboBox()
        Me.CboTabellenArt = New System.Windows.Forms.ComboBox()
        Me.TxtZuversteuern = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TxtZuVersteuerndesEinkommen = New System.Windows.Forms.TextBox()
        Me.TxtHaushaltsfreibetrag = New System.Windows.Forms.TextBox()
        Me.TxtBetreuungsfreibetrag = New System.Windows.Forms.TextBox()
        Me.TxtKinderfreibetrag = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtEinkommen = New System.Windows.Forms.TextBox()
        Me.TxtFoerderungWohneigentum = New System.Windows.Forms.TextBox()
        Me.TxtAussergewoehnlicheBelastungen = New System.Windows.Forms.TextBox()
        Me.TxtSonderausgabenAndere = New System.Windows.Forms.TextBox()
        Me.TxtSonderausgabenVorsorgeaufwendungen = New System.Windows.Forms.TextBox()
        Me.TxtVerlustabzug = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtGesamtbetragEinkuenfte = New System.Windows.Forms.TextBox()
        Me.TxtAltersentlastungsbeitrag_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtAltersentlastungsbeitrag_Stpf = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtSummeEinkuenfte = New System.Windows.Forms.TextBox()
        Me.TxtZwischensumme_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtZwischensumme_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtVerlustausgleich_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtVerlustausgleich_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtSonstigeEinnahmenWerbungskosten_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtSonstigeEinnahmenWerbungskosten_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtSonstigeEinnahmenSumme_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtSonstigeEinnahmenSumme_Stpf = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenKapitalvermoegenSumme_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenKapitalvermoegenSumme_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteGewerbebetriebSumme_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteGewerbebetriebSumme_Stpf = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteLandwirtschaftSumme_Gatte = New System.Windows.Forms.TextBox()
        Me.TxtEinkuenfteLandwirtschaftSumme_Stpf = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LblTitel = New System.Windows.Forms.Label()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RbNeu = New System.Windows.Forms.RibbonButton()
        Me.RbHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.RbAendern = New System.Windows.Forms.RibbonButton()
        Me.RbLoeschen = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.RbEinleitung = New System.Windows.Forms.RibbonButton()
        Me.RbPersoenlicheDaten = New System.Windows.Forms.RibbonButton()
        Me.RbEinkuenfte = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.RbRefresh = New System.Windows.Forms.RibbonButton()
        Me.TxtBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboWaehrungEB = New System.Windows.Forms.ComboBox()
        Me.LvSteuererklaerungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UcDokumentHinzufuegen = New FIMAN.DokumentHinzufuegen()
        Me.panStart.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.panPersoenlicheDaten.SuspendLayout
        Me.panEinkuenfte.SuspendLayout
        Me.SuspendLayout
        '
        'panStart
        '
        resources.ApplyResources(Me.panStart, "panStart")
        Me.panStart.BackColor = System.Drawing.Color.Transparent
        Me.panStart.Controls.Add(Me.BtnDokumentAnsehen)
        Me.panStart.Controls.Add(Me.UcDokumentHinzufuegen)
        Me.panStart.Controls.Add(Me.BtnDokumentHinzufuegen)
        Me.panStart.Controls.Add(Me.lblBerechnungsDatum)
        Me.panStart.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.panStart.Controls.Add(Me.BtnWeiterStart)
        Me.panStart.ForeColor = System.Drawing.Color.White
        Me.panStart.Name = "panStart"
        Me.HelpProvider1.SetShowHelp(Me.panStart, CType(resources.GetObject("panStart.ShowHelp"),Boolean))
        '
        'BtnDokumentAnsehen
        '
        resources.ApplyResources(Me.BtnDokumentAnsehen, "BtnDokumentAnsehen")
        Me.BtnDokumentAnsehen.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentAnsehen.Image = My.Resources.Resources.iaAnalysis
        Me.BtnDokumentAnsehen.Name = "BtnDokumentAnsehen"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentAnsehen, CType(resources.GetObject("BtnDokumentAnsehen.ShowHelp"),Boolean))
        Me.BtnDokumentAnsehen.UseVisualStyleBackColor = false
        '
        'BtnDokumentHinzufuegen
        '
        resources.ApplyResources(Me.BtnDokumentHinzufuegen, "BtnDokumentHinzufuegen")
        Me.BtnDokumentHinzufuegen.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentHinzufuegen.ForeColor = System.Drawing.Color.Black
        Me.BtnDokumentHinzufuegen.Image = My.Resources.Resources.Vista_Plus
        Me.BtnDokumentHinzufuegen.Name = "BtnDokumentHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentHinzufuegen, CType(resources.GetObject("BtnDokumentHinzufuegen.ShowHelp"),Boolean))
        Me.BtnDokumentHinzufuegen.UseVisualStyleBackColor = false
        '
        'lblBerechnungsDatum
        '
        resources.ApplyResources(Me.lblBerechnungsDatum, "lblBerechnungsDatum")
        Me.lblBerechnungsDatum.Name = "lblBerechnungsDatum"
        Me.HelpProvider1.SetShowHelp(Me.lblBerechnungsDatum, CType(resources.GetObject("lblBerechnungsDatum.ShowHelp"),Boolean))
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"),Boolean))
        Me.PictureBox1.TabStop = false
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"),Boolean))
        '
        'BtnWeiterStart
        '
        resources.ApplyResources(Me.BtnWeiterStart, "BtnWeiterStart")
        Me.BtnWeiterStart.BackColor = System.Drawing.Color.Transparent
        Me.BtnWeiterStart.ForeColor = System.Drawing.Color.Black
        Me.BtnWeiterStart.Image = My.Resources.Resources.Vista_rechts
        Me.BtnWeiterStart.Name = "BtnWeiterStart"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiterStart, CType(resources.GetObject("BtnWeiterStart.ShowHelp"),Boolean))
        Me.BtnWeiterStart.UseVisualStyleBackColor = false
        '
        'panPersoenlicheDaten
        '
        resources.ApplyResources(Me.panPersoenlicheDaten, "panPersoenlicheDaten")
        Me.panPersoenlicheDaten.BackColor = System.Drawing.Color.Transparent
        Me.panPersoenlicheDaten.Controls.Add(Me.BtnWeiterPersoenlich)
        Me.panPersoenlicheDaten.Controls.Add(Me.BtnZurueckPersoenlich)
        Me.panPersoenlicheDaten.Controls.Add(Me.txtSteuernummer)
        Me.panPersoenlicheDaten.Controls.Add(Me.lblFinanzamtsnummer)
        Me.panPersoenlicheDaten.Controls.Add(Me.cbFinanzamt)
        Me.panPersoenlicheDaten.Controls.Add(Me.CboReligion)
        Me.panPersoenlicheDaten.Controls.Add(Me.CboBundesland)
        Me.panPersoenlicheDaten.Controls.Add(Me.lblSteuernummer)
        Me.panPersoenlicheDaten.Controls.Add(Me.Text60)
        Me.panPersoenlicheDaten.Controls.Add(Me.lblFa13)
        Me.panPersoenlicheDaten.Controls.Add(Me.Text59)
        Me.panPersoenlicheDaten.Controls.Add(Me.lblFa0)
        Me.panPersoenlicheDaten.Controls.Add(Me.Text58)
        Me.panPersoenlicheDaten.Controls.Add(Me.Text57)
        Me.panPersoenlicheDaten.Controls.Add(Me.Text56)
        Me.panPersoenlicheDaten.Controls.Add(Me.txtNachname)
        Me.panPersoenlicheDaten.Controls.Add(Me.txtVorname)
        Me.panPersoenlicheDaten.Controls.Add(Me.Text48)
        Me.panPersoenlicheDaten.Controls.Add(Me.Text55)
        Me.panEinkuenfte.Controls.Add(Me.Label67)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label66)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label54)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label53)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label52)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label65)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label64)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label63)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label62)
        Me.panPersoenlicheDaten.Controls.Add(Me.Label51)
        Me.panPersoenlicheDaten.ForeColor = System.Drawing.Color.White
        Me.panPersoenlicheDaten.Name = "panPersoenlicheDaten"
        Me.HelpProvider1.SetShowHelp(Me.panPersoenlicheDaten, CType(resources.GetObject("panPersoenlicheDaten.ShowHelp"),Boolean))
        '
        'BtnWeiterPersoenlich
        '
        resources.ApplyResources(Me.BtnWeiterPersoenlich, "BtnWeiterPersoenlich")
        Me.BtnWeiterPersoenlich.BackColor = System.Drawing.Color.Transparent
        Me.BtnWeiterPersoenlich.ForeColor = System.Drawing.Color.Black
        Me.BtnWeiterPersoenlich.Image = My.Resources.Resources.Vista_rechts
        Me.BtnWeiterPersoenlich.Name = "BtnWeiterPersoenlich"
        Me.HelpProvider1.SetShowHelp(Me.BtnWeiterPersoenlich, CType(resources.GetObject("BtnWeiterPersoenlich.ShowHelp"),Boolean))
        Me.BtnWeiterPersoenlich.UseVisualStyleBackColor = false
        '
        'BtnZurueckPersoenlich
        '
        resources.ApplyResources(Me.BtnZurueckPersoenlich, "BtnZurueckPersoenlich")
        Me.BtnZurueckPersoenlich.BackColor = System.Drawing.Color.Transparent
        Me.BtnZurueckPersoenlich.ForeColor = System.Drawing.Color.Black
        Me.BtnZurueckPersoenlich.Image = My.Resources.Resources.Vista_links
        Me.BtnZurueckPersoenlich.Name = "BtnZurueckPersoenlich"
        Me.HelpProvider1.SetShowHelp(Me.BtnZurueckPersoenlich, CType(resources.GetObject("BtnZurueckPersoenlich.ShowHelp"),Boolean))
        Me.BtnZurueckPersoenlich.UseVisualStyleBackColor = false
        '
        'txtSteuernummer
        '
        Me.txtSteuernummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.txtSteuernummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSteuernummer, "txtSteuernummer")
        Me.txtSteuernummer.ForeColor = System.Drawing.Color.Yellow
        Me.txtSteuernummer.Name = "txtSteuernummer"
        Me.HelpProvider1.SetShowHelp(Me.txtSteuernummer, CType(resources.GetObject("txtSteuernummer.ShowHelp"),Boolean))
        '
        'lblFinanzamtsnummer
        '
        Me.lblFinanzamtsnummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.lblFinanzamtsnummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblFinanzamtsnummer, "lblFinanzamtsnummer")
        Me.lblFinanzamtsnummer.ForeColor = System.Drawing.Color.Yellow
        Me.lblFinanzamtsnummer.Name = "lblFinanzamtsnummer"
        Me.HelpProvider1.SetShowHelp(Me.lblFinanzamtsnummer, CType(resources.GetObject("lblFinanzamtsnummer.ShowHelp"),Boolean))
        '
        'cbFinanzamt
        '
        Me.cbFinanzamt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.cbFinanzamt, "cbFinanzamt")
        Me.cbFinanzamt.ForeColor = System.Drawing.Color.Yellow
        Me.cbFinanzamt.FormattingEnabled = true
        Me.cbFinanzamt.Name = "cbFinanzamt"
        Me.HelpProvider1.SetShowHelp(Me.cbFinanzamt, CType(resources.GetObject("cbFinanzamt.ShowHelp"),Boolean))
        '
        'CboReligion
        '
        Me.CboReligion.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.CboReligion, "CboReligion")
        Me.CboReligion.ForeColor = System.Drawing.Color.Yellow
        Me.CboReligion.FormattingEnabled = true
        Me.CboReligion.Name = "CboReligion"
        Me.HelpProvider1.SetShowHelp(Me.CboReligion, CType(resources.GetObject("CboReligion.ShowHelp"),Boolean))
        '
        'CboBundesland
        '
        Me.CboBundesland.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.CboBundesland, "CboBundesland")
        Me.CboBundesland.ForeColor = System.Drawing.Color.Yellow
        Me.CboBundesland.FormattingEnabled = true
        Me.CboBundesland.Name = "CboBundesland"
        Me.HelpProvider1.SetShowHelp(Me.CboBundesland, CType(resources.GetObject("CboBundesland.ShowHelp"),Boolean))
        '
        'lblSteuernummer
        '
        resources.ApplyResources(Me.lblSteuernummer, "lblSteuernummer")
        Me.lblSteuernummer.Name = "lblSteuernummer"
        Me.HelpProvider1.SetShowHelp(Me.lblSteuernummer, CType(resources.GetObject("lblSteuernummer.ShowHelp"),Boolean))
        '
        'Text60
        '
        Me.Text60.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text60, "Text60")
        Me.Text60.ForeColor = System.Drawing.Color.Yellow
        Me.Text60.Name = "Text60"
        Me.HelpProvider1.SetShowHelp(Me.Text60, CType(resources.GetObject("Text60.ShowHelp"),Boolean))
        '
        'lblFa13
        '
        resources.ApplyResources(Me.lblFa13, "lblFa13")
        Me.lblFa13.Name = "lblFa13"
        Me.HelpProvider1.SetShowHelp(Me.lblFa13, CType(resources.GetObject("lblFa13.ShowHelp"),Boolean))
        '
        'Text59
        '
        Me.Text59.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text59, "Text59")
        Me.Text59.ForeColor = System.Drawing.Color.Yellow
        Me.Text59.Name = "Text59"
        Me.HelpProvider1.SetShowHelp(Me.Text59, CType(resources.GetObject("Text59.ShowHelp"),Boolean))
        '
        'lblFa0
        '
        resources.ApplyResources(Me.lblFa0, "lblFa0")
        Me.lblFa0.Name = "lblFa0"
        Me.HelpProvider1.SetShowHelp(Me.lblFa0, CType(resources.GetObject("lblFa0.ShowHelp"),Boolean))
        '
        'Text58
        '
        Me.Text58.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text58, "Text58")
        Me.Text58.ForeColor = System.Drawing.Color.Yellow
        Me.Text58.Name = "Text58"
        Me.HelpProvider1.SetShowHelp(Me.Text58, CType(resources.GetObject("Text58.ShowHelp"),Boolean))
        '
        'Text57
        '
        Me.Text57.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text57, "Text57")
        Me.Text57.ForeColor = System.Drawing.Color.Yellow
        Me.Text57.Name = "Text57"
        Me.HelpProvider1.SetShowHelp(Me.Text57, CType(resources.GetObject("Text57.ShowHelp"),Boolean))
        '
        'Text56
        '
        Me.Text56.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text56, "Text56")
        Me.Text56.ForeColor = System.Drawing.Color.Yellow
        Me.Text56.Name = "Text56"
        Me.HelpProvider1.SetShowHelp(Me.Text56, CType(resources.GetObject("Text56.ShowHelp"),Boolean))
        '
        'txtNachname
        '
        Me.txtNachname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.txtNachname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNachname, "txtNachname")
        Me.txtNachname.ForeColor = System.Drawing.Color.Yellow
        Me.txtNachname.Name = "txtNachname"
        Me.HelpProvider1.SetShowHelp(Me.txtNachname, CType(resources.GetObject("txtNachname.ShowHelp"),Boolean))
        '
        'txtVorname
        '
        Me.txtVorname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.txtVorname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVorname, "txtVorname")
        Me.txtVorname.ForeColor = System.Drawing.Color.Yellow
        Me.txtVorname.Name = "txtVorname"
        Me.HelpProvider1.SetShowHelp(Me.txtVorname, CType(resources.GetObject("txtVorname.ShowHelp"),Boolean))
        '
        'Text48
        '
        Me.Text48.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text48, "Text48")
        Me.Text48.ForeColor = System.Drawing.Color.Yellow
        Me.Text48.Name = "Text48"
        Me.HelpProvider1.SetShowHelp(Me.Text48, CType(resources.GetObject("Text48.ShowHelp"),Boolean))
        '
        'Text55
        '
        Me.Text55.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Text55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text55, "Text55")
        Me.Text55.ForeColor = System.Drawing.Color.Yellow
        Me.Text55.Name = "Text55"
        Me.HelpProvider1.SetShowHelp(Me.Text55, CType(resources.GetObject("Text55.ShowHelp"),Boolean))
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"),Boolean))
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        Me.HelpProvider1.SetShowHelp(Me.Label66, CType(resources.GetObject("Label66.ShowHelp"),Boolean))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"),Boolean))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"),Boolean))
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"),Boolean))
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        Me.HelpProvider1.SetShowHelp(Me.Label65, CType(resources.GetObject("Label65.ShowHelp"),Boolean))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        Me.HelpProvider1.SetShowHelp(Me.Label64, CType(resources.GetObject("Label64.ShowHelp"),Boolean))
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        Me.HelpProvider1.SetShowHelp(Me.Label63, CType(resources.GetObject("Label63.ShowHelp"),Boolean))
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"),Boolean))
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"),Boolean))
        '
        'panEinkuenfte
        '
        resources.ApplyResources(Me.panEinkuenfte, "panEinkuenfte")
        Me.panEinkuenfte.BackColor = System.Drawing.Color.Transparent
        Me.panEinkuenfte.Controls.Add(Me.Label90)
        Me.panEinkuenfte.Controls.Add(Me.Label89)
        Me.panEinkuenfte.Controls.Add(Me.TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer)
        Me.panEinkuenfte.Controls.Add(Me.TxtAbSteuerabzugKapitalertragssteuerKirchensteuer)
        Me.panEinkuenfte.Controls.Add(Me.TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag)
        Me.panEinkuenfte.Controls.Add(Me.TxtSolidaritaetszuschlagFreibleibenderBetrag)
        Me.panEinkuenfte.Controls.Add(Me.Label88)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonstigeEinnahmen_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonstigeEinnahmen_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteLandwirtschaft_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteLandwirtschaft_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteGewerbebetrieb_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteGewerbebetrieb_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteSelbstaendigeArbeit_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteSelbstaendigeArbeit_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinnahmenKapitalvermoegen_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinnahmenKapitalvermoegen_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteVermietungVerpachtung_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteVermietungVerpachtung_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtKrankheitskostenZumutbareBelastung)
        Me.panEinkuenfte.Controls.Add(Me.Label87)
        Me.panEinkuenfte.Controls.Add(Me.TxtKrankheitskosten)
        Me.panEinkuenfte.Controls.Add(Me.Label86)
        Me.panEinkuenfte.Controls.Add(Me.TxtAbziehbareKrankheitskosten)
        Me.panEinkuenfte.Controls.Add(Me.Label85)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label84)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label83)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label82)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label81)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label80)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label79)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label78)
        Me.panEinkuenfte.Controls.Add(Me.TxtKirchensteuerSumme)
        Me.panEinkuenfte.Controls.Add(Me.Label77)
        Me.panEinkuenfte.Controls.Add(Me.TxtKirchensteuerKapitalertraegeBetrag)
        Me.panEinkuenfte.Controls.Add(Me.Label76)
        Me.panEinkuenfte.Controls.Add(Me.Label75)
        Me.panEinkuenfte.Controls.Add(Me.TxtKirchensteuerMonate)
        Me.panEinkuenfte.Controls.Add(Me.Label74)
        Me.panEinkuenfte.Controls.Add(Me.TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer)
        Me.panEinkuenfte.Controls.Add(Me.Label69)
        Me.panEinkuenfte.Controls.Add(Me.TxtKirchensteuerBetrag)
        Me.panEinkuenfte.Controls.Add(Me.Label70)
        Me.panEinkuenfte.Controls.Add(Me.TxtKirchensteuerEntfallendeEinkommenssteuer)
        Me.panEinkuenfte.Controls.Add(Me.Label71)
        Me.panEinkuenfte.Controls.Add(Me.Label72)
        Me.panEinkuenfte.Controls.Add(Me.TxtKirchensteuerZuVersteuendesEinkommen)
        Me.panEinkuenfte.Controls.Add(Me.Label73)
        Me.panEinkuenfte.Controls.Add(Me.TxtFestzusetzendeEinkommenssteuer)
        Me.panEinkuenfte.Controls.Add(Me.Label68)
        Me.panEinkuenfte.Controls.Add(Me.TxtFestzusetzenderSolidaritaetszuschlag)
        Me.panEinkuenfte.Controls.Add(Me.Label55)
        Me.panEinkuenfte.Controls.Add(Me.TxtSolidaritaetszuschlagAufKapitalertraege)
        Me.panEinkuenfte.Controls.Add(Me.Label50)
        Me.panEinkuenfte.Controls.Add(Me.TxtSolidaritaetszuschlagAufVersteuerndesEinkommen)
        Me.panEinkuenfte.Controls.Add(Me.Label38)
        Me.panEinkuenfte.Controls.Add(Me.Label37)
        Me.panEinkuenfte.Controls.Add(Me.TxtSolidaritaetszuschlagBemessungsgrundlage)
        Me.panEinkuenfte.Controls.Add(Me.Label32)
        Me.panEinkuenfte.Controls.Add(Me.TxtAltersvorsorgeZuschlaege)
        Me.panEinkuenfte.Controls.Add(Me.Label31)
        Me.panEinkuenfte.Controls.Add(Me.TxtZuVersteuernKapitalertraege)
        Me.panEinkuenfte.Controls.Add(Me.Label30)
        Me.panEinkuenfte.Controls.Add(Me.Label29)
        Me.panEinkuenfte.Controls.Add(Me.TxtSteuerVerbleiben)
        Me.panEinkuenfte.Controls.Add(Me.TxtHandwerkerleistungen)
        Me.panEinkuenfte.Controls.Add(Me.Label25)
        Me.panEinkuenfte.Controls.Add(Me.Label24)
        Me.panEinkuenfte.Controls.Add(Me.TxtKapitalertraegeEinkuenfte)
        Me.panEinkuenfte.Controls.Add(Me.TxtKapitalertraegeSparerPauschbetrag)
        Me.panEinkuenfte.Controls.Add(Me.TxtKapitalertraegeZwischensumme)
        Me.panEinkuenfte.Controls.Add(Me.TxtGewinneVeraeusserungAktien)
        Me.panEinkuenfte.Controls.Add(Me.TxtKapitalertraege)
        Me.panEinkuenfte.Controls.Add(Me.Label22)
        Me.panEinkuenfte.Controls.Add(Me.TxtVerbleibendeSteuerEinkommenssteuer)
        Me.panEinkuenfte.Controls.Add(Me.TxtVerbleibendeSteuerKirchensteuer)
        Me.panEinkuenfte.Controls.Add(Me.TxtVerbleibendeSteuerSolidaritaetszuschlag)
        Me.panEinkuenfte.Controls.Add(Me.Label20)
        Me.panEinkuenfte.Controls.Add(Me.TxtBehindertenPauschbetrag)
        Me.panEinkuenfte.Controls.Add(Me.Label19)
        Me.panEinkuenfte.Controls.Add(Me.Label15)
        Me.panEinkuenfte.Controls.Add(Me.Label11)
        Me.panEinkuenfte.Controls.Add(Me.Label10)
        Me.panEinkuenfte.Controls.Add(Me.Label8)
        Me.panEinkuenfte.Controls.Add(Me.TxtAbSteuerabzugLohnEinkommenssteuer)
        Me.panEinkuenfte.Controls.Add(Me.TxtFestgesetztEinkommenssteuer)
        Me.panEinkuenfte.Controls.Add(Me.TxtAbSteuerabzugLohnKirchensteuer)
        Me.panEinkuenfte.Controls.Add(Me.TxtAbSteuerabzugLohnSolidaritaetszuschlag)
        Me.panEinkuenfte.Controls.Add(Me.TxtFestgesetztKirchensteuer)
        Me.panEinkuenfte.Controls.Add(Me.TxtFestgesetztSolidaritaetszuschlag)
        Me.panEinkuenfte.Controls.Add(Me.CboBerechnungsJahr)
        Me.panEinkuenfte.Controls.Add(Me.CboTabellenArt)
        Me.panEinkuenfte.Controls.Add(Me.TxtZuversteuern)
        Me.panEinkuenfte.Controls.Add(Me.Label57)
        Me.panEinkuenfte.Controls.Add(Me.Label61)
        Me.panEinkuenfte.Controls.Add(Me.Label60)
        Me.panEinkuenfte.Controls.Add(Me.Label58)
        Me.panEinkuenfte.Controls.Add(Me.Label59)
        Me.panEinkuenfte.Controls.Add(Me.Label56)
        Me.panEinkuenfte.Controls.Add(Me.TxtZuVersteuerndesEinkommen)
        Me.panEinkuenfte.Controls.Add(Me.TxtHaushaltsfreibetrag)
        Me.panEinkuenfte.Controls.Add(Me.TxtBetreuungsfreibetrag)
        Me.panEinkuenfte.Controls.Add(Me.TxtKinderfreibetrag)
        Me.panEinkuenfte.Controls.Add(Me.Label47)
        Me.panEinkuenfte.Controls.Add(Me.Label49)
        Me.panEinkuenfte.Controls.Add(Me.Label48)
        Me.panEinkuenfte.Controls.Add(Me.Label39)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkommen)
        Me.panEinkuenfte.Controls.Add(Me.TxtFoerderungWohneigentum)
        Me.panEinkuenfte.Controls.Add(Me.TxtAussergewoehnlicheBelastungen)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonderausgabenAndere)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonderausgabenVorsorgeaufwendungen)
        Me.panEinkuenfte.Controls.Add(Me.TxtVerlustabzug)
        Me.panEinkuenfte.Controls.Add(Me.Label46)
        Me.panEinkuenfte.Controls.Add(Me.Label45)
        Me.panEinkuenfte.Controls.Add(Me.Label44)
        Me.panEinkuenfte.Controls.Add(Me.Label43)
        Me.panEinkuenfte.Controls.Add(Me.Label42)
        Me.panEinkuenfte.Controls.Add(Me.Label41)
        Me.panEinkuenfte.Controls.Add(Me.Label40)
        Me.panEinkuenfte.Controls.Add(Me.TxtGesamtbetragEinkuenfte)
        Me.panEinkuenfte.Controls.Add(Me.TxtAltersentlastungsbeitrag_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtAltersentlastungsbeitrag_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label36)
        Me.panEinkuenfte.Controls.Add(Me.Label35)
        Me.panEinkuenfte.Controls.Add(Me.TxtSummeEinkuenfte)
        Me.panEinkuenfte.Controls.Add(Me.TxtZwischensumme_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtZwischensumme_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtVerlustausgleich_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtVerlustausgleich_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonstigeEinnahmenSpekulationsgewinne_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonstigeEinnahmenSpekulationsgewinne_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonstigeEinnahmenWerbungskosten_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonstigeEinnahmenWerbungskosten_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonstigeEinnahmenSumme_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtSonstigeEinnahmenSumme_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label34)
        Me.panEinkuenfte.Controls.Add(Me.Label33)
        Me.panEinkuenfte.Controls.Add(Me.Label28)
        Me.panEinkuenfte.Controls.Add(Me.Label27)
        Me.panEinkuenfte.Controls.Add(Me.Label26)
        Me.panEinkuenfte.Controls.Add(Me.Label23)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteVermietungVerpachtungSumme_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteVermietungVerpachtungSumme_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinnahmenKapitalvermoegenSumme_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinnahmenKapitalvermoegenSumme_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label21)
        Me.panEinkuenfte.Controls.Add(Me.Label18)
        Me.panEinkuenfte.Controls.Add(Me.Label17)
        Me.panEinkuenfte.Controls.Add(Me.Label13)
        Me.panEinkuenfte.Controls.Add(Me.Label12)
        Me.panEinkuenfte.Controls.Add(Me.Label9)
        Me.panEinkuenfte.Controls.Add(Me.Label16)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteGewerbebetriebSumme_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteGewerbebetriebSumme_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteLandwirtschaftSumme_Gatte)
        Me.panEinkuenfte.Controls.Add(Me.TxtEinkuenfteLandwirtschaftSumme_Stpf)
        Me.panEinkuenfte.Controls.Add(Me.Label7)
        Me.panEinkuenfte.Controls.Add(Me.Label6)
        Me.panEinkuenfte.Controls.Add(Me.Label5)
        Me.panEinkuenfte.Controls.Add(Me.Label4)
        Me.panEinkuenfte.Controls.Add(Me.Label3)
        Me.panEinkuenfte.Controls.Add(Me.Label2)
        Me.panEinkuenfte.ForeColor = System.Drawing.Color.White
        Me.panEinkuenfte.Name = "panEinkuenfte"
        Me.HelpProvider1.SetShowHelp(Me.panEinkuenfte, CType(resources.GetObject("panEinkuenfte.ShowHelp"),Boolean))
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        Me.HelpProvider1.SetShowHelp(Me.Label90, CType(resources.GetObject("Label90.ShowHelp"),Boolean))
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        Me.HelpProvider1.SetShowHelp(Me.Label89, CType(resources.GetObject("Label89.ShowHelp"),Boolean))
        '
        'TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer
        '
        Me.TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer, "TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer")
        Me.TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer.Name = "TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer, CType(resources.GetObject("TxtAbSteuerabzugKapitalertragssteuerEinkommenssteuer.ShowHelp"),Boolean))
        '
        'TxtAbSteuerabzugKapitalertragssteuerKirchensteuer
        '
        Me.TxtAbSteuerabzugKapitalertragssteuerKirchensteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAbSteuerabzugKapitalertragssteuerKirchensteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAbSteuerabzugKapitalertragssteuerKirchensteuer, "TxtAbSteuerabzugKapitalertragssteuerKirchensteuer")
        Me.TxtAbSteuerabzugKapitalertragssteuerKirchensteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbSteuerabzugKapitalertragssteuerKirchensteuer.Name = "TxtAbSteuerabzugKapitalertragssteuerKirchensteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbSteuerabzugKapitalertragssteuerKirchensteuer, CType(resources.GetObject("TxtAbSteuerabzugKapitalertragssteuerKirchensteuer.ShowHelp"),Boolean))
        '
        'TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag
        '
        Me.TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag, "TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag")
        Me.TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag.Name = "TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag, CType(resources.GetObject("TxtAbSteuerabzugKapitalertragssteuerSolidaritaetszuschlag.ShowHelp"),Boolean))
        '
        'TxtSolidaritaetszuschlagFreibleibenderBetrag
        '
        Me.TxtSolidaritaetszuschlagFreibleibenderBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSolidaritaetszuschlagFreibleibenderBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSolidaritaetszuschlagFreibleibenderBetrag, "TxtSolidaritaetszuschlagFreibleibenderBetrag")
        Me.TxtSolidaritaetszuschlagFreibleibenderBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSolidaritaetszuschlagFreibleibenderBetrag.Name = "TxtSolidaritaetszuschlagFreibleibenderBetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtSolidaritaetszuschlagFreibleibenderBetrag, CType(resources.GetObject("TxtSolidaritaetszuschlagFreibleibenderBetrag.ShowHelp"),Boolean))
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        Me.HelpProvider1.SetShowHelp(Me.Label88, CType(resources.GetObject("Label88.ShowHelp"),Boolean))
        '
        'TxtSonstigeEinnahmen_Gatte
        '
        Me.TxtSonstigeEinnahmen_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtSonstigeEinnahmen_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonstigeEinnahmen_Gatte, "TxtSonstigeEinnahmen_Gatte")
        Me.TxtSonstigeEinnahmen_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonstigeEinnahmen_Gatte.Name = "TxtSonstigeEinnahmen_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonstigeEinnahmen_Gatte, CType(resources.GetObject("TxtSonstigeEinnahmen_Gatte.ShowHelp"),Boolean))
        '
        'TxtSonstigeEinnahmen_Stpf
        '
        Me.TxtSonstigeEinnahmen_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtSonstigeEinnahmen_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonstigeEinnahmen_Stpf, "TxtSonstigeEinnahmen_Stpf")
        Me.TxtSonstigeEinnahmen_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonstigeEinnahmen_Stpf.Name = "TxtSonstigeEinnahmen_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonstigeEinnahmen_Stpf, CType(resources.GetObject("TxtSonstigeEinnahmen_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteLandwirtschaft_Gatte
        '
        Me.TxtEinkuenfteLandwirtschaft_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteLandwirtschaft_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteLandwirtschaft_Gatte, "TxtEinkuenfteLandwirtschaft_Gatte")
        Me.TxtEinkuenfteLandwirtschaft_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteLandwirtschaft_Gatte.Name = "TxtEinkuenfteLandwirtschaft_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteLandwirtschaft_Gatte, CType(resources.GetObject("TxtEinkuenfteLandwirtschaft_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteLandwirtschaft_Stpf
        '
        Me.TxtEinkuenfteLandwirtschaft_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteLandwirtschaft_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteLandwirtschaft_Stpf, "TxtEinkuenfteLandwirtschaft_Stpf")
        Me.TxtEinkuenfteLandwirtschaft_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteLandwirtschaft_Stpf.Name = "TxtEinkuenfteLandwirtschaft_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteLandwirtschaft_Stpf, CType(resources.GetObject("TxtEinkuenfteLandwirtschaft_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteGewerbebetrieb_Gatte
        '
        Me.TxtEinkuenfteGewerbebetrieb_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteGewerbebetrieb_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteGewerbebetrieb_Gatte, "TxtEinkuenfteGewerbebetrieb_Gatte")
        Me.TxtEinkuenfteGewerbebetrieb_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteGewerbebetrieb_Gatte.Name = "TxtEinkuenfteGewerbebetrieb_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteGewerbebetrieb_Gatte, CType(resources.GetObject("TxtEinkuenfteGewerbebetrieb_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteGewerbebetrieb_Stpf
        '
        Me.TxtEinkuenfteGewerbebetrieb_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteGewerbebetrieb_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteGewerbebetrieb_Stpf, "TxtEinkuenfteGewerbebetrieb_Stpf")
        Me.TxtEinkuenfteGewerbebetrieb_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteGewerbebetrieb_Stpf.Name = "TxtEinkuenfteGewerbebetrieb_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteGewerbebetrieb_Stpf, CType(resources.GetObject("TxtEinkuenfteGewerbebetrieb_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteSelbstaendigeArbeit_Gatte
        '
        Me.TxtEinkuenfteSelbstaendigeArbeit_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteSelbstaendigeArbeit_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteSelbstaendigeArbeit_Gatte, "TxtEinkuenfteSelbstaendigeArbeit_Gatte")
        Me.TxtEinkuenfteSelbstaendigeArbeit_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteSelbstaendigeArbeit_Gatte.Name = "TxtEinkuenfteSelbstaendigeArbeit_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteSelbstaendigeArbeit_Gatte, CType(resources.GetObject("TxtEinkuenfteSelbstaendigeArbeit_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteSelbstaendigeArbeit_Stpf
        '
        Me.TxtEinkuenfteSelbstaendigeArbeit_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteSelbstaendigeArbeit_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteSelbstaendigeArbeit_Stpf, "TxtEinkuenfteSelbstaendigeArbeit_Stpf")
        Me.TxtEinkuenfteSelbstaendigeArbeit_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteSelbstaendigeArbeit_Stpf.Name = "TxtEinkuenfteSelbstaendigeArbeit_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteSelbstaendigeArbeit_Stpf, CType(resources.GetObject("TxtEinkuenfteSelbstaendigeArbeit_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte, "TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte.Name = "TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeit_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf, "TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.Name = "TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinnahmenKapitalvermoegen_Gatte
        '
        Me.TxtEinnahmenKapitalvermoegen_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinnahmenKapitalvermoegen_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinnahmenKapitalvermoegen_Gatte, "TxtEinnahmenKapitalvermoegen_Gatte")
        Me.TxtEinnahmenKapitalvermoegen_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenKapitalvermoegen_Gatte.Name = "TxtEinnahmenKapitalvermoegen_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenKapitalvermoegen_Gatte, CType(resources.GetObject("TxtEinnahmenKapitalvermoegen_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinnahmenKapitalvermoegen_Stpf
        '
        Me.TxtEinnahmenKapitalvermoegen_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinnahmenKapitalvermoegen_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinnahmenKapitalvermoegen_Stpf, "TxtEinnahmenKapitalvermoegen_Stpf")
        Me.TxtEinnahmenKapitalvermoegen_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenKapitalvermoegen_Stpf.Name = "TxtEinnahmenKapitalvermoegen_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenKapitalvermoegen_Stpf, CType(resources.GetObject("TxtEinnahmenKapitalvermoegen_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteVermietungVerpachtung_Gatte
        '
        Me.TxtEinkuenfteVermietungVerpachtung_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteVermietungVerpachtung_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteVermietungVerpachtung_Gatte, "TxtEinkuenfteVermietungVerpachtung_Gatte")
        Me.TxtEinkuenfteVermietungVerpachtung_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteVermietungVerpachtung_Gatte.Name = "TxtEinkuenfteVermietungVerpachtung_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteVermietungVerpachtung_Gatte, CType(resources.GetObject("TxtEinkuenfteVermietungVerpachtung_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteVermietungVerpachtung_Stpf
        '
        Me.TxtEinkuenfteVermietungVerpachtung_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteVermietungVerpachtung_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteVermietungVerpachtung_Stpf, "TxtEinkuenfteVermietungVerpachtung_Stpf")
        Me.TxtEinkuenfteVermietungVerpachtung_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteVermietungVerpachtung_Stpf.Name = "TxtEinkuenfteVermietungVerpachtung_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteVermietungVerpachtung_Stpf, CType(resources.GetObject("TxtEinkuenfteVermietungVerpachtung_Stpf.ShowHelp"),Boolean))
        '
        'TxtKrankheitskostenZumutbareBelastung
        '
        Me.TxtKrankheitskostenZumutbareBelastung.BackColor = System.Drawing.Color.White
        Me.TxtKrankheitskostenZumutbareBelastung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKrankheitskostenZumutbareBelastung, "TxtKrankheitskostenZumutbareBelastung")
        Me.TxtKrankheitskostenZumutbareBelastung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKrankheitskostenZumutbareBelastung.Name = "TxtKrankheitskostenZumutbareBelastung"
        Me.HelpProvider1.SetShowHelp(Me.TxtKrankheitskostenZumutbareBelastung, CType(resources.GetObject("TxtKrankheitskostenZumutbareBelastung.ShowHelp"),Boolean))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        Me.HelpProvider1.SetShowHelp(Me.Label87, CType(resources.GetObject("Label87.ShowHelp"),Boolean))
        '
        'TxtKrankheitskosten
        '
        Me.TxtKrankheitskosten.BackColor = System.Drawing.Color.White
        Me.TxtKrankheitskosten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKrankheitskosten, "TxtKrankheitskosten")
        Me.TxtKrankheitskosten.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKrankheitskosten.Name = "TxtKrankheitskosten"
        Me.HelpProvider1.SetShowHelp(Me.TxtKrankheitskosten, CType(resources.GetObject("TxtKrankheitskosten.ShowHelp"),Boolean))
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        Me.HelpProvider1.SetShowHelp(Me.Label86, CType(resources.GetObject("Label86.ShowHelp"),Boolean))
        '
        'TxtAbziehbareKrankheitskosten
        '
        Me.TxtAbziehbareKrankheitskosten.BackColor = System.Drawing.Color.White
        Me.TxtAbziehbareKrankheitskosten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAbziehbareKrankheitskosten, "TxtAbziehbareKrankheitskosten")
        Me.TxtAbziehbareKrankheitskosten.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbziehbareKrankheitskosten.Name = "TxtAbziehbareKrankheitskosten"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbziehbareKrankheitskosten, CType(resources.GetObject("TxtAbziehbareKrankheitskosten.ShowHelp"),Boolean))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        Me.HelpProvider1.SetShowHelp(Me.Label85, CType(resources.GetObject("Label85.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte, "TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf, "TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitHomeoffice_Stpf.ShowHelp"),Boolean))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        Me.HelpProvider1.SetShowHelp(Me.Label84, CType(resources.GetObject("Label84.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte, "TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf, "TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitArbeitsmittel_Stpf.ShowHelp"),Boolean))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        Me.HelpProvider1.SetShowHelp(Me.Label83, CType(resources.GetObject("Label83.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte, "TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf, "TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitEntfernungspauschale_Stpf.ShowHelp"),Boolean))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        Me.HelpProvider1.SetShowHelp(Me.Label82, CType(resources.GetObject("Label82.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte
        '
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte, "TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte")
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte.Name = "TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte, CType(resources.GetObject("TxtEinkuenfteVermietungVerpachtungWerbungskosten_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf
        '
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf, "TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf")
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf.Name = "TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf, CType(resources.GetObject("TxtEinkuenfteVermietungVerpachtungWerbungskosten_Stpf.ShowHelp"),Boolean))
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        Me.HelpProvider1.SetShowHelp(Me.Label81, CType(resources.GetObject("Label81.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte
        '
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte, "TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte")
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte.Name = "TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte, CType(resources.GetObject("TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf
        '
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf, "TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf")
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf.Name = "TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf, CType(resources.GetObject("TxtEinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf.ShowHelp"),Boolean))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        Me.HelpProvider1.SetShowHelp(Me.Label80, CType(resources.GetObject("Label80.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte
        '
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte, "TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte")
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte.Name = "TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte, CType(resources.GetObject("TxtEinkuenfteGewerbebetriebWerbungskosten_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf
        '
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf, "TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf")
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf.Name = "TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf, CType(resources.GetObject("TxtEinkuenfteGewerbebetriebWerbungskosten_Stpf.ShowHelp"),Boolean))
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        Me.HelpProvider1.SetShowHelp(Me.Label79, CType(resources.GetObject("Label79.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte
        '
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte, "TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte")
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte.Name = "TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte, CType(resources.GetObject("TxtEinkuenfteLandwirtschaftWerbungskosten_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf
        '
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf.BackColor = System.Drawing.Color.White
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf, "TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf")
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf.Name = "TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf, CType(resources.GetObject("TxtEinkuenfteLandwirtschaftWerbungskosten_Stpf.ShowHelp"),Boolean))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        Me.HelpProvider1.SetShowHelp(Me.Label78, CType(resources.GetObject("Label78.ShowHelp"),Boolean))
        '
        'TxtKirchensteuerSumme
        '
        Me.TxtKirchensteuerSumme.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKirchensteuerSumme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKirchensteuerSumme, "TxtKirchensteuerSumme")
        Me.TxtKirchensteuerSumme.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKirchensteuerSumme.Name = "TxtKirchensteuerSumme"
        Me.HelpProvider1.SetShowHelp(Me.TxtKirchensteuerSumme, CType(resources.GetObject("TxtKirchensteuerSumme.ShowHelp"),Boolean))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        Me.HelpProvider1.SetShowHelp(Me.Label77, CType(resources.GetObject("Label77.ShowHelp"),Boolean))
        '
        'TxtKirchensteuerKapitalertraegeBetrag
        '
        Me.TxtKirchensteuerKapitalertraegeBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKirchensteuerKapitalertraegeBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKirchensteuerKapitalertraegeBetrag, "TxtKirchensteuerKapitalertraegeBetrag")
        Me.TxtKirchensteuerKapitalertraegeBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKirchensteuerKapitalertraegeBetrag.Name = "TxtKirchensteuerKapitalertraegeBetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtKirchensteuerKapitalertraegeBetrag, CType(resources.GetObject("TxtKirchensteuerKapitalertraegeBetrag.ShowHelp"),Boolean))
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        Me.HelpProvider1.SetShowHelp(Me.Label76, CType(resources.GetObject("Label76.ShowHelp"),Boolean))
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        Me.HelpProvider1.SetShowHelp(Me.Label75, CType(resources.GetObject("Label75.ShowHelp"),Boolean))
        '
        'TxtKirchensteuerMonate
        '
        Me.TxtKirchensteuerMonate.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKirchensteuerMonate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKirchensteuerMonate, "TxtKirchensteuerMonate")
        Me.TxtKirchensteuerMonate.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKirchensteuerMonate.Name = "TxtKirchensteuerMonate"
        Me.HelpProvider1.SetShowHelp(Me.TxtKirchensteuerMonate, CType(resources.GetObject("TxtKirchensteuerMonate.ShowHelp"),Boolean))
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        Me.HelpProvider1.SetShowHelp(Me.Label74, CType(resources.GetObject("Label74.ShowHelp"),Boolean))
        '
        'TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer
        '
        Me.TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer, "TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer")
        Me.TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer.Name = "TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer, CType(resources.GetObject("TxtKirchensteuerBemessungsgrundlageKapitalertragssteuer.ShowHelp"),Boolean))
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        Me.HelpProvider1.SetShowHelp(Me.Label69, CType(resources.GetObject("Label69.ShowHelp"),Boolean))
        '
        'TxtKirchensteuerBetrag
        '
        Me.TxtKirchensteuerBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKirchensteuerBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKirchensteuerBetrag, "TxtKirchensteuerBetrag")
        Me.TxtKirchensteuerBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKirchensteuerBetrag.Name = "TxtKirchensteuerBetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtKirchensteuerBetrag, CType(resources.GetObject("TxtKirchensteuerBetrag.ShowHelp"),Boolean))
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"),Boolean))
        '
        'TxtKirchensteuerEntfallendeEinkommenssteuer
        '
        Me.TxtKirchensteuerEntfallendeEinkommenssteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKirchensteuerEntfallendeEinkommenssteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKirchensteuerEntfallendeEinkommenssteuer, "TxtKirchensteuerEntfallendeEinkommenssteuer")
        Me.TxtKirchensteuerEntfallendeEinkommenssteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKirchensteuerEntfallendeEinkommenssteuer.Name = "TxtKirchensteuerEntfallendeEinkommenssteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtKirchensteuerEntfallendeEinkommenssteuer, CType(resources.GetObject("TxtKirchensteuerEntfallendeEinkommenssteuer.ShowHelp"),Boolean))
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        Me.HelpProvider1.SetShowHelp(Me.Label71, CType(resources.GetObject("Label71.ShowHelp"),Boolean))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"),Boolean))
        '
        'TxtKirchensteuerZuVersteuendesEinkommen
        '
        Me.TxtKirchensteuerZuVersteuendesEinkommen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKirchensteuerZuVersteuendesEinkommen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKirchensteuerZuVersteuendesEinkommen, "TxtKirchensteuerZuVersteuendesEinkommen")
        Me.TxtKirchensteuerZuVersteuendesEinkommen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKirchensteuerZuVersteuendesEinkommen.Name = "TxtKirchensteuerZuVersteuendesEinkommen"
        Me.HelpProvider1.SetShowHelp(Me.TxtKirchensteuerZuVersteuendesEinkommen, CType(resources.GetObject("TxtKirchensteuerZuVersteuendesEinkommen.ShowHelp"),Boolean))
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        Me.HelpProvider1.SetShowHelp(Me.Label73, CType(resources.GetObject("Label73.ShowHelp"),Boolean))
        '
        'TxtFestzusetzendeEinkommenssteuer
        '
        Me.TxtFestzusetzendeEinkommenssteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtFestzusetzendeEinkommenssteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtFestzusetzendeEinkommenssteuer, "TxtFestzusetzendeEinkommenssteuer")
        Me.TxtFestzusetzendeEinkommenssteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtFestzusetzendeEinkommenssteuer.Name = "TxtFestzusetzendeEinkommenssteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtFestzusetzendeEinkommenssteuer, CType(resources.GetObject("TxtFestzusetzendeEinkommenssteuer.ShowHelp"),Boolean))
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        Me.HelpProvider1.SetShowHelp(Me.Label68, CType(resources.GetObject("Label68.ShowHelp"),Boolean))
        '
        'TxtFestzusetzenderSolidaritaetszuschlag
        '
        Me.TxtFestzusetzenderSolidaritaetszuschlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtFestzusetzenderSolidaritaetszuschlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtFestzusetzenderSolidaritaetszuschlag, "TxtFestzusetzenderSolidaritaetszuschlag")
        Me.TxtFestzusetzenderSolidaritaetszuschlag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtFestzusetzenderSolidaritaetszuschlag.Name = "TxtFestzusetzenderSolidaritaetszuschlag"
        Me.HelpProvider1.SetShowHelp(Me.TxtFestzusetzenderSolidaritaetszuschlag, CType(resources.GetObject("TxtFestzusetzenderSolidaritaetszuschlag.ShowHelp"),Boolean))
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"),Boolean))
        '
        'TxtSolidaritaetszuschlagAufKapitalertraege
        '
        Me.TxtSolidaritaetszuschlagAufKapitalertraege.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSolidaritaetszuschlagAufKapitalertraege.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSolidaritaetszuschlagAufKapitalertraege, "TxtSolidaritaetszuschlagAufKapitalertraege")
        Me.TxtSolidaritaetszuschlagAufKapitalertraege.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSolidaritaetszuschlagAufKapitalertraege.Name = "TxtSolidaritaetszuschlagAufKapitalertraege"
        Me.HelpProvider1.SetShowHelp(Me.TxtSolidaritaetszuschlagAufKapitalertraege, CType(resources.GetObject("TxtSolidaritaetszuschlagAufKapitalertraege.ShowHelp"),Boolean))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"),Boolean))
        '
        'TxtSolidaritaetszuschlagAufVersteuerndesEinkommen
        '
        Me.TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSolidaritaetszuschlagAufVersteuerndesEinkommen, "TxtSolidaritaetszuschlagAufVersteuerndesEinkommen")
        Me.TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.Name = "TxtSolidaritaetszuschlagAufVersteuerndesEinkommen"
        Me.HelpProvider1.SetShowHelp(Me.TxtSolidaritaetszuschlagAufVersteuerndesEinkommen, CType(resources.GetObject("TxtSolidaritaetszuschlagAufVersteuerndesEinkommen.ShowHelp"),Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"),Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"),Boolean))
        '
        'TxtSolidaritaetszuschlagBemessungsgrundlage
        '
        Me.TxtSolidaritaetszuschlagBemessungsgrundlage.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSolidaritaetszuschlagBemessungsgrundlage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSolidaritaetszuschlagBemessungsgrundlage, "TxtSolidaritaetszuschlagBemessungsgrundlage")
        Me.TxtSolidaritaetszuschlagBemessungsgrundlage.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSolidaritaetszuschlagBemessungsgrundlage.Name = "TxtSolidaritaetszuschlagBemessungsgrundlage"
        Me.HelpProvider1.SetShowHelp(Me.TxtSolidaritaetszuschlagBemessungsgrundlage, CType(resources.GetObject("TxtSolidaritaetszuschlagBemessungsgrundlage.ShowHelp"),Boolean))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"),Boolean))
        '
        'TxtAltersvorsorgeZuschlaege
        '
        Me.TxtAltersvorsorgeZuschlaege.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAltersvorsorgeZuschlaege.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAltersvorsorgeZuschlaege, "TxtAltersvorsorgeZuschlaege")
        Me.TxtAltersvorsorgeZuschlaege.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAltersvorsorgeZuschlaege.Name = "TxtAltersvorsorgeZuschlaege"
        Me.HelpProvider1.SetShowHelp(Me.TxtAltersvorsorgeZuschlaege, CType(resources.GetObject("TxtAltersvorsorgeZuschlaege.ShowHelp"),Boolean))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"),Boolean))
        '
        'TxtZuVersteuernKapitalertraege
        '
        Me.TxtZuVersteuernKapitalertraege.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtZuVersteuernKapitalertraege.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtZuVersteuernKapitalertraege, "TxtZuVersteuernKapitalertraege")
        Me.TxtZuVersteuernKapitalertraege.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZuVersteuernKapitalertraege.Name = "TxtZuVersteuernKapitalertraege"
        Me.HelpProvider1.SetShowHelp(Me.TxtZuVersteuernKapitalertraege, CType(resources.GetObject("TxtZuVersteuernKapitalertraege.ShowHelp"),Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"),Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"),Boolean))
        '
        'TxtSteuerVerbleiben
        '
        Me.TxtSteuerVerbleiben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSteuerVerbleiben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSteuerVerbleiben, "TxtSteuerVerbleiben")
        Me.TxtSteuerVerbleiben.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSteuerVerbleiben.Name = "TxtSteuerVerbleiben"
        Me.HelpProvider1.SetShowHelp(Me.TxtSteuerVerbleiben, CType(resources.GetObject("TxtSteuerVerbleiben.ShowHelp"),Boolean))
        '
        'TxtHandwerkerleistungen
        '
        Me.TxtHandwerkerleistungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtHandwerkerleistungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtHandwerkerleistungen, "TxtHandwerkerleistungen")
        Me.TxtHandwerkerleistungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtHandwerkerleistungen.Name = "TxtHandwerkerleistungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtHandwerkerleistungen, CType(resources.GetObject("TxtHandwerkerleistungen.ShowHelp"),Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"),Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"),Boolean))
        '
        'TxtKapitalertraegeEinkuenfte
        '
        Me.TxtKapitalertraegeEinkuenfte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKapitalertraegeEinkuenfte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKapitalertraegeEinkuenfte, "TxtKapitalertraegeEinkuenfte")
        Me.TxtKapitalertraegeEinkuenfte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKapitalertraegeEinkuenfte.Name = "TxtKapitalertraegeEinkuenfte"
        Me.HelpProvider1.SetShowHelp(Me.TxtKapitalertraegeEinkuenfte, CType(resources.GetObject("TxtKapitalertraegeEinkuenfte.ShowHelp"),Boolean))
        '
        'TxtKapitalertraegeSparerPauschbetrag
        '
        Me.TxtKapitalertraegeSparerPauschbetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKapitalertraegeSparerPauschbetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKapitalertraegeSparerPauschbetrag, "TxtKapitalertraegeSparerPauschbetrag")
        Me.TxtKapitalertraegeSparerPauschbetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKapitalertraegeSparerPauschbetrag.Name = "TxtKapitalertraegeSparerPauschbetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtKapitalertraegeSparerPauschbetrag, CType(resources.GetObject("TxtKapitalertraegeSparerPauschbetrag.ShowHelp"),Boolean))
        '
        'TxtKapitalertraegeZwischensumme
        '
        Me.TxtKapitalertraegeZwischensumme.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKapitalertraegeZwischensumme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKapitalertraegeZwischensumme, "TxtKapitalertraegeZwischensumme")
        Me.TxtKapitalertraegeZwischensumme.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKapitalertraegeZwischensumme.Name = "TxtKapitalertraegeZwischensumme"
        Me.HelpProvider1.SetShowHelp(Me.TxtKapitalertraegeZwischensumme, CType(resources.GetObject("TxtKapitalertraegeZwischensumme.ShowHelp"),Boolean))
        '
        'TxtGewinneVeraeusserungAktien
        '
        Me.TxtGewinneVeraeusserungAktien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtGewinneVeraeusserungAktien.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtGewinneVeraeusserungAktien, "TxtGewinneVeraeusserungAktien")
        Me.TxtGewinneVeraeusserungAktien.ForeColor = System.Drawing.Color.Yellow
        Me.TxtGewinneVeraeusserungAktien.Name = "TxtGewinneVeraeusserungAktien"
        Me.HelpProvider1.SetShowHelp(Me.TxtGewinneVeraeusserungAktien, CType(resources.GetObject("TxtGewinneVeraeusserungAktien.ShowHelp"),Boolean))
        '
        'TxtKapitalertraege
        '
        Me.TxtKapitalertraege.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKapitalertraege.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKapitalertraege, "TxtKapitalertraege")
        Me.TxtKapitalertraege.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKapitalertraege.Name = "TxtKapitalertraege"
        Me.HelpProvider1.SetShowHelp(Me.TxtKapitalertraege, CType(resources.GetObject("TxtKapitalertraege.ShowHelp"),Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"),Boolean))
        '
        'TxtVerbleibendeSteuerEinkommenssteuer
        '
        Me.TxtVerbleibendeSteuerEinkommenssteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtVerbleibendeSteuerEinkommenssteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtVerbleibendeSteuerEinkommenssteuer, "TxtVerbleibendeSteuerEinkommenssteuer")
        Me.TxtVerbleibendeSteuerEinkommenssteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerbleibendeSteuerEinkommenssteuer.Name = "TxtVerbleibendeSteuerEinkommenssteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerbleibendeSteuerEinkommenssteuer, CType(resources.GetObject("TxtVerbleibendeSteuerEinkommenssteuer.ShowHelp"),Boolean))
        '
        'TxtVerbleibendeSteuerKirchensteuer
        '
        Me.TxtVerbleibendeSteuerKirchensteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtVerbleibendeSteuerKirchensteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtVerbleibendeSteuerKirchensteuer, "TxtVerbleibendeSteuerKirchensteuer")
        Me.TxtVerbleibendeSteuerKirchensteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerbleibendeSteuerKirchensteuer.Name = "TxtVerbleibendeSteuerKirchensteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerbleibendeSteuerKirchensteuer, CType(resources.GetObject("TxtVerbleibendeSteuerKirchensteuer.ShowHelp"),Boolean))
        '
        'TxtVerbleibendeSteuerSolidaritaetszuschlag
        '
        Me.TxtVerbleibendeSteuerSolidaritaetszuschlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtVerbleibendeSteuerSolidaritaetszuschlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtVerbleibendeSteuerSolidaritaetszuschlag, "TxtVerbleibendeSteuerSolidaritaetszuschlag")
        Me.TxtVerbleibendeSteuerSolidaritaetszuschlag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerbleibendeSteuerSolidaritaetszuschlag.Name = "TxtVerbleibendeSteuerSolidaritaetszuschlag"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerbleibendeSteuerSolidaritaetszuschlag, CType(resources.GetObject("TxtVerbleibendeSteuerSolidaritaetszuschlag.ShowHelp"),Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"),Boolean))
        '
        'TxtBehindertenPauschbetrag
        '
        Me.TxtBehindertenPauschbetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtBehindertenPauschbetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBehindertenPauschbetrag, "TxtBehindertenPauschbetrag")
        Me.TxtBehindertenPauschbetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBehindertenPauschbetrag.Name = "TxtBehindertenPauschbetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtBehindertenPauschbetrag, CType(resources.GetObject("TxtBehindertenPauschbetrag.ShowHelp"),Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"),Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"),Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"),Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"),Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"),Boolean))
        '
        'TxtAbSteuerabzugLohnEinkommenssteuer
        '
        Me.TxtAbSteuerabzugLohnEinkommenssteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAbSteuerabzugLohnEinkommenssteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAbSteuerabzugLohnEinkommenssteuer, "TxtAbSteuerabzugLohnEinkommenssteuer")
        Me.TxtAbSteuerabzugLohnEinkommenssteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbSteuerabzugLohnEinkommenssteuer.Name = "TxtAbSteuerabzugLohnEinkommenssteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbSteuerabzugLohnEinkommenssteuer, CType(resources.GetObject("TxtAbSteuerabzugLohnEinkommenssteuer.ShowHelp"),Boolean))
        '
        'TxtFestgesetztEinkommenssteuer
        '
        Me.TxtFestgesetztEinkommenssteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtFestgesetztEinkommenssteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtFestgesetztEinkommenssteuer, "TxtFestgesetztEinkommenssteuer")
        Me.TxtFestgesetztEinkommenssteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtFestgesetztEinkommenssteuer.Name = "TxtFestgesetztEinkommenssteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtFestgesetztEinkommenssteuer, CType(resources.GetObject("TxtFestgesetztEinkommenssteuer.ShowHelp"),Boolean))
        '
        'TxtAbSteuerabzugLohnKirchensteuer
        '
        Me.TxtAbSteuerabzugLohnKirchensteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAbSteuerabzugLohnKirchensteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAbSteuerabzugLohnKirchensteuer, "TxtAbSteuerabzugLohnKirchensteuer")
        Me.TxtAbSteuerabzugLohnKirchensteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbSteuerabzugLohnKirchensteuer.Name = "TxtAbSteuerabzugLohnKirchensteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbSteuerabzugLohnKirchensteuer, CType(resources.GetObject("TxtAbSteuerabzugLohnKirchensteuer.ShowHelp"),Boolean))
        '
        'TxtAbSteuerabzugLohnSolidaritaetszuschlag
        '
        Me.TxtAbSteuerabzugLohnSolidaritaetszuschlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAbSteuerabzugLohnSolidaritaetszuschlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAbSteuerabzugLohnSolidaritaetszuschlag, "TxtAbSteuerabzugLohnSolidaritaetszuschlag")
        Me.TxtAbSteuerabzugLohnSolidaritaetszuschlag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbSteuerabzugLohnSolidaritaetszuschlag.Name = "TxtAbSteuerabzugLohnSolidaritaetszuschlag"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbSteuerabzugLohnSolidaritaetszuschlag, CType(resources.GetObject("TxtAbSteuerabzugLohnSolidaritaetszuschlag.ShowHelp"),Boolean))
        '
        'TxtFestgesetztKirchensteuer
        '
        Me.TxtFestgesetztKirchensteuer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtFestgesetztKirchensteuer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtFestgesetztKirchensteuer, "TxtFestgesetztKirchensteuer")
        Me.TxtFestgesetztKirchensteuer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtFestgesetztKirchensteuer.Name = "TxtFestgesetztKirchensteuer"
        Me.HelpProvider1.SetShowHelp(Me.TxtFestgesetztKirchensteuer, CType(resources.GetObject("TxtFestgesetztKirchensteuer.ShowHelp"),Boolean))
        '
        'TxtFestgesetztSolidaritaetszuschlag
        '
        Me.TxtFestgesetztSolidaritaetszuschlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtFestgesetztSolidaritaetszuschlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtFestgesetztSolidaritaetszuschlag, "TxtFestgesetztSolidaritaetszuschlag")
        Me.TxtFestgesetztSolidaritaetszuschlag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtFestgesetztSolidaritaetszuschlag.Name = "TxtFestgesetztSolidaritaetszuschlag"
        Me.HelpProvider1.SetShowHelp(Me.TxtFestgesetztSolidaritaetszuschlag, CType(resources.GetObject("TxtFestgesetztSolidaritaetszuschlag.ShowHelp"),Boolean))
        '
        'CboBerechnungsJahr
        '
        Me.CboBerechnungsJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.CboBerechnungsJahr, "CboBerechnungsJahr")
        Me.CboBerechnungsJahr.ForeColor = System.Drawing.Color.Yellow
        Me.CboBerechnungsJahr.FormattingEnabled = true
        Me.CboBerechnungsJahr.Name = "CboBerechnungsJahr"
        Me.HelpProvider1.SetShowHelp(Me.CboBerechnungsJahr, CType(resources.GetObject("CboBerechnungsJahr.ShowHelp"),Boolean))
        '
        'CboTabellenArt
        '
        Me.CboTabellenArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.CboTabellenArt, "CboTabellenArt")
        Me.CboTabellenArt.ForeColor = System.Drawing.Color.Yellow
        Me.CboTabellenArt.FormattingEnabled = true
        Me.CboTabellenArt.Name = "CboTabellenArt"
        Me.HelpProvider1.SetShowHelp(Me.CboTabellenArt, CType(resources.GetObject("CboTabellenArt.ShowHelp"),Boolean))
        '
        'TxtZuversteuern
        '
        Me.TxtZuversteuern.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtZuversteuern.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtZuversteuern, "TxtZuversteuern")
        Me.TxtZuversteuern.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZuversteuern.Name = "TxtZuversteuern"
        Me.HelpProvider1.SetShowHelp(Me.TxtZuversteuern, CType(resources.GetObject("TxtZuversteuern.ShowHelp"),Boolean))
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"),Boolean))
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"),Boolean))
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"),Boolean))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"),Boolean))
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        Me.HelpProvider1.SetShowHelp(Me.Label59, CType(resources.GetObject("Label59.ShowHelp"),Boolean))
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"),Boolean))
        '
        'TxtZuVersteuerndesEinkommen
        '
        Me.TxtZuVersteuerndesEinkommen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtZuVersteuerndesEinkommen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtZuVersteuerndesEinkommen, "TxtZuVersteuerndesEinkommen")
        Me.TxtZuVersteuerndesEinkommen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZuVersteuerndesEinkommen.Name = "TxtZuVersteuerndesEinkommen"
        Me.HelpProvider1.SetShowHelp(Me.TxtZuVersteuerndesEinkommen, CType(resources.GetObject("TxtZuVersteuerndesEinkommen.ShowHelp"),Boolean))
        '
        'TxtHaushaltsfreibetrag
        '
        Me.TxtHaushaltsfreibetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtHaushaltsfreibetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtHaushaltsfreibetrag, "TxtHaushaltsfreibetrag")
        Me.TxtHaushaltsfreibetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtHaushaltsfreibetrag.Name = "TxtHaushaltsfreibetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtHaushaltsfreibetrag, CType(resources.GetObject("TxtHaushaltsfreibetrag.ShowHelp"),Boolean))
        '
        'TxtBetreuungsfreibetrag
        '
        Me.TxtBetreuungsfreibetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtBetreuungsfreibetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBetreuungsfreibetrag, "TxtBetreuungsfreibetrag")
        Me.TxtBetreuungsfreibetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBetreuungsfreibetrag.Name = "TxtBetreuungsfreibetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtBetreuungsfreibetrag, CType(resources.GetObject("TxtBetreuungsfreibetrag.ShowHelp"),Boolean))
        '
        'TxtKinderfreibetrag
        '
        Me.TxtKinderfreibetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtKinderfreibetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtKinderfreibetrag, "TxtKinderfreibetrag")
        Me.TxtKinderfreibetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtKinderfreibetrag.Name = "TxtKinderfreibetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtKinderfreibetrag, CType(resources.GetObject("TxtKinderfreibetrag.ShowHelp"),Boolean))
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"),Boolean))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"),Boolean))
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"),Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"),Boolean))
        '
        'TxtEinkommen
        '
        Me.TxtEinkommen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkommen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkommen, "TxtEinkommen")
        Me.TxtEinkommen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkommen.Name = "TxtEinkommen"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkommen, CType(resources.GetObject("TxtEinkommen.ShowHelp"),Boolean))
        '
        'TxtFoerderungWohneigentum
        '
        Me.TxtFoerderungWohneigentum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtFoerderungWohneigentum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtFoerderungWohneigentum, "TxtFoerderungWohneigentum")
        Me.TxtFoerderungWohneigentum.ForeColor = System.Drawing.Color.Yellow
        Me.TxtFoerderungWohneigentum.Name = "TxtFoerderungWohneigentum"
        Me.HelpProvider1.SetShowHelp(Me.TxtFoerderungWohneigentum, CType(resources.GetObject("TxtFoerderungWohneigentum.ShowHelp"),Boolean))
        '
        'TxtAussergewoehnlicheBelastungen
        '
        Me.TxtAussergewoehnlicheBelastungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAussergewoehnlicheBelastungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAussergewoehnlicheBelastungen, "TxtAussergewoehnlicheBelastungen")
        Me.TxtAussergewoehnlicheBelastungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAussergewoehnlicheBelastungen.Name = "TxtAussergewoehnlicheBelastungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtAussergewoehnlicheBelastungen, CType(resources.GetObject("TxtAussergewoehnlicheBelastungen.ShowHelp"),Boolean))
        '
        'TxtSonderausgabenAndere
        '
        Me.TxtSonderausgabenAndere.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSonderausgabenAndere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonderausgabenAndere, "TxtSonderausgabenAndere")
        Me.TxtSonderausgabenAndere.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonderausgabenAndere.Name = "TxtSonderausgabenAndere"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonderausgabenAndere, CType(resources.GetObject("TxtSonderausgabenAndere.ShowHelp"),Boolean))
        '
        'TxtSonderausgabenVorsorgeaufwendungen
        '
        Me.TxtSonderausgabenVorsorgeaufwendungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSonderausgabenVorsorgeaufwendungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonderausgabenVorsorgeaufwendungen, "TxtSonderausgabenVorsorgeaufwendungen")
        Me.TxtSonderausgabenVorsorgeaufwendungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonderausgabenVorsorgeaufwendungen.Name = "TxtSonderausgabenVorsorgeaufwendungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonderausgabenVorsorgeaufwendungen, CType(resources.GetObject("TxtSonderausgabenVorsorgeaufwendungen.ShowHelp"),Boolean))
        '
        'TxtVerlustabzug
        '
        Me.TxtVerlustabzug.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtVerlustabzug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtVerlustabzug, "TxtVerlustabzug")
        Me.TxtVerlustabzug.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerlustabzug.Name = "TxtVerlustabzug"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerlustabzug, CType(resources.GetObject("TxtVerlustabzug.ShowHelp"),Boolean))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"),Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"),Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"),Boolean))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"),Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"),Boolean))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"),Boolean))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"),Boolean))
        '
        'TxtGesamtbetragEinkuenfte
        '
        Me.TxtGesamtbetragEinkuenfte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtGesamtbetragEinkuenfte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtGesamtbetragEinkuenfte, "TxtGesamtbetragEinkuenfte")
        Me.TxtGesamtbetragEinkuenfte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtGesamtbetragEinkuenfte.Name = "TxtGesamtbetragEinkuenfte"
        Me.HelpProvider1.SetShowHelp(Me.TxtGesamtbetragEinkuenfte, CType(resources.GetObject("TxtGesamtbetragEinkuenfte.ShowHelp"),Boolean))
        '
        'TxtAltersentlastungsbeitrag_Gatte
        '
        Me.TxtAltersentlastungsbeitrag_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAltersentlastungsbeitrag_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAltersentlastungsbeitrag_Gatte, "TxtAltersentlastungsbeitrag_Gatte")
        Me.TxtAltersentlastungsbeitrag_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAltersentlastungsbeitrag_Gatte.Name = "TxtAltersentlastungsbeitrag_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtAltersentlastungsbeitrag_Gatte, CType(resources.GetObject("TxtAltersentlastungsbeitrag_Gatte.ShowHelp"),Boolean))
        '
        'TxtAltersentlastungsbeitrag_Stpf
        '
        Me.TxtAltersentlastungsbeitrag_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtAltersentlastungsbeitrag_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAltersentlastungsbeitrag_Stpf, "TxtAltersentlastungsbeitrag_Stpf")
        Me.TxtAltersentlastungsbeitrag_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAltersentlastungsbeitrag_Stpf.Name = "TxtAltersentlastungsbeitrag_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtAltersentlastungsbeitrag_Stpf, CType(resources.GetObject("TxtAltersentlastungsbeitrag_Stpf.ShowHelp"),Boolean))
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"),Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"),Boolean))
        '
        'TxtSummeEinkuenfte
        '
        Me.TxtSummeEinkuenfte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSummeEinkuenfte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSummeEinkuenfte, "TxtSummeEinkuenfte")
        Me.TxtSummeEinkuenfte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSummeEinkuenfte.Name = "TxtSummeEinkuenfte"
        Me.HelpProvider1.SetShowHelp(Me.TxtSummeEinkuenfte, CType(resources.GetObject("TxtSummeEinkuenfte.ShowHelp"),Boolean))
        '
        'TxtZwischensumme_Gatte
        '
        Me.TxtZwischensumme_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtZwischensumme_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtZwischensumme_Gatte, "TxtZwischensumme_Gatte")
        Me.TxtZwischensumme_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZwischensumme_Gatte.Name = "TxtZwischensumme_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtZwischensumme_Gatte, CType(resources.GetObject("TxtZwischensumme_Gatte.ShowHelp"),Boolean))
        '
        'TxtZwischensumme_Stpf
        '
        Me.TxtZwischensumme_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtZwischensumme_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtZwischensumme_Stpf, "TxtZwischensumme_Stpf")
        Me.TxtZwischensumme_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZwischensumme_Stpf.Name = "TxtZwischensumme_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtZwischensumme_Stpf, CType(resources.GetObject("TxtZwischensumme_Stpf.ShowHelp"),Boolean))
        '
        'TxtVerlustausgleich_Stpf
        '
        Me.TxtVerlustausgleich_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtVerlustausgleich_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtVerlustausgleich_Stpf, "TxtVerlustausgleich_Stpf")
        Me.TxtVerlustausgleich_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerlustausgleich_Stpf.Name = "TxtVerlustausgleich_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerlustausgleich_Stpf, CType(resources.GetObject("TxtVerlustausgleich_Stpf.ShowHelp"),Boolean))
        '
        'TxtVerlustausgleich_Gatte
        '
        Me.TxtVerlustausgleich_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtVerlustausgleich_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtVerlustausgleich_Gatte, "TxtVerlustausgleich_Gatte")
        Me.TxtVerlustausgleich_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerlustausgleich_Gatte.Name = "TxtVerlustausgleich_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerlustausgleich_Gatte, CType(resources.GetObject("TxtVerlustausgleich_Gatte.ShowHelp"),Boolean))
        '
        'TxtSonstigeEinnahmenSpekulationsgewinne_Gatte
        '
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonstigeEinnahmenSpekulationsgewinne_Gatte, "TxtSonstigeEinnahmenSpekulationsgewinne_Gatte")
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.Name = "TxtSonstigeEinnahmenSpekulationsgewinne_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonstigeEinnahmenSpekulationsgewinne_Gatte, CType(resources.GetObject("TxtSonstigeEinnahmenSpekulationsgewinne_Gatte.ShowHelp"),Boolean))
        '
        'TxtSonstigeEinnahmenSpekulationsgewinne_Stpf
        '
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonstigeEinnahmenSpekulationsgewinne_Stpf, "TxtSonstigeEinnahmenSpekulationsgewinne_Stpf")
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.Name = "TxtSonstigeEinnahmenSpekulationsgewinne_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonstigeEinnahmenSpekulationsgewinne_Stpf, CType(resources.GetObject("TxtSonstigeEinnahmenSpekulationsgewinne_Stpf.ShowHelp"),Boolean))
        '
        'TxtSonstigeEinnahmenWerbungskosten_Stpf
        '
        Me.TxtSonstigeEinnahmenWerbungskosten_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSonstigeEinnahmenWerbungskosten_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonstigeEinnahmenWerbungskosten_Stpf, "TxtSonstigeEinnahmenWerbungskosten_Stpf")
        Me.TxtSonstigeEinnahmenWerbungskosten_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonstigeEinnahmenWerbungskosten_Stpf.Name = "TxtSonstigeEinnahmenWerbungskosten_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonstigeEinnahmenWerbungskosten_Stpf, CType(resources.GetObject("TxtSonstigeEinnahmenWerbungskosten_Stpf.ShowHelp"),Boolean))
        '
        'TxtSonstigeEinnahmenWerbungskosten_Gatte
        '
        Me.TxtSonstigeEinnahmenWerbungskosten_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSonstigeEinnahmenWerbungskosten_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonstigeEinnahmenWerbungskosten_Gatte, "TxtSonstigeEinnahmenWerbungskosten_Gatte")
        Me.TxtSonstigeEinnahmenWerbungskosten_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonstigeEinnahmenWerbungskosten_Gatte.Name = "TxtSonstigeEinnahmenWerbungskosten_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonstigeEinnahmenWerbungskosten_Gatte, CType(resources.GetObject("TxtSonstigeEinnahmenWerbungskosten_Gatte.ShowHelp"),Boolean))
        '
        'TxtSonstigeEinnahmenSumme_Gatte
        '
        Me.TxtSonstigeEinnahmenSumme_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSonstigeEinnahmenSumme_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonstigeEinnahmenSumme_Gatte, "TxtSonstigeEinnahmenSumme_Gatte")
        Me.TxtSonstigeEinnahmenSumme_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonstigeEinnahmenSumme_Gatte.Name = "TxtSonstigeEinnahmenSumme_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonstigeEinnahmenSumme_Gatte, CType(resources.GetObject("TxtSonstigeEinnahmenSumme_Gatte.ShowHelp"),Boolean))
        '
        'TxtSonstigeEinnahmenSumme_Stpf
        '
        Me.TxtSonstigeEinnahmenSumme_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtSonstigeEinnahmenSumme_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSonstigeEinnahmenSumme_Stpf, "TxtSonstigeEinnahmenSumme_Stpf")
        Me.TxtSonstigeEinnahmenSumme_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtSonstigeEinnahmenSumme_Stpf.Name = "TxtSonstigeEinnahmenSumme_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtSonstigeEinnahmenSumme_Stpf, CType(resources.GetObject("TxtSonstigeEinnahmenSumme_Stpf.ShowHelp"),Boolean))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"),Boolean))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"),Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"),Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"),Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"),Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteVermietungVerpachtungSumme_Gatte
        '
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteVermietungVerpachtungSumme_Gatte, "TxtEinkuenfteVermietungVerpachtungSumme_Gatte")
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Gatte.Name = "TxtEinkuenfteVermietungVerpachtungSumme_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteVermietungVerpachtungSumme_Gatte, CType(resources.GetObject("TxtEinkuenfteVermietungVerpachtungSumme_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteVermietungVerpachtungSumme_Stpf
        '
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteVermietungVerpachtungSumme_Stpf, "TxtEinkuenfteVermietungVerpachtungSumme_Stpf")
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteVermietungVerpachtungSumme_Stpf.Name = "TxtEinkuenfteVermietungVerpachtungSumme_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteVermietungVerpachtungSumme_Stpf, CType(resources.GetObject("TxtEinkuenfteVermietungVerpachtungSumme_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte
        '
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte, "TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte")
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.Name = "TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte, CType(resources.GetObject("TxtEinnahmenKapitalvermoegenSparerfreibetrag_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf
        '
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf, "TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf")
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.Name = "TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf, CType(resources.GetObject("TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte, "TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf, "TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitVersorgungsfreibetrag_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte, "TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf, "TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitWerbungskosten_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinnahmenKapitalvermoegenSumme_Gatte
        '
        Me.TxtEinnahmenKapitalvermoegenSumme_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinnahmenKapitalvermoegenSumme_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinnahmenKapitalvermoegenSumme_Gatte, "TxtEinnahmenKapitalvermoegenSumme_Gatte")
        Me.TxtEinnahmenKapitalvermoegenSumme_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenKapitalvermoegenSumme_Gatte.Name = "TxtEinnahmenKapitalvermoegenSumme_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenKapitalvermoegenSumme_Gatte, CType(resources.GetObject("TxtEinnahmenKapitalvermoegenSumme_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinnahmenKapitalvermoegenSumme_Stpf
        '
        Me.TxtEinnahmenKapitalvermoegenSumme_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinnahmenKapitalvermoegenSumme_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinnahmenKapitalvermoegenSumme_Stpf, "TxtEinnahmenKapitalvermoegenSumme_Stpf")
        Me.TxtEinnahmenKapitalvermoegenSumme_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenKapitalvermoegenSumme_Stpf.Name = "TxtEinnahmenKapitalvermoegenSumme_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenKapitalvermoegenSumme_Stpf, CType(resources.GetObject("TxtEinnahmenKapitalvermoegenSumme_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte
        '
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte, "TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte")
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.Name = "TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte, CType(resources.GetObject("TxtEinnahmenKapitalvermoegenWerbungskosten_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf
        '
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf, "TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf")
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.Name = "TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf, CType(resources.GetObject("TxtEinnahmenKapitalvermoegenWerbungskosten_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte, "TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf
        '
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf, "TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf")
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf.Name = "TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf, CType(resources.GetObject("TxtEinkuenfteNichtSelbstaendigeArbeitSumme_Stpf.ShowHelp"),Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"),Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"),Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"),Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"),Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"),Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"),Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte
        '
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte, "TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte")
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte.Name = "TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte, CType(resources.GetObject("TxtEinkuenfteSelbstaendigeArbeitSumme_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf
        '
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf, "TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf")
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf.Name = "TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf, CType(resources.GetObject("TxtEinkuenfteSelbstaendigeArbeitSumme_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteGewerbebetriebSumme_Gatte
        '
        Me.TxtEinkuenfteGewerbebetriebSumme_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteGewerbebetriebSumme_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteGewerbebetriebSumme_Gatte, "TxtEinkuenfteGewerbebetriebSumme_Gatte")
        Me.TxtEinkuenfteGewerbebetriebSumme_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteGewerbebetriebSumme_Gatte.Name = "TxtEinkuenfteGewerbebetriebSumme_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteGewerbebetriebSumme_Gatte, CType(resources.GetObject("TxtEinkuenfteGewerbebetriebSumme_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteGewerbebetriebSumme_Stpf
        '
        Me.TxtEinkuenfteGewerbebetriebSumme_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteGewerbebetriebSumme_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteGewerbebetriebSumme_Stpf, "TxtEinkuenfteGewerbebetriebSumme_Stpf")
        Me.TxtEinkuenfteGewerbebetriebSumme_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteGewerbebetriebSumme_Stpf.Name = "TxtEinkuenfteGewerbebetriebSumme_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteGewerbebetriebSumme_Stpf, CType(resources.GetObject("TxtEinkuenfteGewerbebetriebSumme_Stpf.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteLandwirtschaftSumme_Gatte
        '
        Me.TxtEinkuenfteLandwirtschaftSumme_Gatte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteLandwirtschaftSumme_Gatte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteLandwirtschaftSumme_Gatte, "TxtEinkuenfteLandwirtschaftSumme_Gatte")
        Me.TxtEinkuenfteLandwirtschaftSumme_Gatte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteLandwirtschaftSumme_Gatte.Name = "TxtEinkuenfteLandwirtschaftSumme_Gatte"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteLandwirtschaftSumme_Gatte, CType(resources.GetObject("TxtEinkuenfteLandwirtschaftSumme_Gatte.ShowHelp"),Boolean))
        '
        'TxtEinkuenfteLandwirtschaftSumme_Stpf
        '
        Me.TxtEinkuenfteLandwirtschaftSumme_Stpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtEinkuenfteLandwirtschaftSumme_Stpf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtEinkuenfteLandwirtschaftSumme_Stpf, "TxtEinkuenfteLandwirtschaftSumme_Stpf")
        Me.TxtEinkuenfteLandwirtschaftSumme_Stpf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinkuenfteLandwirtschaftSumme_Stpf.Name = "TxtEinkuenfteLandwirtschaftSumme_Stpf"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinkuenfteLandwirtschaftSumme_Stpf, CType(resources.GetObject("TxtEinkuenfteLandwirtschaftSumme_Stpf.ShowHelp"),Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"),Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"),Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"),Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"),Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"),Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"),Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'LblTitel
        '
        resources.ApplyResources(Me.LblTitel, "LblTitel")
        Me.LblTitel.Name = "LblTitel"
        Me.HelpProvider1.SetShowHelp(Me.LblTitel, CType(resources.GetObject("LblTitel.ShowHelp"),Boolean))
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = false
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = false
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"),System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"),System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"),Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = false
        Me.Ribbon1.QuickAcessToolbar.Visible = false
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"),Boolean))
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel3)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel4)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnModul)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = CType(resources.GetObject("BtnModul.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RbNeu)
        Me.RibbonPanel2.Items.Add(Me.RbHinzufuegen)
        Me.RibbonPanel2.Items.Add(Me.RbAendern)
        Me.RibbonPanel2.Items.Add(Me.RbLoeschen)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'RbNeu
        '
        Me.RbNeu.Image = My.Resources.Resources.btnNeu48
        Me.RbNeu.SmallImage = CType(resources.GetObject("RbNeu.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.RbNeu, "RbNeu")
        '
        'RbHinzufuegen
        '
        Me.RbHinzufuegen.Image = My.Resources.Resources.btnHinzufuegen48
        Me.RbHinzufuegen.SmallImage = CType(resources.GetObject("RbHinzufuegen.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.RbHinzufuegen, "RbHinzufuegen")
        '
        'RbAendern
        '
        Me.RbAendern.Image = My.Resources.Resources.btnAendern48
        Me.RbAendern.SmallImage = CType(resources.GetObject("RbAendern.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.RbAendern, "RbAendern")
        '
        'RbLoeschen
        '
        Me.RbLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.RbLoeschen.SmallImage = CType(resources.GetObject("RbLoeschen.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.RbLoeschen, "RbLoeschen")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.ButtonMoreEnabled = false
        Me.RibbonPanel3.ButtonMoreVisible = false
        Me.RibbonPanel3.Items.Add(Me.RbEinleitung)
        Me.RibbonPanel3.Items.Add(Me.RbPersoenlicheDaten)
        Me.RibbonPanel3.Items.Add(Me.RbEinkuenfte)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        '
        'RbEinleitung
        '
        Me.RbEinleitung.Image = My.Resources.Resources.btnEinkommenssteuer48
        Me.RbEinleitung.SmallImage = CType(resources.GetObject("RbEinleitung.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.RbEinleitung, "RbEinleitung")
        '
        'RbPersoenlicheDaten
        '
        Me.RbPersoenlicheDaten.Image = My.Resources.Resources.btnStammdaten
        Me.RbPersoenlicheDaten.SmallImage = CType(resources.GetObject("RbPersoenlicheDaten.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.RbPersoenlicheDaten, "RbPersoenlicheDaten")
        '
        'RbEinkuenfte
        '
        Me.RbEinkuenfte.Image = My.Resources.Resources.btnTaschenrechner48
        Me.RbEinkuenfte.SmallImage = CType(resources.GetObject("RbEinkuenfte.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.RbEinkuenfte, "RbEinkuenfte")
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Items.Add(Me.RbRefresh)
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        '
        'RbRefresh
        '
        Me.RbRefresh.Image = My.Resources.Resources.btnRefresh481
        Me.RbRefresh.SmallImage = CType(resources.GetObject("RbRefresh.SmallImage"),System.Drawing.Image)
        resources.ApplyResources(Me.RbRefresh, "RbRefresh")
        '
        'TxtBezeichnung
        '
        Me.TxtBezeichnung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.TxtBezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBezeichnung, "TxtBezeichnung")
        Me.TxtBezeichnung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBezeichnung.Name = "TxtBezeichnung"
        Me.HelpProvider1.SetShowHelp(Me.TxtBezeichnung, CType(resources.GetObject("TxtBezeichnung.ShowHelp"),Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"),Boolean))
        '
        'cboWaehrungEB
        '
        Me.cboWaehrungEB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        resources.ApplyResources(Me.cboWaehrungEB, "cboWaehrungEB")
        Me.cboWaehrungEB.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungEB.FormattingEnabled = true
        Me.cboWaehrungEB.Name = "cboWaehrungEB"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungEB, CType(resources.GetObject("cboWaehrungEB.ShowHelp"),Boolean))
        '
        'LvSteuererklaerungen
        '
        resources.ApplyResources(Me.LvSteuererklaerungen, "LvSteuererklaerungen")
        Me.LvSteuererklaerungen.BackColor = System.Drawing.Color.Black
        Me.LvSteuererklaerungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvSteuererklaerungen.ForeColor = System.Drawing.Color.White
        Me.LvSteuererklaerungen.HideSelection = false
        Me.LvSteuererklaerungen.Name = "LvSteuererklaerungen"
        Me.HelpProvider1.SetShowHelp(Me.LvSteuererklaerungen, CType(resources.GetObject("LvSteuererklaerungen.ShowHelp"),Boolean))
        Me.LvSteuererklaerungen.UseCompatibleStateImageBehavior = false
        Me.LvSteuererklaerungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'UcDokumentHinzufuegen
        '
        Me.UcDokumentHinzufuegen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.UcDokumentHinzufuegen.DokumentenlID = CType(0,Long)
        resources.ApplyResources(Me.UcDokumentHinzufuegen, "UcDokumentHinzufuegen")
        Me.UcDokumentHinzufuegen.Name = "UcDokumentHinzufuegen"
        Me.UcDokumentHinzufuegen.Quelle = FIMAN.eQuelle.Einkommenssteuererklaerung
        Me.HelpProvider1.SetShowHelp(Me.UcDokumentHinzufuegen, CType(resources.GetObject("UcDokumentHinzufuegen.ShowHelp"),Boolean))
        '
        'EinkommensSteuer_Erklärung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31,Byte),Integer), CType(CType(36,Byte),Integer), CType(CType(42,Byte),Integer))
        Me.Controls.Add(Me.cboWaehrungEB)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtBezeichnung)
        Me.Controls.Add(Me.LblTitel)
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.LvSteuererklaerungen)
        Me.Controls.Add(Me.panStart)
        Me.Controls.Add(Me.panPersoenlicheDaten)
        Me.Controls.Add(Me.panEinkuenfte)
        Me.Name = "EinkommensSteuer_Erklärung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"),Boolean))
        Me.panStart.ResumeLayout(false)
        Me.panStart.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.panPersoenlicheDaten.ResumeLayout(false)
        Me.panPersoenlicheDaten.PerformLayout
        Me.panEinkuenfte.ResumeLayout(false)
        Me.panEinkuenfte.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
