Partial Class Immobilien_Verwaltung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Immobilien_Verwaltung))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.LbImmobilienobjekte = New System.Windows.Forms.ListBox()
        Me.PanZaehler = New System.Windows.Forms.Panel()
        Me.BtnRefreshZaehler = New System.Windows.Forms.Button()
        Me.CboZaehlerArtFilter = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.CboZaehlerArt = New System.Windows.Forms.ComboBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.DtpZaehlerDatumAblesung = New System.Windows.Forms.DateTimePicker()
        Me.TxtZaehlerAnmerkungen = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerStandNeu = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerNummer = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerStandAlt = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerEinheit = New System.Windows.Forms.TextBox()
        Me.TxtZaehlerBeschreibung = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.LvZaehler = New System.Windows.Forms.ListView()
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader35 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanAusgabe = New System.Windows.Forms.Panel()
        Me.cboWaehrungAusgaben = New System.Windows.Forms.ComboBox()
        Me.lblJahr_Ausgaben = New System.Windows.Forms.Label()
        Me.lblSummeAusgaben = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.BtnAdresseAusgabe = New System.Windows.Forms.Button()
        Me.DtpAusgabeDatumForderung = New System.Windows.Forms.DateTimePicker()
        Me.DtpAusgabeDatumZahlungsausgang = New System.Windows.Forms.DateTimePicker()
        Me.TxtAusgabeAdresse = New System.Windows.Forms.TextBox()
        Me.TxtAusgabeVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.TxtAusgabeAnmerkungen = New System.Windows.Forms.TextBox()
        Me.TxtAusgabeGezahlteVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.TxtAusgabeRueckstandVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LvAusgaben = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanStammdaten = New System.Windows.Forms.Panel()
        Me.VSTab1 = New System.Windows.Forms.TabControl()
        Me.TPObjekt = New System.Windows.Forms.TabPage()
        Me.BtnAdresseVerwalter = New System.Windows.Forms.Button()
        Me.BtnAdresseBewohner = New System.Windows.Forms.Button()
        Me.TxtStammdatenNutzflaeche = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenArtImmobilie = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenAdresseObjekt = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenBewohner = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenNameImmobilie = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenVerwalter = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenWohnflaeche = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenGrundflaeche = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenAnzahlRaeume = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TPWerte = New System.Windows.Forms.TabPage()
        Me.cboWaehrungStammdaten = New System.Windows.Forms.ComboBox()
        Me.TxtStammdatenNebenkostenZuletzt = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenBrandversicherungSumme = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKaution = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenMieteinnameLetzte = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenEinheitswert = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenGesamtwertGeschaetzt = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKaufsumme = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenProvision = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKaufsummeGesamt = New System.Windows.Forms.TextBox()
        Me.DtpStammdatenMietanpassungLetzte = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TPAusstattung = New System.Windows.Forms.TabPage()
        Me.TxtStammdatenSpeicheranzahl = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenSpeicherflaecheM2 = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKellerflaecheM2 = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKuechenflaecheM2 = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKelleranzahl = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKuechenanzahl = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenHeizungstyp = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKuechenausstattung = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenKuechenbauart = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenBadausstattung = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenBadanzahl = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenBadflaecheM2 = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenBalkonflaeche = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenBalkonanzahl = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TPBau = New System.Windows.Forms.TabPage()
        Me.SSCommand3 = New System.Windows.Forms.Button()
        Me.SSCommand4 = New System.Windows.Forms.Button()
        Me.DtpStammdatenDatumErstbezug = New System.Windows.Forms.DateTimePicker()
        Me.DtpStammdatenKaufdatum = New System.Windows.Forms.DateTimePicker()
        Me.DtpStammdatenDatumFertigstellung = New System.Windows.Forms.DateTimePicker()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtStammdatenBauzeitraum = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenMakler = New System.Windows.Forms.TextBox()
        Me.TxtStammdatenBautraeger = New System.Windows.Forms.TextBox()
        Me.TPEnergie = New System.Windows.Forms.TabPage()
        Me.DtpStammEnergieStandDatum = New System.Windows.Forms.DateTimePicker()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TxtStammEnergieErneuerbareEnergienVerwendung = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TxtStammEnergieErneuerbareEnergienArt = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TxtStammEnergieWesentlicheEnergietraeger = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.TxtStammEnergieRegistriernummer = New System.Windows.Forms.TextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TxtStammEnergieEnergieklasse = New System.Windows.Forms.TextBox()
        Me.TxtStammEnergiePrimaerenergieverbrauch = New System.Windows.Forms.TextBox()
        Me.TxtStammEnergieEndenergieverbrauch = New System.Windows.Forms.TextBox()
        Me.TPBemerkungen = New System.Windows.Forms.TabPage()
        Me.BtnStammdatenBemerkungSchrift = New System.Windows.Forms.Button()
        Me.BtnStammdatenBemerkungHintergrundWeiss = New System.Windows.Forms.Button()
        Me.BtnStammdatenBemerkungHintergrundGrau = New System.Windows.Forms.Button()
        Me.BtnStammdatenBemerkungHintergrundSchwarz = New System.Windows.Forms.Button()
        Me.BtnStammdatenBemerkungSchriftBlau = New System.Windows.Forms.Button()
        Me.BtnStammdatenBemerkungSchriftSchwarz = New System.Windows.Forms.Button()
        Me.BtnStammdatenBemerkungSchriftWeiss = New System.Windows.Forms.Button()
        Me.BtnStammdatenBemerkungSchriftGelb = New System.Windows.Forms.Button()
        Me.RtbStammdatenBemerkungen = New System.Windows.Forms.RichTextBox()
        Me.PanEinnahmen = New System.Windows.Forms.Panel()
        Me.cboWaehrungEinnahmen = New System.Windows.Forms.ComboBox()
        Me.lblJahr_Einnahmen = New System.Windows.Forms.Label()
        Me.lblSummeEinnahmen = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.LblDokumente = New System.Windows.Forms.Label()
        Me.LblSummeAnschaffungenText = New System.Windows.Forms.Label()
        Me.LblSummeAusgabenText = New System.Windows.Forms.Label()
        Me.LblSummeEinnahmenText = New System.Windows.Forms.Label()
        Me.DtpEinnahmenDatumZahlungseingang = New System.Windows.Forms.DateTimePicker()
        Me.DtpEinnahmenDatumForderung = New System.Windows.Forms.DateTimePicker()
        Me.BtnEinnahmenAdresse = New System.Windows.Forms.Button()
        Me.TxtEinnahmenAnmerkungen = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenMietrueckstand = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenMieteingang = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenMietforderung = New System.Windows.Forms.TextBox()
        Me.TxtEinnahmenMieter = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LvEinnahmen = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanAnschaffung = New System.Windows.Forms.Panel()
        Me.cboWaehrungAnschaffung = New System.Windows.Forms.ComboBox()
        Me.lblJahr_Anschaffungen = New System.Windows.Forms.Label()
        Me.lblSummeAnschaffungen = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnArtikelAnschaffung = New System.Windows.Forms.Button()
        Me.TxtAnschaffungName = New System.Windows.Forms.TextBox()
        Me.TxtAnschaffungVerbindlichkeit = New System.Windows.Forms.TextBox()
        Me.TxtAnschaffungVerbindlichkeitGezahlt = New System.Windows.Forms.TextBox()
        Me.TxtAnschaffungRueckstand = New System.Windows.Forms.TextBox()
        Me.TxtAnschaffungAnmerkungen = New System.Windows.Forms.TextBox()
        Me.DtpAnschaffungDatumForderung = New System.Windows.Forms.DateTimePicker()
        Me.DtpAnschaffungDatumZahlungsausgang = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LvAnschaffungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CbJahr = New System.Windows.Forms.ComboBox()
        Me.PanUebersicht = New System.Windows.Forms.Panel()
        Me.lblGesamtUeberdeckung = New System.Windows.Forms.Label()
        Me.lblGesamtAusgaben = New System.Windows.Forms.Label()
        Me.lblGesamtEinnahmen = New System.Windows.Forms.Label()
        Me.LvGuV = New System.Windows.Forms.ListView()
        Me.colGuVJahr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colGuVEinnahmen = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colGuVAusgaben = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colGuVUeberschuss = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colGuVAnschaffung = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BtnRefreshJahr = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LvDrucken = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader36 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader37 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader38 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.DtpAbrechnungDatumVon = New System.Windows.Forms.DateTimePicker()
        Me.TxtAbrechnungAnmerkungen = New System.Windows.Forms.TextBox()
        Me.TxtAbrechnungVerbrauch = New System.Windows.Forms.TextBox()
        Me.TxtAbrechnungEinheit = New System.Windows.Forms.TextBox()
        Me.TxtAbrechnungLieferant = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.LvAbrechnungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label56 = New System.Windows.Forms.Label()
        Me.DtpAbrechnungDatumBis = New System.Windows.Forms.DateTimePicker()
        Me.TxtAbrechnungKosten = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtAbrechnungGesamtkosten = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.CbAbrechnungArt = New System.Windows.Forms.ComboBox()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CbAbrechnungArtFilter = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.BtnRefreshAbrechnungen = New System.Windows.Forms.Button()
        Me.BtnVerbrauchRechnerGesamtkosten = New System.Windows.Forms.Button()
        Me.BtnVerbrauchRechnerKostenEinheit = New System.Windows.Forms.Button()
        Me.ScDokument = New System.Windows.Forms.SplitContainer()
        Me.CboSkalierung = New System.Windows.Forms.ComboBox()
        Me.LbDokumente = New System.Windows.Forms.ListBox()
        Me.PanDokument = New System.Windows.Forms.Panel()
        Me.TabDokument = New System.Windows.Forms.TabControl()
        Me.PagDokumentNeu = New System.Windows.Forms.TabPage()
        Me.LblPfad = New System.Windows.Forms.Label()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.TxtBeschreibung = New System.Windows.Forms.TextBox()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtTitel = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.PagDokument = New System.Windows.Forms.TabPage()
        Me.LblBeschreibung = New System.Windows.Forms.Label()
        Me.LblTitelDokument = New System.Windows.Forms.Label()
        Me.LblDokumentArt = New System.Windows.Forms.Label()
        Me.WvBrowser = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.PicDokument = New System.Windows.Forms.PictureBox()
        Me.WBDokumentPDF = New System.Windows.Forms.WebBrowser()
        Me.PanDokumente = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.PanAbrechnungen = New System.Windows.Forms.Panel()
        Me.PanZaehlerGrafik = New System.Windows.Forms.Panel()
        Me.ChZaehler = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.PanZaehler.SuspendLayout()
        Me.PanAusgabe.SuspendLayout()
        Me.PanStammdaten.SuspendLayout()
        Me.VSTab1.SuspendLayout()
        Me.TPObjekt.SuspendLayout()
        Me.TPWerte.SuspendLayout()
        Me.TPAusstattung.SuspendLayout()
        Me.TPBau.SuspendLayout()
        Me.TPEnergie.SuspendLayout()
        Me.TPBemerkungen.SuspendLayout()
        Me.PanEinnahmen.SuspendLayout()
        Me.PanAnschaffung.SuspendLayout()
        Me.PanUebersicht.SuspendLayout()
        CType(Me.ScDokument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ScDokument.Panel1.SuspendLayout()
        Me.ScDokument.Panel2.SuspendLayout()
        Me.ScDokument.SuspendLayout()
        Me.PanDokument.SuspendLayout()
        Me.TabDokument.SuspendLayout()
        Me.PagDokumentNeu.SuspendLayout()
        Me.PagDokument.SuspendLayout()
        CType(Me.WvBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicDokument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanDokumente.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanAbrechnungen.SuspendLayout()
        Me.PanZaehlerGrafik.SuspendLayout()
        CType(Me.ChZaehler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LbImmobilienobjekte
        '
        resources.ApplyResources(Me.LbImmobilienobjekte, "LbImmobilienobjekte")
        Me.LbImmobilienobjekte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbImmobilienobjekte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbImmobilienobjekte.ForeColor = System.Drawing.Color.Yellow
        Me.LbImmobilienobjekte.FormattingEnabled = True
        Me.LbImmobilienobjekte.Name = "LbImmobilienobjekte"
        Me.HelpProvider1.SetShowHelp(Me.LbImmobilienobjekte, CType(resources.GetObject("LbImmobilienobjekte.ShowHelp"), Boolean))
        '
        'PanZaehler
        '
        Me.PanZaehler.Controls.Add(Me.PanZaehlerGrafik)
        Me.PanZaehler.Controls.Add(Me.BtnRefreshZaehler)
        Me.PanZaehler.Controls.Add(Me.CboZaehlerArtFilter)
        Me.PanZaehler.Controls.Add(Me.Label91)
        Me.PanZaehler.Controls.Add(Me.CboZaehlerArt)
        Me.PanZaehler.Controls.Add(Me.Label89)
        Me.PanZaehler.Controls.Add(Me.DtpZaehlerDatumAblesung)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerAnmerkungen)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerStandNeu)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerNummer)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerStandAlt)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerEinheit)
        Me.PanZaehler.Controls.Add(Me.TxtZaehlerBeschreibung)
        Me.PanZaehler.Controls.Add(Me.Label86)
        Me.PanZaehler.Controls.Add(Me.Label81)
        Me.PanZaehler.Controls.Add(Me.Label84)
        Me.PanZaehler.Controls.Add(Me.Label82)
        Me.PanZaehler.Controls.Add(Me.Label83)
        Me.PanZaehler.Controls.Add(Me.Label85)
        Me.PanZaehler.Controls.Add(Me.Label87)
        Me.PanZaehler.Controls.Add(Me.LvZaehler)
        resources.ApplyResources(Me.PanZaehler, "PanZaehler")
        Me.PanZaehler.Name = "PanZaehler"
        Me.HelpProvider1.SetShowHelp(Me.PanZaehler, CType(resources.GetObject("PanZaehler.ShowHelp"), Boolean))
        '
        'BtnRefreshZaehler
        '
        Me.BtnRefreshZaehler.BackColor = System.Drawing.Color.Transparent
        Me.BtnRefreshZaehler.ForeColor = System.Drawing.Color.White
        Me.BtnRefreshZaehler.Image = My.Resources.Resources._16refresh
        resources.ApplyResources(Me.BtnRefreshZaehler, "BtnRefreshZaehler")
        Me.BtnRefreshZaehler.Name = "BtnRefreshZaehler"
        Me.HelpProvider1.SetShowHelp(Me.BtnRefreshZaehler, CType(resources.GetObject("BtnRefreshZaehler.ShowHelp"), Boolean))
        Me.BtnRefreshZaehler.UseVisualStyleBackColor = False
        '
        'CboZaehlerArtFilter
        '
        Me.CboZaehlerArtFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboZaehlerArtFilter, "CboZaehlerArtFilter")
        Me.CboZaehlerArtFilter.ForeColor = System.Drawing.Color.Yellow
        Me.CboZaehlerArtFilter.FormattingEnabled = True
        Me.CboZaehlerArtFilter.Name = "CboZaehlerArtFilter"
        Me.HelpProvider1.SetShowHelp(Me.CboZaehlerArtFilter, CType(resources.GetObject("CboZaehlerArtFilter.ShowHelp"), Boolean))
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.ForeColor = System.Drawing.Color.White
        Me.Label91.Name = "Label91"
        Me.HelpProvider1.SetShowHelp(Me.Label91, CType(resources.GetObject("Label91.ShowHelp"), Boolean))
        '
        'CboZaehlerArt
        '
        resources.ApplyResources(Me.CboZaehlerArt, "CboZaehlerArt")
        Me.CboZaehlerArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboZaehlerArt.ForeColor = System.Drawing.Color.Yellow
        Me.CboZaehlerArt.FormattingEnabled = True
        Me.CboZaehlerArt.Name = "CboZaehlerArt"
        Me.HelpProvider1.SetShowHelp(Me.CboZaehlerArt, CType(resources.GetObject("CboZaehlerArt.ShowHelp"), Boolean))
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.ForeColor = System.Drawing.Color.White
        Me.Label89.Name = "Label89"
        Me.HelpProvider1.SetShowHelp(Me.Label89, CType(resources.GetObject("Label89.ShowHelp"), Boolean))
        '
        'DtpZaehlerDatumAblesung
        '
        resources.ApplyResources(Me.DtpZaehlerDatumAblesung, "DtpZaehlerDatumAblesung")
        Me.DtpZaehlerDatumAblesung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpZaehlerDatumAblesung.Name = "DtpZaehlerDatumAblesung"
        Me.HelpProvider1.SetShowHelp(Me.DtpZaehlerDatumAblesung, CType(resources.GetObject("DtpZaehlerDatumAblesung.ShowHelp"), Boolean))
        '
        'TxtZaehlerAnmerkungen
        '
        resources.ApplyResources(Me.TxtZaehlerAnmerkungen, "TxtZaehlerAnmerkungen")
        Me.TxtZaehlerAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerAnmerkungen.Name = "TxtZaehlerAnmerkungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtZaehlerAnmerkungen, CType(resources.GetObject("TxtZaehlerAnmerkungen.ShowHelp"), Boolean))
        '
        'TxtZaehlerStandNeu
        '
        resources.ApplyResources(Me.TxtZaehlerStandNeu, "TxtZaehlerStandNeu")
        Me.TxtZaehlerStandNeu.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerStandNeu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerStandNeu.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerStandNeu.Name = "TxtZaehlerStandNeu"
        Me.HelpProvider1.SetShowHelp(Me.TxtZaehlerStandNeu, CType(resources.GetObject("TxtZaehlerStandNeu.ShowHelp"), Boolean))
        '
        'TxtZaehlerNummer
        '
        resources.ApplyResources(Me.TxtZaehlerNummer, "TxtZaehlerNummer")
        Me.TxtZaehlerNummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerNummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerNummer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerNummer.Name = "TxtZaehlerNummer"
        Me.HelpProvider1.SetShowHelp(Me.TxtZaehlerNummer, CType(resources.GetObject("TxtZaehlerNummer.ShowHelp"), Boolean))
        '
        'TxtZaehlerStandAlt
        '
        resources.ApplyResources(Me.TxtZaehlerStandAlt, "TxtZaehlerStandAlt")
        Me.TxtZaehlerStandAlt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerStandAlt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerStandAlt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerStandAlt.Name = "TxtZaehlerStandAlt"
        Me.HelpProvider1.SetShowHelp(Me.TxtZaehlerStandAlt, CType(resources.GetObject("TxtZaehlerStandAlt.ShowHelp"), Boolean))
        '
        'TxtZaehlerEinheit
        '
        resources.ApplyResources(Me.TxtZaehlerEinheit, "TxtZaehlerEinheit")
        Me.TxtZaehlerEinheit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtZaehlerEinheit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerEinheit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtZaehlerEinheit.Name = "TxtZaehlerEinheit"
        Me.HelpProvider1.SetShowHelp(Me.TxtZaehlerEinheit, CType(resources.GetObject("TxtZaehlerEinheit.ShowHelp"), Boolean))
        '
        'TxtZaehlerBeschreibung
        '
        resources.ApplyResources(Me.TxtZaehlerBeschreibung, "TxtZaehlerBeschreibung")
        Me.TxtZaehlerBeschreibung.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtZaehlerBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtZaehlerBeschreibung.Name = "TxtZaehlerBeschreibung"
        Me.HelpProvider1.SetShowHelp(Me.TxtZaehlerBeschreibung, CType(resources.GetObject("TxtZaehlerBeschreibung.ShowHelp"), Boolean))
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.ForeColor = System.Drawing.Color.White
        Me.Label86.Name = "Label86"
        Me.HelpProvider1.SetShowHelp(Me.Label86, CType(resources.GetObject("Label86.ShowHelp"), Boolean))
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.Name = "Label81"
        Me.HelpProvider1.SetShowHelp(Me.Label81, CType(resources.GetObject("Label81.ShowHelp"), Boolean))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.ForeColor = System.Drawing.Color.White
        Me.Label84.Name = "Label84"
        Me.HelpProvider1.SetShowHelp(Me.Label84, CType(resources.GetObject("Label84.ShowHelp"), Boolean))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.ForeColor = System.Drawing.Color.White
        Me.Label82.Name = "Label82"
        Me.HelpProvider1.SetShowHelp(Me.Label82, CType(resources.GetObject("Label82.ShowHelp"), Boolean))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.Name = "Label83"
        Me.HelpProvider1.SetShowHelp(Me.Label83, CType(resources.GetObject("Label83.ShowHelp"), Boolean))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Name = "Label85"
        Me.HelpProvider1.SetShowHelp(Me.Label85, CType(resources.GetObject("Label85.ShowHelp"), Boolean))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.ForeColor = System.Drawing.Color.White
        Me.Label87.Name = "Label87"
        Me.HelpProvider1.SetShowHelp(Me.Label87, CType(resources.GetObject("Label87.ShowHelp"), Boolean))
        '
        'LvZaehler
        '
        resources.ApplyResources(Me.LvZaehler, "LvZaehler")
        Me.LvZaehler.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvZaehler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvZaehler.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader29, Me.ColumnHeader18, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader34, Me.ColumnHeader35})
        Me.LvZaehler.ForeColor = System.Drawing.Color.Yellow
        Me.LvZaehler.FullRowSelect = True
        Me.LvZaehler.HideSelection = False
        Me.LvZaehler.Name = "LvZaehler"
        Me.HelpProvider1.SetShowHelp(Me.LvZaehler, CType(resources.GetObject("LvZaehler.ShowHelp"), Boolean))
        Me.LvZaehler.UseCompatibleStateImageBehavior = False
        Me.LvZaehler.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader29
        '
        resources.ApplyResources(Me.ColumnHeader29, "ColumnHeader29")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'ColumnHeader30
        '
        resources.ApplyResources(Me.ColumnHeader30, "ColumnHeader30")
        '
        'ColumnHeader31
        '
        resources.ApplyResources(Me.ColumnHeader31, "ColumnHeader31")
        '
        'ColumnHeader32
        '
        resources.ApplyResources(Me.ColumnHeader32, "ColumnHeader32")
        '
        'ColumnHeader34
        '
        resources.ApplyResources(Me.ColumnHeader34, "ColumnHeader34")
        '
        'ColumnHeader35
        '
        resources.ApplyResources(Me.ColumnHeader35, "ColumnHeader35")
        '
        'PanAusgabe
        '
        Me.PanAusgabe.Controls.Add(Me.cboWaehrungAusgaben)
        Me.PanAusgabe.Controls.Add(Me.lblJahr_Ausgaben)
        Me.PanAusgabe.Controls.Add(Me.lblSummeAusgaben)
        Me.PanAusgabe.Controls.Add(Me.LblSummeAusgabenText)
        Me.PanAusgabe.Controls.Add(Me.Label60)
        Me.PanAusgabe.Controls.Add(Me.BtnAdresseAusgabe)
        Me.PanAusgabe.Controls.Add(Me.DtpAusgabeDatumForderung)
        Me.PanAusgabe.Controls.Add(Me.DtpAusgabeDatumZahlungsausgang)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeAdresse)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeVerbindlichkeit)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeAnmerkungen)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeGezahlteVerbindlichkeit)
        Me.PanAusgabe.Controls.Add(Me.TxtAusgabeRueckstandVerbindlichkeit)
        Me.PanAusgabe.Controls.Add(Me.Label23)
        Me.PanAusgabe.Controls.Add(Me.Label24)
        Me.PanAusgabe.Controls.Add(Me.Label25)
        Me.PanAusgabe.Controls.Add(Me.Label19)
        Me.PanAusgabe.Controls.Add(Me.Label21)
        Me.PanAusgabe.Controls.Add(Me.Label20)
        Me.PanAusgabe.Controls.Add(Me.Label18)
        Me.PanAusgabe.Controls.Add(Me.LvAusgaben)
        resources.ApplyResources(Me.PanAusgabe, "PanAusgabe")
        Me.PanAusgabe.Name = "PanAusgabe"
        Me.HelpProvider1.SetShowHelp(Me.PanAusgabe, CType(resources.GetObject("PanAusgabe.ShowHelp"), Boolean))
        '
        'cboWaehrungAusgaben
        '
        resources.ApplyResources(Me.cboWaehrungAusgaben, "cboWaehrungAusgaben")
        Me.cboWaehrungAusgaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWaehrungAusgaben.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungAusgaben.FormattingEnabled = True
        Me.cboWaehrungAusgaben.Name = "cboWaehrungAusgaben"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungAusgaben, CType(resources.GetObject("cboWaehrungAusgaben.ShowHelp"), Boolean))
        '
        'lblJahr_Ausgaben
        '
        resources.ApplyResources(Me.lblJahr_Ausgaben, "lblJahr_Ausgaben")
        Me.lblJahr_Ausgaben.ForeColor = System.Drawing.Color.White
        Me.lblJahr_Ausgaben.Name = "lblJahr_Ausgaben"
        '
        'LblSummeAusgabenText
        '
        resources.ApplyResources(Me.LblSummeAusgabenText, "LblSummeAusgabenText")
        Me.LblSummeAusgabenText.ForeColor = System.Drawing.Color.White
        Me.LblSummeAusgabenText.Name = "LblSummeAusgabenText"
        '
        'lblSummeAusgaben
        '
        resources.ApplyResources(Me.lblSummeAusgaben, "lblSummeAusgaben")
        Me.lblSummeAusgaben.ForeColor = System.Drawing.Color.White
        Me.lblSummeAusgaben.Name = "lblSummeAusgaben"
        Me.HelpProvider1.SetShowHelp(Me.lblSummeAusgaben, CType(resources.GetObject("lblSummeAusgaben.ShowHelp"), Boolean))
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"), Boolean))
        '
        'BtnAdresseAusgabe
        '
        resources.ApplyResources(Me.BtnAdresseAusgabe, "BtnAdresseAusgabe")
        Me.BtnAdresseAusgabe.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresseAusgabe.ForeColor = System.Drawing.Color.White
        Me.BtnAdresseAusgabe.Name = "BtnAdresseAusgabe"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresseAusgabe, CType(resources.GetObject("BtnAdresseAusgabe.ShowHelp"), Boolean))
        Me.BtnAdresseAusgabe.UseVisualStyleBackColor = False
        '
        'DtpAusgabeDatumForderung
        '
        resources.ApplyResources(Me.DtpAusgabeDatumForderung, "DtpAusgabeDatumForderung")
        Me.DtpAusgabeDatumForderung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAusgabeDatumForderung.Name = "DtpAusgabeDatumForderung"
        Me.HelpProvider1.SetShowHelp(Me.DtpAusgabeDatumForderung, CType(resources.GetObject("DtpAusgabeDatumForderung.ShowHelp"), Boolean))
        '
        'DtpAusgabeDatumZahlungsausgang
        '
        resources.ApplyResources(Me.DtpAusgabeDatumZahlungsausgang, "DtpAusgabeDatumZahlungsausgang")
        Me.DtpAusgabeDatumZahlungsausgang.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAusgabeDatumZahlungsausgang.Name = "DtpAusgabeDatumZahlungsausgang"
        Me.HelpProvider1.SetShowHelp(Me.DtpAusgabeDatumZahlungsausgang, CType(resources.GetObject("DtpAusgabeDatumZahlungsausgang.ShowHelp"), Boolean))
        '
        'TxtAusgabeAdresse
        '
        resources.ApplyResources(Me.TxtAusgabeAdresse, "TxtAusgabeAdresse")
        Me.TxtAusgabeAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAusgabeAdresse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeAdresse.Name = "TxtAusgabeAdresse"
        Me.HelpProvider1.SetShowHelp(Me.TxtAusgabeAdresse, CType(resources.GetObject("TxtAusgabeAdresse.ShowHelp"), Boolean))
        '
        'TxtAusgabeVerbindlichkeit
        '
        resources.ApplyResources(Me.TxtAusgabeVerbindlichkeit, "TxtAusgabeVerbindlichkeit")
        Me.TxtAusgabeVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAusgabeVerbindlichkeit.Name = "TxtAusgabeVerbindlichkeit"
        Me.HelpProvider1.SetShowHelp(Me.TxtAusgabeVerbindlichkeit, CType(resources.GetObject("TxtAusgabeVerbindlichkeit.ShowHelp"), Boolean))
        '
        'TxtAusgabeAnmerkungen
        '
        resources.ApplyResources(Me.TxtAusgabeAnmerkungen, "TxtAusgabeAnmerkungen")
        Me.TxtAusgabeAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAusgabeAnmerkungen.Name = "TxtAusgabeAnmerkungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtAusgabeAnmerkungen, CType(resources.GetObject("TxtAusgabeAnmerkungen.ShowHelp"), Boolean))
        '
        'TxtAusgabeGezahlteVerbindlichkeit
        '
        resources.ApplyResources(Me.TxtAusgabeGezahlteVerbindlichkeit, "TxtAusgabeGezahlteVerbindlichkeit")
        Me.TxtAusgabeGezahlteVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeGezahlteVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeGezahlteVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAusgabeGezahlteVerbindlichkeit.Name = "TxtAusgabeGezahlteVerbindlichkeit"
        Me.HelpProvider1.SetShowHelp(Me.TxtAusgabeGezahlteVerbindlichkeit, CType(resources.GetObject("TxtAusgabeGezahlteVerbindlichkeit.ShowHelp"), Boolean))
        '
        'TxtAusgabeRueckstandVerbindlichkeit
        '
        resources.ApplyResources(Me.TxtAusgabeRueckstandVerbindlichkeit, "TxtAusgabeRueckstandVerbindlichkeit")
        Me.TxtAusgabeRueckstandVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeRueckstandVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeRueckstandVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAusgabeRueckstandVerbindlichkeit.Name = "TxtAusgabeRueckstandVerbindlichkeit"
        Me.HelpProvider1.SetShowHelp(Me.TxtAusgabeRueckstandVerbindlichkeit, CType(resources.GetObject("TxtAusgabeRueckstandVerbindlichkeit.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'LvAusgaben
        '
        resources.ApplyResources(Me.LvAusgaben, "LvAusgaben")
        Me.LvAusgaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAusgaben.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader16, Me.ColumnHeader19})
        Me.LvAusgaben.ForeColor = System.Drawing.Color.Yellow
        Me.LvAusgaben.FullRowSelect = True
        Me.LvAusgaben.HideSelection = False
        Me.LvAusgaben.Name = "LvAusgaben"
        Me.HelpProvider1.SetShowHelp(Me.LvAusgaben, CType(resources.GetObject("LvAusgaben.ShowHelp"), Boolean))
        Me.LvAusgaben.UseCompatibleStateImageBehavior = False
        Me.LvAusgaben.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'ColumnHeader19
        '
        resources.ApplyResources(Me.ColumnHeader19, "ColumnHeader19")
        '
        'PanStammdaten
        '
        Me.PanStammdaten.Controls.Add(Me.VSTab1)
        resources.ApplyResources(Me.PanStammdaten, "PanStammdaten")
        Me.PanStammdaten.Name = "PanStammdaten"
        Me.HelpProvider1.SetShowHelp(Me.PanStammdaten, CType(resources.GetObject("PanStammdaten.ShowHelp"), Boolean))
        '
        'VSTab1
        '
        resources.ApplyResources(Me.VSTab1, "VSTab1")
        Me.VSTab1.Controls.Add(Me.TPObjekt)
        Me.VSTab1.Controls.Add(Me.TPWerte)
        Me.VSTab1.Controls.Add(Me.TPAusstattung)
        Me.VSTab1.Controls.Add(Me.TPBau)
        Me.VSTab1.Controls.Add(Me.TPEnergie)
        Me.VSTab1.Controls.Add(Me.TPBemerkungen)
        Me.VSTab1.Name = "VSTab1"
        Me.VSTab1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.VSTab1, CType(resources.GetObject("VSTab1.ShowHelp"), Boolean))
        '
        'TPObjekt
        '
        Me.TPObjekt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TPObjekt.Controls.Add(Me.BtnAdresseVerwalter)
        Me.TPObjekt.Controls.Add(Me.BtnAdresseBewohner)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenNutzflaeche)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenArtImmobilie)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenAdresseObjekt)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenBewohner)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenNameImmobilie)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenVerwalter)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenWohnflaeche)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenGrundflaeche)
        Me.TPObjekt.Controls.Add(Me.TxtStammdatenAnzahlRaeume)
        Me.TPObjekt.Controls.Add(Me.Label10)
        Me.TPObjekt.Controls.Add(Me.Label9)
        Me.TPObjekt.Controls.Add(Me.Label61)
        Me.TPObjekt.Controls.Add(Me.Label22)
        Me.TPObjekt.Controls.Add(Me.Label28)
        Me.TPObjekt.Controls.Add(Me.Label13)
        Me.TPObjekt.Controls.Add(Me.Label44)
        Me.TPObjekt.Controls.Add(Me.Label62)
        Me.TPObjekt.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.TPObjekt, "TPObjekt")
        Me.TPObjekt.Name = "TPObjekt"
        Me.HelpProvider1.SetShowHelp(Me.TPObjekt, CType(resources.GetObject("TPObjekt.ShowHelp"), Boolean))
        '
        'BtnAdresseVerwalter
        '
        Me.BtnAdresseVerwalter.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresseVerwalter.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnAdresseVerwalter, "BtnAdresseVerwalter")
        Me.BtnAdresseVerwalter.Name = "BtnAdresseVerwalter"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresseVerwalter, CType(resources.GetObject("BtnAdresseVerwalter.ShowHelp"), Boolean))
        Me.BtnAdresseVerwalter.UseVisualStyleBackColor = False
        '
        'BtnAdresseBewohner
        '
        Me.BtnAdresseBewohner.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdresseBewohner.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnAdresseBewohner, "BtnAdresseBewohner")
        Me.BtnAdresseBewohner.Name = "BtnAdresseBewohner"
        Me.HelpProvider1.SetShowHelp(Me.BtnAdresseBewohner, CType(resources.GetObject("BtnAdresseBewohner.ShowHelp"), Boolean))
        Me.BtnAdresseBewohner.UseVisualStyleBackColor = False
        '
        'TxtStammdatenNutzflaeche
        '
        Me.TxtStammdatenNutzflaeche.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenNutzflaeche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenNutzflaeche, "TxtStammdatenNutzflaeche")
        Me.TxtStammdatenNutzflaeche.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenNutzflaeche.Name = "TxtStammdatenNutzflaeche"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenNutzflaeche, CType(resources.GetObject("TxtStammdatenNutzflaeche.ShowHelp"), Boolean))
        '
        'TxtStammdatenArtImmobilie
        '
        Me.TxtStammdatenArtImmobilie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenArtImmobilie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenArtImmobilie, "TxtStammdatenArtImmobilie")
        Me.TxtStammdatenArtImmobilie.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenArtImmobilie.Name = "TxtStammdatenArtImmobilie"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenArtImmobilie, CType(resources.GetObject("TxtStammdatenArtImmobilie.ShowHelp"), Boolean))
        '
        'TxtStammdatenAdresseObjekt
        '
        Me.TxtStammdatenAdresseObjekt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenAdresseObjekt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenAdresseObjekt, "TxtStammdatenAdresseObjekt")
        Me.TxtStammdatenAdresseObjekt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenAdresseObjekt.Name = "TxtStammdatenAdresseObjekt"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenAdresseObjekt, CType(resources.GetObject("TxtStammdatenAdresseObjekt.ShowHelp"), Boolean))
        '
        'TxtStammdatenBewohner
        '
        Me.TxtStammdatenBewohner.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBewohner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBewohner, "TxtStammdatenBewohner")
        Me.TxtStammdatenBewohner.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBewohner.Name = "TxtStammdatenBewohner"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBewohner, CType(resources.GetObject("TxtStammdatenBewohner.ShowHelp"), Boolean))
        '
        'TxtStammdatenNameImmobilie
        '
        Me.TxtStammdatenNameImmobilie.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtStammdatenNameImmobilie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenNameImmobilie, "TxtStammdatenNameImmobilie")
        Me.TxtStammdatenNameImmobilie.Name = "TxtStammdatenNameImmobilie"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenNameImmobilie, CType(resources.GetObject("TxtStammdatenNameImmobilie.ShowHelp"), Boolean))
        '
        'TxtStammdatenVerwalter
        '
        Me.TxtStammdatenVerwalter.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenVerwalter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenVerwalter, "TxtStammdatenVerwalter")
        Me.TxtStammdatenVerwalter.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenVerwalter.Name = "TxtStammdatenVerwalter"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenVerwalter, CType(resources.GetObject("TxtStammdatenVerwalter.ShowHelp"), Boolean))
        '
        'TxtStammdatenWohnflaeche
        '
        Me.TxtStammdatenWohnflaeche.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenWohnflaeche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenWohnflaeche, "TxtStammdatenWohnflaeche")
        Me.TxtStammdatenWohnflaeche.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenWohnflaeche.Name = "TxtStammdatenWohnflaeche"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenWohnflaeche, CType(resources.GetObject("TxtStammdatenWohnflaeche.ShowHelp"), Boolean))
        '
        'TxtStammdatenGrundflaeche
        '
        Me.TxtStammdatenGrundflaeche.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenGrundflaeche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenGrundflaeche, "TxtStammdatenGrundflaeche")
        Me.TxtStammdatenGrundflaeche.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenGrundflaeche.Name = "TxtStammdatenGrundflaeche"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenGrundflaeche, CType(resources.GetObject("TxtStammdatenGrundflaeche.ShowHelp"), Boolean))
        '
        'TxtStammdatenAnzahlRaeume
        '
        Me.TxtStammdatenAnzahlRaeume.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenAnzahlRaeume.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenAnzahlRaeume, "TxtStammdatenAnzahlRaeume")
        Me.TxtStammdatenAnzahlRaeume.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenAnzahlRaeume.Name = "TxtStammdatenAnzahlRaeume"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenAnzahlRaeume, CType(resources.GetObject("TxtStammdatenAnzahlRaeume.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'TPWerte
        '
        Me.TPWerte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TPWerte.Controls.Add(Me.cboWaehrungStammdaten)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenNebenkostenZuletzt)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenBrandversicherungSumme)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenKaution)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenMieteinnameLetzte)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenEinheitswert)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenGesamtwertGeschaetzt)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenKaufsumme)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenProvision)
        Me.TPWerte.Controls.Add(Me.TxtStammdatenKaufsummeGesamt)
        Me.TPWerte.Controls.Add(Me.DtpStammdatenMietanpassungLetzte)
        Me.TPWerte.Controls.Add(Me.Label14)
        Me.TPWerte.Controls.Add(Me.Label76)
        Me.TPWerte.Controls.Add(Me.Label77)
        Me.TPWerte.Controls.Add(Me.Label17)
        Me.TPWerte.Controls.Add(Me.Label7)
        Me.TPWerte.Controls.Add(Me.Label6)
        Me.TPWerte.Controls.Add(Me.Label5)
        Me.TPWerte.Controls.Add(Me.Label4)
        Me.TPWerte.Controls.Add(Me.Label2)
        Me.TPWerte.Controls.Add(Me.Label78)
        resources.ApplyResources(Me.TPWerte, "TPWerte")
        Me.TPWerte.Name = "TPWerte"
        Me.HelpProvider1.SetShowHelp(Me.TPWerte, CType(resources.GetObject("TPWerte.ShowHelp"), Boolean))
        '
        'cboWaehrungStammdaten
        '
        Me.cboWaehrungStammdaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrungStammdaten, "cboWaehrungStammdaten")
        Me.cboWaehrungStammdaten.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungStammdaten.FormattingEnabled = True
        Me.cboWaehrungStammdaten.Name = "cboWaehrungStammdaten"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungStammdaten, CType(resources.GetObject("cboWaehrungStammdaten.ShowHelp"), Boolean))
        '
        'TxtStammdatenNebenkostenZuletzt
        '
        Me.TxtStammdatenNebenkostenZuletzt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenNebenkostenZuletzt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenNebenkostenZuletzt, "TxtStammdatenNebenkostenZuletzt")
        Me.TxtStammdatenNebenkostenZuletzt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenNebenkostenZuletzt.Name = "TxtStammdatenNebenkostenZuletzt"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenNebenkostenZuletzt, CType(resources.GetObject("TxtStammdatenNebenkostenZuletzt.ShowHelp"), Boolean))
        '
        'TxtStammdatenBrandversicherungSumme
        '
        Me.TxtStammdatenBrandversicherungSumme.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBrandversicherungSumme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBrandversicherungSumme, "TxtStammdatenBrandversicherungSumme")
        Me.TxtStammdatenBrandversicherungSumme.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBrandversicherungSumme.Name = "TxtStammdatenBrandversicherungSumme"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBrandversicherungSumme, CType(resources.GetObject("TxtStammdatenBrandversicherungSumme.ShowHelp"), Boolean))
        '
        'TxtStammdatenKaution
        '
        Me.TxtStammdatenKaution.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKaution.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKaution, "TxtStammdatenKaution")
        Me.TxtStammdatenKaution.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKaution.Name = "TxtStammdatenKaution"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKaution, CType(resources.GetObject("TxtStammdatenKaution.ShowHelp"), Boolean))
        '
        'TxtStammdatenMieteinnameLetzte
        '
        Me.TxtStammdatenMieteinnameLetzte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenMieteinnameLetzte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenMieteinnameLetzte, "TxtStammdatenMieteinnameLetzte")
        Me.TxtStammdatenMieteinnameLetzte.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenMieteinnameLetzte.Name = "TxtStammdatenMieteinnameLetzte"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenMieteinnameLetzte, CType(resources.GetObject("TxtStammdatenMieteinnameLetzte.ShowHelp"), Boolean))
        '
        'TxtStammdatenEinheitswert
        '
        Me.TxtStammdatenEinheitswert.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenEinheitswert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenEinheitswert, "TxtStammdatenEinheitswert")
        Me.TxtStammdatenEinheitswert.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenEinheitswert.Name = "TxtStammdatenEinheitswert"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenEinheitswert, CType(resources.GetObject("TxtStammdatenEinheitswert.ShowHelp"), Boolean))
        '
        'TxtStammdatenGesamtwertGeschaetzt
        '
        Me.TxtStammdatenGesamtwertGeschaetzt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenGesamtwertGeschaetzt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenGesamtwertGeschaetzt, "TxtStammdatenGesamtwertGeschaetzt")
        Me.TxtStammdatenGesamtwertGeschaetzt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenGesamtwertGeschaetzt.Name = "TxtStammdatenGesamtwertGeschaetzt"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenGesamtwertGeschaetzt, CType(resources.GetObject("TxtStammdatenGesamtwertGeschaetzt.ShowHelp"), Boolean))
        '
        'TxtStammdatenKaufsumme
        '
        Me.TxtStammdatenKaufsumme.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKaufsumme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKaufsumme, "TxtStammdatenKaufsumme")
        Me.TxtStammdatenKaufsumme.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKaufsumme.Name = "TxtStammdatenKaufsumme"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKaufsumme, CType(resources.GetObject("TxtStammdatenKaufsumme.ShowHelp"), Boolean))
        '
        'TxtStammdatenProvision
        '
        Me.TxtStammdatenProvision.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenProvision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenProvision, "TxtStammdatenProvision")
        Me.TxtStammdatenProvision.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenProvision.Name = "TxtStammdatenProvision"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenProvision, CType(resources.GetObject("TxtStammdatenProvision.ShowHelp"), Boolean))
        '
        'TxtStammdatenKaufsummeGesamt
        '
        Me.TxtStammdatenKaufsummeGesamt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKaufsummeGesamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKaufsummeGesamt, "TxtStammdatenKaufsummeGesamt")
        Me.TxtStammdatenKaufsummeGesamt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKaufsummeGesamt.Name = "TxtStammdatenKaufsummeGesamt"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKaufsummeGesamt, CType(resources.GetObject("TxtStammdatenKaufsummeGesamt.ShowHelp"), Boolean))
        '
        'DtpStammdatenMietanpassungLetzte
        '
        resources.ApplyResources(Me.DtpStammdatenMietanpassungLetzte, "DtpStammdatenMietanpassungLetzte")
        Me.DtpStammdatenMietanpassungLetzte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStammdatenMietanpassungLetzte.Name = "DtpStammdatenMietanpassungLetzte"
        Me.HelpProvider1.SetShowHelp(Me.DtpStammdatenMietanpassungLetzte, CType(resources.GetObject("DtpStammdatenMietanpassungLetzte.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.ForeColor = System.Drawing.Color.White
        Me.Label76.Name = "Label76"
        Me.HelpProvider1.SetShowHelp(Me.Label76, CType(resources.GetObject("Label76.ShowHelp"), Boolean))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.ForeColor = System.Drawing.Color.White
        Me.Label77.Name = "Label77"
        Me.HelpProvider1.SetShowHelp(Me.Label77, CType(resources.GetObject("Label77.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Name = "Label78"
        Me.HelpProvider1.SetShowHelp(Me.Label78, CType(resources.GetObject("Label78.ShowHelp"), Boolean))
        '
        'TPAusstattung
        '
        Me.TPAusstattung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenSpeicheranzahl)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenSpeicherflaecheM2)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenKellerflaecheM2)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenKuechenflaecheM2)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenKelleranzahl)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenKuechenanzahl)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenHeizungstyp)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenKuechenausstattung)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenKuechenbauart)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenBadausstattung)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenBadanzahl)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenBadflaecheM2)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenBalkonflaeche)
        Me.TPAusstattung.Controls.Add(Me.TxtStammdatenBalkonanzahl)
        Me.TPAusstattung.Controls.Add(Me.Label75)
        Me.TPAusstattung.Controls.Add(Me.Label72)
        Me.TPAusstattung.Controls.Add(Me.Label68)
        Me.TPAusstattung.Controls.Add(Me.Label66)
        Me.TPAusstattung.Controls.Add(Me.Label73)
        Me.TPAusstattung.Controls.Add(Me.Label74)
        Me.TPAusstattung.Controls.Add(Me.Label71)
        Me.TPAusstattung.Controls.Add(Me.Label70)
        Me.TPAusstattung.Controls.Add(Me.Label69)
        Me.TPAusstattung.Controls.Add(Me.Label67)
        Me.TPAusstattung.Controls.Add(Me.Label79)
        Me.TPAusstattung.Controls.Add(Me.Label65)
        Me.TPAusstattung.Controls.Add(Me.Label64)
        Me.TPAusstattung.Controls.Add(Me.Label63)
        resources.ApplyResources(Me.TPAusstattung, "TPAusstattung")
        Me.TPAusstattung.Name = "TPAusstattung"
        Me.HelpProvider1.SetShowHelp(Me.TPAusstattung, CType(resources.GetObject("TPAusstattung.ShowHelp"), Boolean))
        '
        'TxtStammdatenSpeicheranzahl
        '
        Me.TxtStammdatenSpeicheranzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenSpeicheranzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenSpeicheranzahl, "TxtStammdatenSpeicheranzahl")
        Me.TxtStammdatenSpeicheranzahl.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenSpeicheranzahl.Name = "TxtStammdatenSpeicheranzahl"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenSpeicheranzahl, CType(resources.GetObject("TxtStammdatenSpeicheranzahl.ShowHelp"), Boolean))
        '
        'TxtStammdatenSpeicherflaecheM2
        '
        Me.TxtStammdatenSpeicherflaecheM2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenSpeicherflaecheM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenSpeicherflaecheM2, "TxtStammdatenSpeicherflaecheM2")
        Me.TxtStammdatenSpeicherflaecheM2.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenSpeicherflaecheM2.Name = "TxtStammdatenSpeicherflaecheM2"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenSpeicherflaecheM2, CType(resources.GetObject("TxtStammdatenSpeicherflaecheM2.ShowHelp"), Boolean))
        '
        'TxtStammdatenKellerflaecheM2
        '
        Me.TxtStammdatenKellerflaecheM2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKellerflaecheM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKellerflaecheM2, "TxtStammdatenKellerflaecheM2")
        Me.TxtStammdatenKellerflaecheM2.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKellerflaecheM2.Name = "TxtStammdatenKellerflaecheM2"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKellerflaecheM2, CType(resources.GetObject("TxtStammdatenKellerflaecheM2.ShowHelp"), Boolean))
        '
        'TxtStammdatenKuechenflaecheM2
        '
        Me.TxtStammdatenKuechenflaecheM2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKuechenflaecheM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKuechenflaecheM2, "TxtStammdatenKuechenflaecheM2")
        Me.TxtStammdatenKuechenflaecheM2.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKuechenflaecheM2.Name = "TxtStammdatenKuechenflaecheM2"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKuechenflaecheM2, CType(resources.GetObject("TxtStammdatenKuechenflaecheM2.ShowHelp"), Boolean))
        '
        'TxtStammdatenKelleranzahl
        '
        Me.TxtStammdatenKelleranzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKelleranzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKelleranzahl, "TxtStammdatenKelleranzahl")
        Me.TxtStammdatenKelleranzahl.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKelleranzahl.Name = "TxtStammdatenKelleranzahl"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKelleranzahl, CType(resources.GetObject("TxtStammdatenKelleranzahl.ShowHelp"), Boolean))
        '
        'TxtStammdatenKuechenanzahl
        '
        Me.TxtStammdatenKuechenanzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKuechenanzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKuechenanzahl, "TxtStammdatenKuechenanzahl")
        Me.TxtStammdatenKuechenanzahl.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKuechenanzahl.Name = "TxtStammdatenKuechenanzahl"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKuechenanzahl, CType(resources.GetObject("TxtStammdatenKuechenanzahl.ShowHelp"), Boolean))
        '
        'TxtStammdatenHeizungstyp
        '
        Me.TxtStammdatenHeizungstyp.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenHeizungstyp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenHeizungstyp, "TxtStammdatenHeizungstyp")
        Me.TxtStammdatenHeizungstyp.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenHeizungstyp.Name = "TxtStammdatenHeizungstyp"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenHeizungstyp, CType(resources.GetObject("TxtStammdatenHeizungstyp.ShowHelp"), Boolean))
        '
        'TxtStammdatenKuechenausstattung
        '
        Me.TxtStammdatenKuechenausstattung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKuechenausstattung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKuechenausstattung, "TxtStammdatenKuechenausstattung")
        Me.TxtStammdatenKuechenausstattung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKuechenausstattung.Name = "TxtStammdatenKuechenausstattung"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKuechenausstattung, CType(resources.GetObject("TxtStammdatenKuechenausstattung.ShowHelp"), Boolean))
        '
        'TxtStammdatenKuechenbauart
        '
        Me.TxtStammdatenKuechenbauart.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenKuechenbauart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenKuechenbauart, "TxtStammdatenKuechenbauart")
        Me.TxtStammdatenKuechenbauart.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenKuechenbauart.Name = "TxtStammdatenKuechenbauart"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenKuechenbauart, CType(resources.GetObject("TxtStammdatenKuechenbauart.ShowHelp"), Boolean))
        '
        'TxtStammdatenBadausstattung
        '
        Me.TxtStammdatenBadausstattung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBadausstattung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBadausstattung, "TxtStammdatenBadausstattung")
        Me.TxtStammdatenBadausstattung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBadausstattung.Name = "TxtStammdatenBadausstattung"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBadausstattung, CType(resources.GetObject("TxtStammdatenBadausstattung.ShowHelp"), Boolean))
        '
        'TxtStammdatenBadanzahl
        '
        Me.TxtStammdatenBadanzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBadanzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBadanzahl, "TxtStammdatenBadanzahl")
        Me.TxtStammdatenBadanzahl.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBadanzahl.Name = "TxtStammdatenBadanzahl"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBadanzahl, CType(resources.GetObject("TxtStammdatenBadanzahl.ShowHelp"), Boolean))
        '
        'TxtStammdatenBadflaecheM2
        '
        Me.TxtStammdatenBadflaecheM2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBadflaecheM2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBadflaecheM2, "TxtStammdatenBadflaecheM2")
        Me.TxtStammdatenBadflaecheM2.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBadflaecheM2.Name = "TxtStammdatenBadflaecheM2"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBadflaecheM2, CType(resources.GetObject("TxtStammdatenBadflaecheM2.ShowHelp"), Boolean))
        '
        'TxtStammdatenBalkonflaeche
        '
        Me.TxtStammdatenBalkonflaeche.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBalkonflaeche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBalkonflaeche, "TxtStammdatenBalkonflaeche")
        Me.TxtStammdatenBalkonflaeche.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBalkonflaeche.Name = "TxtStammdatenBalkonflaeche"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBalkonflaeche, CType(resources.GetObject("TxtStammdatenBalkonflaeche.ShowHelp"), Boolean))
        '
        'TxtStammdatenBalkonanzahl
        '
        Me.TxtStammdatenBalkonanzahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBalkonanzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBalkonanzahl, "TxtStammdatenBalkonanzahl")
        Me.TxtStammdatenBalkonanzahl.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBalkonanzahl.Name = "TxtStammdatenBalkonanzahl"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBalkonanzahl, CType(resources.GetObject("TxtStammdatenBalkonanzahl.ShowHelp"), Boolean))
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.ForeColor = System.Drawing.Color.White
        Me.Label75.Name = "Label75"
        Me.HelpProvider1.SetShowHelp(Me.Label75, CType(resources.GetObject("Label75.ShowHelp"), Boolean))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"), Boolean))
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Name = "Label68"
        Me.HelpProvider1.SetShowHelp(Me.Label68, CType(resources.GetObject("Label68.ShowHelp"), Boolean))
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Name = "Label66"
        Me.HelpProvider1.SetShowHelp(Me.Label66, CType(resources.GetObject("Label66.ShowHelp"), Boolean))
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.ForeColor = System.Drawing.Color.White
        Me.Label73.Name = "Label73"
        Me.HelpProvider1.SetShowHelp(Me.Label73, CType(resources.GetObject("Label73.ShowHelp"), Boolean))
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Name = "Label74"
        Me.HelpProvider1.SetShowHelp(Me.Label74, CType(resources.GetObject("Label74.ShowHelp"), Boolean))
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.ForeColor = System.Drawing.Color.White
        Me.Label71.Name = "Label71"
        Me.HelpProvider1.SetShowHelp(Me.Label71, CType(resources.GetObject("Label71.ShowHelp"), Boolean))
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"), Boolean))
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.ForeColor = System.Drawing.Color.White
        Me.Label69.Name = "Label69"
        Me.HelpProvider1.SetShowHelp(Me.Label69, CType(resources.GetObject("Label69.ShowHelp"), Boolean))
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"), Boolean))
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Name = "Label79"
        Me.HelpProvider1.SetShowHelp(Me.Label79, CType(resources.GetObject("Label79.ShowHelp"), Boolean))
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Name = "Label65"
        Me.HelpProvider1.SetShowHelp(Me.Label65, CType(resources.GetObject("Label65.ShowHelp"), Boolean))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Name = "Label64"
        Me.HelpProvider1.SetShowHelp(Me.Label64, CType(resources.GetObject("Label64.ShowHelp"), Boolean))
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Name = "Label63"
        Me.HelpProvider1.SetShowHelp(Me.Label63, CType(resources.GetObject("Label63.ShowHelp"), Boolean))
        '
        'TPBau
        '
        Me.TPBau.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TPBau.Controls.Add(Me.SSCommand3)
        Me.TPBau.Controls.Add(Me.SSCommand4)
        Me.TPBau.Controls.Add(Me.DtpStammdatenDatumErstbezug)
        Me.TPBau.Controls.Add(Me.DtpStammdatenKaufdatum)
        Me.TPBau.Controls.Add(Me.DtpStammdatenDatumFertigstellung)
        Me.TPBau.Controls.Add(Me.Label80)
        Me.TPBau.Controls.Add(Me.Label15)
        Me.TPBau.Controls.Add(Me.Label42)
        Me.TPBau.Controls.Add(Me.Label11)
        Me.TPBau.Controls.Add(Me.Label27)
        Me.TPBau.Controls.Add(Me.Label1)
        Me.TPBau.Controls.Add(Me.TxtStammdatenBauzeitraum)
        Me.TPBau.Controls.Add(Me.TxtStammdatenMakler)
        Me.TPBau.Controls.Add(Me.TxtStammdatenBautraeger)
        resources.ApplyResources(Me.TPBau, "TPBau")
        Me.TPBau.Name = "TPBau"
        Me.HelpProvider1.SetShowHelp(Me.TPBau, CType(resources.GetObject("TPBau.ShowHelp"), Boolean))
        '
        'SSCommand3
        '
        Me.SSCommand3.BackColor = System.Drawing.Color.Transparent
        Me.SSCommand3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.SSCommand3, "SSCommand3")
        Me.SSCommand3.Name = "SSCommand3"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand3, CType(resources.GetObject("SSCommand3.ShowHelp"), Boolean))
        Me.SSCommand3.UseVisualStyleBackColor = False
        '
        'SSCommand4
        '
        Me.SSCommand4.BackColor = System.Drawing.Color.Transparent
        Me.SSCommand4.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.SSCommand4, "SSCommand4")
        Me.SSCommand4.Name = "SSCommand4"
        Me.HelpProvider1.SetShowHelp(Me.SSCommand4, CType(resources.GetObject("SSCommand4.ShowHelp"), Boolean))
        Me.SSCommand4.UseVisualStyleBackColor = False
        '
        'DtpStammdatenDatumErstbezug
        '
        resources.ApplyResources(Me.DtpStammdatenDatumErstbezug, "DtpStammdatenDatumErstbezug")
        Me.DtpStammdatenDatumErstbezug.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStammdatenDatumErstbezug.Name = "DtpStammdatenDatumErstbezug"
        Me.HelpProvider1.SetShowHelp(Me.DtpStammdatenDatumErstbezug, CType(resources.GetObject("DtpStammdatenDatumErstbezug.ShowHelp"), Boolean))
        '
        'DtpStammdatenKaufdatum
        '
        resources.ApplyResources(Me.DtpStammdatenKaufdatum, "DtpStammdatenKaufdatum")
        Me.DtpStammdatenKaufdatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStammdatenKaufdatum.Name = "DtpStammdatenKaufdatum"
        Me.HelpProvider1.SetShowHelp(Me.DtpStammdatenKaufdatum, CType(resources.GetObject("DtpStammdatenKaufdatum.ShowHelp"), Boolean))
        '
        'DtpStammdatenDatumFertigstellung
        '
        resources.ApplyResources(Me.DtpStammdatenDatumFertigstellung, "DtpStammdatenDatumFertigstellung")
        Me.DtpStammdatenDatumFertigstellung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStammdatenDatumFertigstellung.Name = "DtpStammdatenDatumFertigstellung"
        Me.HelpProvider1.SetShowHelp(Me.DtpStammdatenDatumFertigstellung, CType(resources.GetObject("DtpStammdatenDatumFertigstellung.ShowHelp"), Boolean))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.ForeColor = System.Drawing.Color.White
        Me.Label80.Name = "Label80"
        Me.HelpProvider1.SetShowHelp(Me.Label80, CType(resources.GetObject("Label80.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'TxtStammdatenBauzeitraum
        '
        Me.TxtStammdatenBauzeitraum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBauzeitraum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBauzeitraum, "TxtStammdatenBauzeitraum")
        Me.TxtStammdatenBauzeitraum.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBauzeitraum.Name = "TxtStammdatenBauzeitraum"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBauzeitraum, CType(resources.GetObject("TxtStammdatenBauzeitraum.ShowHelp"), Boolean))
        '
        'TxtStammdatenMakler
        '
        Me.TxtStammdatenMakler.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenMakler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenMakler, "TxtStammdatenMakler")
        Me.TxtStammdatenMakler.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenMakler.Name = "TxtStammdatenMakler"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenMakler, CType(resources.GetObject("TxtStammdatenMakler.ShowHelp"), Boolean))
        '
        'TxtStammdatenBautraeger
        '
        Me.TxtStammdatenBautraeger.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammdatenBautraeger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammdatenBautraeger, "TxtStammdatenBautraeger")
        Me.TxtStammdatenBautraeger.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammdatenBautraeger.Name = "TxtStammdatenBautraeger"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammdatenBautraeger, CType(resources.GetObject("TxtStammdatenBautraeger.ShowHelp"), Boolean))
        '
        'TPEnergie
        '
        resources.ApplyResources(Me.TPEnergie, "TPEnergie")
        Me.TPEnergie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TPEnergie.Controls.Add(Me.DtpStammEnergieStandDatum)
        Me.TPEnergie.Controls.Add(Me.Label96)
        Me.TPWerte.Controls.Add(Me.Label95)
        Me.TPEnergie.Controls.Add(Me.TxtStammEnergieErneuerbareEnergienVerwendung)
        Me.TPEnergie.Controls.Add(Me.Label94)
        Me.TPEnergie.Controls.Add(Me.TxtStammEnergieErneuerbareEnergienArt)
        Me.TPEnergie.Controls.Add(Me.Label93)
        Me.TPEnergie.Controls.Add(Me.TxtStammEnergieWesentlicheEnergietraeger)
        Me.TPEnergie.Controls.Add(Me.Label114)
        Me.TPEnergie.Controls.Add(Me.TxtStammEnergieRegistriernummer)
        Me.TPEnergie.Controls.Add(Me.Label113)
        Me.TPEnergie.Controls.Add(Me.Label90)
        Me.TPEnergie.Controls.Add(Me.Label112)
        Me.TPEnergie.Controls.Add(Me.Label59)
        Me.TPBemerkungen.Controls.Add(Me.Label111)
        Me.TPEnergie.Controls.Add(Me.TxtStammEnergieEnergieklasse)
        Me.TPEnergie.Controls.Add(Me.TxtStammEnergiePrimaerenergieverbrauch)
        Me.TPEnergie.Controls.Add(Me.TxtStammEnergieEndenergieverbrauch)
        Me.TPEnergie.Name = "TPEnergie"
        '
        'DtpStammEnergieStandDatum
        '
        resources.ApplyResources(Me.DtpStammEnergieStandDatum, "DtpStammEnergieStandDatum")
        Me.DtpStammEnergieStandDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStammEnergieStandDatum.Name = "DtpStammEnergieStandDatum"
        Me.HelpProvider1.SetShowHelp(Me.DtpStammEnergieStandDatum, CType(resources.GetObject("DtpStammEnergieStandDatum.ShowHelp"), Boolean))
        '
        'Label96
        '
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Name = "Label96"
        Me.HelpProvider1.SetShowHelp(Me.Label96, CType(resources.GetObject("Label96.ShowHelp"), Boolean))
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.ForeColor = System.Drawing.Color.White
        Me.Label95.Name = "Label95"
        Me.HelpProvider1.SetShowHelp(Me.Label95, CType(resources.GetObject("Label95.ShowHelp"), Boolean))
        '
        'TxtStammEnergieErneuerbareEnergienVerwendung
        '
        Me.TxtStammEnergieErneuerbareEnergienVerwendung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammEnergieErneuerbareEnergienVerwendung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammEnergieErneuerbareEnergienVerwendung, "TxtStammEnergieErneuerbareEnergienVerwendung")
        Me.TxtStammEnergieErneuerbareEnergienVerwendung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammEnergieErneuerbareEnergienVerwendung.Name = "TxtStammEnergieErneuerbareEnergienVerwendung"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammEnergieErneuerbareEnergienVerwendung, CType(resources.GetObject("TxtStammEnergieErneuerbareEnergienVerwendung.ShowHelp"), Boolean))
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.ForeColor = System.Drawing.Color.White
        Me.Label94.Name = "Label94"
        Me.HelpProvider1.SetShowHelp(Me.Label94, CType(resources.GetObject("Label94.ShowHelp"), Boolean))
        '
        'TxtStammEnergieErneuerbareEnergienArt
        '
        Me.TxtStammEnergieErneuerbareEnergienArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammEnergieErneuerbareEnergienArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammEnergieErneuerbareEnergienArt, "TxtStammEnergieErneuerbareEnergienArt")
        Me.TxtStammEnergieErneuerbareEnergienArt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammEnergieErneuerbareEnergienArt.Name = "TxtStammEnergieErneuerbareEnergienArt"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammEnergieErneuerbareEnergienArt, CType(resources.GetObject("TxtStammEnergieErneuerbareEnergienArt.ShowHelp"), Boolean))
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Name = "Label93"
        Me.HelpProvider1.SetShowHelp(Me.Label93, CType(resources.GetObject("Label93.ShowHelp"), Boolean))
        '
        'TxtStammEnergieWesentlicheEnergietraeger
        '
        Me.TxtStammEnergieWesentlicheEnergietraeger.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammEnergieWesentlicheEnergietraeger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammEnergieWesentlicheEnergietraeger, "TxtStammEnergieWesentlicheEnergietraeger")
        Me.TxtStammEnergieWesentlicheEnergietraeger.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammEnergieWesentlicheEnergietraeger.Name = "TxtStammEnergieWesentlicheEnergietraeger"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammEnergieWesentlicheEnergietraeger, CType(resources.GetObject("TxtStammEnergieWesentlicheEnergietraeger.ShowHelp"), Boolean))
        '
        'Label114
        '
        resources.ApplyResources(Me.Label114, "Label114")
        Me.Label114.ForeColor = System.Drawing.Color.White
        Me.Label114.Name = "Label114"
        Me.HelpProvider1.SetShowHelp(Me.Label114, CType(resources.GetObject("Label114.ShowHelp"), Boolean))
        '
        'TxtStammEnergieRegistriernummer
        '
        Me.TxtStammEnergieRegistriernummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammEnergieRegistriernummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammEnergieRegistriernummer, "TxtStammEnergieRegistriernummer")
        Me.TxtStammEnergieRegistriernummer.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammEnergieRegistriernummer.Name = "TxtStammEnergieRegistriernummer"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammEnergieRegistriernummer, CType(resources.GetObject("TxtStammEnergieRegistriernummer.ShowHelp"), Boolean))
        '
        'Label113
        '
        resources.ApplyResources(Me.Label113, "Label113")
        Me.Label113.ForeColor = System.Drawing.Color.White
        Me.Label113.Name = "Label113"
        Me.HelpProvider1.SetShowHelp(Me.Label113, CType(resources.GetObject("Label113.ShowHelp"), Boolean))
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.ForeColor = System.Drawing.Color.White
        Me.Label90.Name = "Label90"
        Me.HelpProvider1.SetShowHelp(Me.Label90, CType(resources.GetObject("Label90.ShowHelp"), Boolean))
        '
        'Label112
        '
        resources.ApplyResources(Me.Label112, "Label112")
        Me.Label112.ForeColor = System.Drawing.Color.White
        Me.Label112.Name = "Label112"
        Me.HelpProvider1.SetShowHelp(Me.Label112, CType(resources.GetObject("Label112.ShowHelp"), Boolean))
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Name = "Label59"
        Me.HelpProvider1.SetShowHelp(Me.Label59, CType(resources.GetObject("Label59.ShowHelp"), Boolean))
        '
        'Label111
        '
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.ForeColor = System.Drawing.Color.White
        Me.Label111.Name = "Label111"
        Me.HelpProvider1.SetShowHelp(Me.Label111, CType(resources.GetObject("Label111.ShowHelp"), Boolean))
        '
        'TxtStammEnergieEnergieklasse
        '
        Me.TxtStammEnergieEnergieklasse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammEnergieEnergieklasse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammEnergieEnergieklasse, "TxtStammEnergieEnergieklasse")
        Me.TxtStammEnergieEnergieklasse.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammEnergieEnergieklasse.Name = "TxtStammEnergieEnergieklasse"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammEnergieEnergieklasse, CType(resources.GetObject("TxtStammEnergieEnergieklasse.ShowHelp"), Boolean))
        '
        'TxtStammEnergiePrimaerenergieverbrauch
        '
        Me.TxtStammEnergiePrimaerenergieverbrauch.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammEnergiePrimaerenergieverbrauch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammEnergiePrimaerenergieverbrauch, "TxtStammEnergiePrimaerenergieverbrauch")
        Me.TxtStammEnergiePrimaerenergieverbrauch.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammEnergiePrimaerenergieverbrauch.Name = "TxtStammEnergiePrimaerenergieverbrauch"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammEnergiePrimaerenergieverbrauch, CType(resources.GetObject("TxtStammEnergiePrimaerenergieverbrauch.ShowHelp"), Boolean))
        '
        'TxtStammEnergieEndenergieverbrauch
        '
        Me.TxtStammEnergieEndenergieverbrauch.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammEnergieEndenergieverbrauch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtStammEnergieEndenergieverbrauch, "TxtStammEnergieEndenergieverbrauch")
        Me.TxtStammEnergieEndenergieverbrauch.ForeColor = System.Drawing.Color.Yellow
        Me.TxtStammEnergieEndenergieverbrauch.Name = "TxtStammEnergieEndenergieverbrauch"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammEnergieEndenergieverbrauch, CType(resources.GetObject("TxtStammEnergieEndenergieverbrauch.ShowHelp"), Boolean))
        '
        'TPBemerkungen
        '
        Me.TPBemerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TPBemerkungen.Controls.Add(Me.BtnStammdatenBemerkungSchrift)
        Me.TPBemerkungen.Controls.Add(Me.BtnStammdatenBemerkungHintergrundWeiss)
        Me.TPBemerkungen.Controls.Add(Me.BtnStammdatenBemerkungHintergrundGrau)
        Me.TPBemerkungen.Controls.Add(Me.BtnStammdatenBemerkungHintergrundSchwarz)
        Me.TPBemerkungen.Controls.Add(Me.BtnStammdatenBemerkungSchriftBlau)
        Me.TPBemerkungen.Controls.Add(Me.BtnStammdatenBemerkungSchriftSchwarz)
        Me.TPBemerkungen.Controls.Add(Me.BtnStammdatenBemerkungSchriftWeiss)
        Me.TPBemerkungen.Controls.Add(Me.BtnStammdatenBemerkungSchriftGelb)
        Me.TPBemerkungen.Controls.Add(Me.RtbStammdatenBemerkungen)
        resources.ApplyResources(Me.TPBemerkungen, "TPBemerkungen")
        Me.TPBemerkungen.Name = "TPBemerkungen"
        Me.HelpProvider1.SetShowHelp(Me.TPBemerkungen, CType(resources.GetObject("TPBemerkungen.ShowHelp"), Boolean))
        '
        'BtnStammdatenBemerkungSchrift
        '
        Me.BtnStammdatenBemerkungSchrift.BackColor = System.Drawing.Color.Transparent
        Me.BtnStammdatenBemerkungSchrift.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnStammdatenBemerkungSchrift, "BtnStammdatenBemerkungSchrift")
        Me.BtnStammdatenBemerkungSchrift.Name = "BtnStammdatenBemerkungSchrift"
        Me.HelpProvider1.SetShowHelp(Me.BtnStammdatenBemerkungSchrift, CType(resources.GetObject("BtnStammdatenBemerkungSchrift.ShowHelp"), Boolean))
        Me.BtnStammdatenBemerkungSchrift.UseVisualStyleBackColor = False
        '
        'BtnStammdatenBemerkungHintergrundWeiss
        '
        Me.BtnStammdatenBemerkungHintergrundWeiss.BackColor = System.Drawing.Color.Transparent
        Me.BtnStammdatenBemerkungHintergrundWeiss.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnStammdatenBemerkungHintergrundWeiss, "BtnStammdatenBemerkungHintergrundWeiss")
        Me.BtnStammdatenBemerkungHintergrundWeiss.Name = "BtnStammdatenBemerkungHintergrundWeiss"
        Me.HelpProvider1.SetShowHelp(Me.BtnStammdatenBemerkungHintergrundWeiss, CType(resources.GetObject("BtnStammdatenBemerkungHintergrundWeiss.ShowHelp"), Boolean))
        Me.BtnStammdatenBemerkungHintergrundWeiss.UseVisualStyleBackColor = False
        '
        'BtnStammdatenBemerkungHintergrundGrau
        '
        Me.BtnStammdatenBemerkungHintergrundGrau.BackColor = System.Drawing.Color.Transparent
        Me.BtnStammdatenBemerkungHintergrundGrau.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnStammdatenBemerkungHintergrundGrau, "BtnStammdatenBemerkungHintergrundGrau")
        Me.BtnStammdatenBemerkungHintergrundGrau.Name = "BtnStammdatenBemerkungHintergrundGrau"
        Me.HelpProvider1.SetShowHelp(Me.BtnStammdatenBemerkungHintergrundGrau, CType(resources.GetObject("BtnStammdatenBemerkungHintergrundGrau.ShowHelp"), Boolean))
        Me.BtnStammdatenBemerkungHintergrundGrau.UseVisualStyleBackColor = False
        '
        'BtnStammdatenBemerkungHintergrundSchwarz
        '
        Me.BtnStammdatenBemerkungHintergrundSchwarz.BackColor = System.Drawing.Color.Transparent
        Me.BtnStammdatenBemerkungHintergrundSchwarz.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnStammdatenBemerkungHintergrundSchwarz, "BtnStammdatenBemerkungHintergrundSchwarz")
        Me.BtnStammdatenBemerkungHintergrundSchwarz.Name = "BtnStammdatenBemerkungHintergrundSchwarz"
        Me.HelpProvider1.SetShowHelp(Me.BtnStammdatenBemerkungHintergrundSchwarz, CType(resources.GetObject("BtnStammdatenBemerkungHintergrundSchwarz.ShowHelp"), Boolean))
        Me.BtnStammdatenBemerkungHintergrundSchwarz.UseVisualStyleBackColor = False
        '
        'BtnStammdatenBemerkungSchriftBlau
        '
        Me.BtnStammdatenBemerkungSchriftBlau.BackColor = System.Drawing.Color.Transparent
        Me.BtnStammdatenBemerkungSchriftBlau.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnStammdatenBemerkungSchriftBlau, "BtnStammdatenBemerkungSchriftBlau")
        Me.BtnStammdatenBemerkungSchriftBlau.Name = "BtnStammdatenBemerkungSchriftBlau"
        Me.HelpProvider1.SetShowHelp(Me.BtnStammdatenBemerkungSchriftBlau, CType(resources.GetObject("BtnStammdatenBemerkungSchriftBlau.ShowHelp"), Boolean))
        Me.BtnStammdatenBemerkungSchriftBlau.UseVisualStyleBackColor = False
        '
        'BtnStammdatenBemerkungSchriftSchwarz
        '
        Me.BtnStammdatenBemerkungSchriftSchwarz.BackColor = System.Drawing.Color.Transparent
        Me.BtnStammdatenBemerkungSchriftSchwarz.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnStammdatenBemerkungSchriftSchwarz, "BtnStammdatenBemerkungSchriftSchwarz")
        Me.BtnStammdatenBemerkungSchriftSchwarz.Name = "BtnStammdatenBemerkungSchriftSchwarz"
        Me.HelpProvider1.SetShowHelp(Me.BtnStammdatenBemerkungSchriftSchwarz, CType(resources.GetObject("BtnStammdatenBemerkungSchriftSchwarz.ShowHelp"), Boolean))
        Me.BtnStammdatenBemerkungSchriftSchwarz.UseVisualStyleBackColor = False
        '
        'BtnStammdatenBemerkungSchriftWeiss
        '
        Me.BtnStammdatenBemerkungSchriftWeiss.BackColor = System.Drawing.Color.Transparent
        Me.BtnStammdatenBemerkungSchriftWeiss.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnStammdatenBemerkungSchriftWeiss, "BtnStammdatenBemerkungSchriftWeiss")
        Me.BtnStammdatenBemerkungSchriftWeiss.Name = "BtnStammdatenBemerkungSchriftWeiss"
        Me.HelpProvider1.SetShowHelp(Me.BtnStammdatenBemerkungSchriftWeiss, CType(resources.GetObject("BtnStammdatenBemerkungSchriftWeiss.ShowHelp"), Boolean))
        Me.BtnStammdatenBemerkungSchriftWeiss.UseVisualStyleBackColor = False
        '
        'BtnStammdatenBemerkungSchriftGelb
        '
        Me.BtnStammdatenBemerkungSchriftGelb.BackColor = System.Drawing.Color.Transparent
        Me.BtnStammdatenBemerkungSchriftGelb.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnStammdatenBemerkungSchriftGelb, "BtnStammdatenBemerkungSchriftGelb")
        Me.BtnStammdatenBemerkungSchriftGelb.Name = "BtnStammdatenBemerkungSchriftGelb"
        Me.HelpProvider1.SetShowHelp(Me.BtnStammdatenBemerkungSchriftGelb, CType(resources.GetObject("BtnStammdatenBemerkungSchriftGelb.ShowHelp"), Boolean))
        Me.BtnStammdatenBemerkungSchriftGelb.UseVisualStyleBackColor = False
        '
        'RtbStammdatenBemerkungen
        '
        Me.RtbStammdatenBemerkungen.AcceptsTab = True
        resources.ApplyResources(Me.RtbStammdatenBemerkungen, "RtbStammdatenBemerkungen")
        Me.RtbStammdatenBemerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RtbStammdatenBemerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RtbStammdatenBemerkungen.EnableAutoDragDrop = True
        Me.RtbStammdatenBemerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.RtbStammdatenBemerkungen.Name = "RtbStammdatenBemerkungen"
        Me.HelpProvider1.SetShowHelp(Me.RtbStammdatenBemerkungen, CType(resources.GetObject("RtbStammdatenBemerkungen.ShowHelp"), Boolean))
        '
        'PanEinnahmen
        '
        Me.PanEinnahmen.Controls.Add(Me.cboWaehrungEinnahmen)
        Me.PanEinnahmen.Controls.Add(Me.lblJahr_Einnahmen)
        Me.PanEinnahmen.Controls.Add(Me.lblSummeEinnahmen)
        Me.PanEinnahmen.Controls.Add(Me.LblSummeEinnahmenText)
        Me.PanEinnahmen.Controls.Add(Me.Label88)
        Me.PanEinnahmen.Controls.Add(Me.DtpEinnahmenDatumZahlungseingang)
        Me.PanEinnahmen.Controls.Add(Me.DtpEinnahmenDatumForderung)
        Me.PanEinnahmen.Controls.Add(Me.BtnEinnahmenAdresse)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenAnmerkungen)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenMietrueckstand)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenMieteingang)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenMietforderung)
        Me.PanEinnahmen.Controls.Add(Me.TxtEinnahmenMieter)
        Me.PanEinnahmen.Controls.Add(Me.Label35)
        Me.PanEinnahmen.Controls.Add(Me.Label34)
        Me.PanEinnahmen.Controls.Add(Me.Label33)
        Me.PanEinnahmen.Controls.Add(Me.Label32)
        Me.PanEinnahmen.Controls.Add(Me.Label29)
        Me.PanEinnahmen.Controls.Add(Me.Label31)
        Me.PanEinnahmen.Controls.Add(Me.Label30)
        Me.PanEinnahmen.Controls.Add(Me.LvEinnahmen)
        resources.ApplyResources(Me.PanEinnahmen, "PanEinnahmen")
        Me.PanEinnahmen.ForeColor = System.Drawing.Color.White
        Me.PanEinnahmen.Name = "PanEinnahmen"
        Me.HelpProvider1.SetShowHelp(Me.PanEinnahmen, CType(resources.GetObject("PanEinnahmen.ShowHelp"), Boolean))
        '
        'cboWaehrungEinnahmen
        '
        resources.ApplyResources(Me.cboWaehrungEinnahmen, "cboWaehrungEinnahmen")
        Me.cboWaehrungEinnahmen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWaehrungEinnahmen.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungEinnahmen.FormattingEnabled = True
        Me.cboWaehrungEinnahmen.Name = "cboWaehrungEinnahmen"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungEinnahmen, CType(resources.GetObject("cboWaehrungEinnahmen.ShowHelp"), Boolean))
        '
        'lblJahr_Einnahmen
        '
        resources.ApplyResources(Me.lblJahr_Einnahmen, "lblJahr_Einnahmen")
        Me.lblJahr_Einnahmen.ForeColor = System.Drawing.Color.White
        Me.lblJahr_Einnahmen.Name = "lblJahr_Einnahmen"
        Me.HelpProvider1.SetShowHelp(Me.lblJahr_Einnahmen, CType(resources.GetObject("lblJahr_Einnahmen.ShowHelp"), Boolean))
        '
        'LblSummeEinnahmenText
        '
        resources.ApplyResources(Me.LblSummeEinnahmenText, "LblSummeEinnahmenText")
        Me.LblSummeEinnahmenText.ForeColor = System.Drawing.Color.White
        Me.LblSummeEinnahmenText.Name = "LblSummeEinnahmenText"
        '
        'lblSummeEinnahmen
        '
        resources.ApplyResources(Me.lblSummeEinnahmen, "lblSummeEinnahmen")
        Me.lblSummeEinnahmen.ForeColor = System.Drawing.Color.White
        Me.lblSummeEinnahmen.Name = "lblSummeEinnahmen"
        Me.HelpProvider1.SetShowHelp(Me.lblSummeEinnahmen, CType(resources.GetObject("lblSummeEinnahmen.ShowHelp"), Boolean))
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Name = "Label88"
        Me.HelpProvider1.SetShowHelp(Me.Label88, CType(resources.GetObject("Label88.ShowHelp"), Boolean))
        '
        'DtpEinnahmenDatumZahlungseingang
        '
        resources.ApplyResources(Me.DtpEinnahmenDatumZahlungseingang, "DtpEinnahmenDatumZahlungseingang")
        Me.DtpEinnahmenDatumZahlungseingang.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpEinnahmenDatumZahlungseingang.Name = "DtpEinnahmenDatumZahlungseingang"
        Me.HelpProvider1.SetShowHelp(Me.DtpEinnahmenDatumZahlungseingang, CType(resources.GetObject("DtpEinnahmenDatumZahlungseingang.ShowHelp"), Boolean))
        '
        'DtpEinnahmenDatumForderung
        '
        resources.ApplyResources(Me.DtpEinnahmenDatumForderung, "DtpEinnahmenDatumForderung")
        Me.DtpEinnahmenDatumForderung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpEinnahmenDatumForderung.Name = "DtpEinnahmenDatumForderung"
        Me.HelpProvider1.SetShowHelp(Me.DtpEinnahmenDatumForderung, CType(resources.GetObject("DtpEinnahmenDatumForderung.ShowHelp"), Boolean))
        '
        'BtnEinnahmenAdresse
        '
        resources.ApplyResources(Me.BtnEinnahmenAdresse, "BtnEinnahmenAdresse")
        Me.BtnEinnahmenAdresse.BackColor = System.Drawing.Color.Transparent
        Me.BtnEinnahmenAdresse.ForeColor = System.Drawing.Color.White
        Me.BtnEinnahmenAdresse.Name = "BtnEinnahmenAdresse"
        Me.HelpProvider1.SetShowHelp(Me.BtnEinnahmenAdresse, CType(resources.GetObject("BtnEinnahmenAdresse.ShowHelp"), Boolean))
        Me.BtnEinnahmenAdresse.UseVisualStyleBackColor = False
        '
        'TxtEinnahmenAnmerkungen
        '
        resources.ApplyResources(Me.TxtEinnahmenAnmerkungen, "TxtEinnahmenAnmerkungen")
        Me.TxtEinnahmenAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEinnahmenAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenAnmerkungen.Name = "TxtEinnahmenAnmerkungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenAnmerkungen, CType(resources.GetObject("TxtEinnahmenAnmerkungen.ShowHelp"), Boolean))
        '
        'TxtEinnahmenMietrueckstand
        '
        resources.ApplyResources(Me.TxtEinnahmenMietrueckstand, "TxtEinnahmenMietrueckstand")
        Me.TxtEinnahmenMietrueckstand.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEinnahmenMietrueckstand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenMietrueckstand.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenMietrueckstand.Name = "TxtEinnahmenMietrueckstand"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenMietrueckstand, CType(resources.GetObject("TxtEinnahmenMietrueckstand.ShowHelp"), Boolean))
        '
        'TxtEinnahmenMieteingang
        '
        resources.ApplyResources(Me.TxtEinnahmenMieteingang, "TxtEinnahmenMieteingang")
        Me.TxtEinnahmenMieteingang.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEinnahmenMieteingang.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenMieteingang.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenMieteingang.Name = "TxtEinnahmenMieteingang"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenMieteingang, CType(resources.GetObject("TxtEinnahmenMieteingang.ShowHelp"), Boolean))
        '
        'TxtEinnahmenMietforderung
        '
        resources.ApplyResources(Me.TxtEinnahmenMietforderung, "TxtEinnahmenMietforderung")
        Me.TxtEinnahmenMietforderung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEinnahmenMietforderung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenMietforderung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEinnahmenMietforderung.Name = "TxtEinnahmenMietforderung"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenMietforderung, CType(resources.GetObject("TxtEinnahmenMietforderung.ShowHelp"), Boolean))
        '
        'TxtEinnahmenMieter
        '
        resources.ApplyResources(Me.TxtEinnahmenMieter, "TxtEinnahmenMieter")
        Me.TxtEinnahmenMieter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtEinnahmenMieter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEinnahmenMieter.Name = "TxtEinnahmenMieter"
        Me.HelpProvider1.SetShowHelp(Me.TxtEinnahmenMieter, CType(resources.GetObject("TxtEinnahmenMieter.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'LvEinnahmen
        '
        resources.ApplyResources(Me.LvEinnahmen, "LvEinnahmen")
        Me.LvEinnahmen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvEinnahmen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvEinnahmen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader11})
        Me.LvEinnahmen.ForeColor = System.Drawing.Color.Yellow
        Me.LvEinnahmen.FullRowSelect = True
        Me.LvEinnahmen.HideSelection = False
        Me.LvEinnahmen.Name = "LvEinnahmen"
        Me.HelpProvider1.SetShowHelp(Me.LvEinnahmen, CType(resources.GetObject("LvEinnahmen.ShowHelp"), Boolean))
        Me.LvEinnahmen.UseCompatibleStateImageBehavior = False
        Me.LvEinnahmen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'PanAnschaffung
        '
        Me.PanAnschaffung.Controls.Add(Me.cboWaehrungAnschaffung)
        Me.PanAnschaffung.Controls.Add(Me.lblJahr_Anschaffungen)
        Me.PanAnschaffung.Controls.Add(Me.lblSummeAnschaffungen)
        Me.PanAnschaffung.Controls.Add(Me.LblSummeAnschaffungenText)
        Me.PanAnschaffung.Controls.Add(Me.Label8)
        Me.PanAnschaffung.Controls.Add(Me.BtnArtikelAnschaffung)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungName)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungVerbindlichkeit)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungVerbindlichkeitGezahlt)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungRueckstand)
        Me.PanAnschaffung.Controls.Add(Me.TxtAnschaffungAnmerkungen)
        Me.PanAnschaffung.Controls.Add(Me.DtpAnschaffungDatumForderung)
        Me.PanAnschaffung.Controls.Add(Me.DtpAnschaffungDatumZahlungsausgang)
        Me.PanAnschaffung.Controls.Add(Me.Label40)
        Me.PanAnschaffung.Controls.Add(Me.Label39)
        Me.PanAnschaffung.Controls.Add(Me.Label38)
        Me.PanAnschaffung.Controls.Add(Me.Label37)
        Me.PanAnschaffung.Controls.Add(Me.Label36)
        Me.PanAnschaffung.Controls.Add(Me.Label43)
        Me.PanAnschaffung.Controls.Add(Me.LvAnschaffungen)
        Me.PanAnschaffung.Controls.Add(Me.Label41)
        resources.ApplyResources(Me.PanAnschaffung, "PanAnschaffung")
        Me.PanAnschaffung.ForeColor = System.Drawing.Color.White
        Me.PanAnschaffung.Name = "PanAnschaffung"
        Me.HelpProvider1.SetShowHelp(Me.PanAnschaffung, CType(resources.GetObject("PanAnschaffung.ShowHelp"), Boolean))
        '
        'cboWaehrungAnschaffung
        '
        resources.ApplyResources(Me.cboWaehrungAnschaffung, "cboWaehrungAnschaffung")
        Me.cboWaehrungAnschaffung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWaehrungAnschaffung.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungAnschaffung.FormattingEnabled = True
        Me.cboWaehrungAnschaffung.Name = "cboWaehrungAnschaffung"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungAnschaffung, CType(resources.GetObject("cboWaehrungAnschaffung.ShowHelp"), Boolean))
        '
        'lblJahr_Anschaffungen
        '
        resources.ApplyResources(Me.lblJahr_Anschaffungen, "lblJahr_Anschaffungen")
        Me.lblJahr_Anschaffungen.ForeColor = System.Drawing.Color.White
        Me.lblJahr_Anschaffungen.Name = "lblJahr_Anschaffungen"
        Me.HelpProvider1.SetShowHelp(Me.lblJahr_Anschaffungen, CType(resources.GetObject("lblJahr_Anschaffungen.ShowHelp"), Boolean))
        '
        'LblSummeAnschaffungenText
        '
        resources.ApplyResources(Me.LblSummeAnschaffungenText, "LblSummeAnschaffungenText")
        Me.LblSummeAnschaffungenText.ForeColor = System.Drawing.Color.White
        Me.LblSummeAnschaffungenText.Name = "LblSummeAnschaffungenText"
        '
        'lblSummeAnschaffungen
        '
        resources.ApplyResources(Me.lblSummeAnschaffungen, "lblSummeAnschaffungen")
        Me.lblSummeAnschaffungen.ForeColor = System.Drawing.Color.White
        Me.lblSummeAnschaffungen.Name = "lblSummeAnschaffungen"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'BtnArtikelAnschaffung
        '
        resources.ApplyResources(Me.BtnArtikelAnschaffung, "BtnArtikelAnschaffung")
        Me.BtnArtikelAnschaffung.BackColor = System.Drawing.Color.Transparent
        Me.BtnArtikelAnschaffung.ForeColor = System.Drawing.Color.White
        Me.BtnArtikelAnschaffung.Name = "BtnArtikelAnschaffung"
        Me.HelpProvider1.SetShowHelp(Me.BtnArtikelAnschaffung, CType(resources.GetObject("BtnArtikelAnschaffung.ShowHelp"), Boolean))
        Me.BtnArtikelAnschaffung.UseVisualStyleBackColor = False
        '
        'TxtAnschaffungName
        '
        resources.ApplyResources(Me.TxtAnschaffungName, "TxtAnschaffungName")
        Me.TxtAnschaffungName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAnschaffungName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungName.Name = "TxtAnschaffungName"
        Me.HelpProvider1.SetShowHelp(Me.TxtAnschaffungName, CType(resources.GetObject("TxtAnschaffungName.ShowHelp"), Boolean))
        '
        'TxtAnschaffungVerbindlichkeit
        '
        resources.ApplyResources(Me.TxtAnschaffungVerbindlichkeit, "TxtAnschaffungVerbindlichkeit")
        Me.TxtAnschaffungVerbindlichkeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAnschaffungVerbindlichkeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungVerbindlichkeit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAnschaffungVerbindlichkeit.Name = "TxtAnschaffungVerbindlichkeit"
        Me.HelpProvider1.SetShowHelp(Me.TxtAnschaffungVerbindlichkeit, CType(resources.GetObject("TxtAnschaffungVerbindlichkeit.ShowHelp"), Boolean))
        '
        'TxtAnschaffungVerbindlichkeitGezahlt
        '
        resources.ApplyResources(Me.TxtAnschaffungVerbindlichkeitGezahlt, "TxtAnschaffungVerbindlichkeitGezahlt")
        Me.TxtAnschaffungVerbindlichkeitGezahlt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAnschaffungVerbindlichkeitGezahlt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungVerbindlichkeitGezahlt.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAnschaffungVerbindlichkeitGezahlt.Name = "TxtAnschaffungVerbindlichkeitGezahlt"
        Me.HelpProvider1.SetShowHelp(Me.TxtAnschaffungVerbindlichkeitGezahlt, CType(resources.GetObject("TxtAnschaffungVerbindlichkeitGezahlt.ShowHelp"), Boolean))
        '
        'TxtAnschaffungRueckstand
        '
        resources.ApplyResources(Me.TxtAnschaffungRueckstand, "TxtAnschaffungRueckstand")
        Me.TxtAnschaffungRueckstand.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAnschaffungRueckstand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungRueckstand.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAnschaffungRueckstand.Name = "TxtAnschaffungRueckstand"
        Me.HelpProvider1.SetShowHelp(Me.TxtAnschaffungRueckstand, CType(resources.GetObject("TxtAnschaffungRueckstand.ShowHelp"), Boolean))
        '
        'TxtAnschaffungAnmerkungen
        '
        resources.ApplyResources(Me.TxtAnschaffungAnmerkungen, "TxtAnschaffungAnmerkungen")
        Me.TxtAnschaffungAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAnschaffungAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAnschaffungAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAnschaffungAnmerkungen.Name = "TxtAnschaffungAnmerkungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtAnschaffungAnmerkungen, CType(resources.GetObject("TxtAnschaffungAnmerkungen.ShowHelp"), Boolean))
        '
        'DtpAnschaffungDatumForderung
        '
        resources.ApplyResources(Me.DtpAnschaffungDatumForderung, "DtpAnschaffungDatumForderung")
        Me.DtpAnschaffungDatumForderung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAnschaffungDatumForderung.Name = "DtpAnschaffungDatumForderung"
        Me.HelpProvider1.SetShowHelp(Me.DtpAnschaffungDatumForderung, CType(resources.GetObject("DtpAnschaffungDatumForderung.ShowHelp"), Boolean))
        '
        'DtpAnschaffungDatumZahlungsausgang
        '
        resources.ApplyResources(Me.DtpAnschaffungDatumZahlungsausgang, "DtpAnschaffungDatumZahlungsausgang")
        Me.DtpAnschaffungDatumZahlungsausgang.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAnschaffungDatumZahlungsausgang.Name = "DtpAnschaffungDatumZahlungsausgang"
        Me.HelpProvider1.SetShowHelp(Me.DtpAnschaffungDatumZahlungsausgang, CType(resources.GetObject("DtpAnschaffungDatumZahlungsausgang.ShowHelp"), Boolean))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        '
        'LvAnschaffungen
        '
        resources.ApplyResources(Me.LvAnschaffungen, "LvAnschaffungen")
        Me.LvAnschaffungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAnschaffungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader24, Me.ColumnHeader27})
        Me.LvAnschaffungen.ForeColor = System.Drawing.Color.Yellow
        Me.LvAnschaffungen.FullRowSelect = True
        Me.LvAnschaffungen.HideSelection = False
        Me.LvAnschaffungen.Name = "LvAnschaffungen"
        Me.HelpProvider1.SetShowHelp(Me.LvAnschaffungen, CType(resources.GetObject("LvAnschaffungen.ShowHelp"), Boolean))
        Me.LvAnschaffungen.UseCompatibleStateImageBehavior = False
        Me.LvAnschaffungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        resources.ApplyResources(Me.ColumnHeader21, "ColumnHeader21")
        '
        'ColumnHeader22
        '
        resources.ApplyResources(Me.ColumnHeader22, "ColumnHeader22")
        '
        'ColumnHeader24
        '
        resources.ApplyResources(Me.ColumnHeader24, "ColumnHeader24")
        '
        'ColumnHeader27
        '
        resources.ApplyResources(Me.ColumnHeader27, "ColumnHeader27")
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ContextMenuStrip1, CType(resources.GetObject("ContextMenuStrip1.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        '
        'CbJahr
        '
        resources.ApplyResources(Me.CbJahr, "CbJahr")
        Me.CbJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbJahr.ForeColor = System.Drawing.Color.Yellow
        Me.CbJahr.FormattingEnabled = True
        Me.CbJahr.Name = "CbJahr"
        Me.HelpProvider1.SetShowHelp(Me.CbJahr, CType(resources.GetObject("CbJahr.ShowHelp"), Boolean))
        '
        'PanUebersicht
        '
        Me.PanUebersicht.Controls.Add(Me.lblGesamtUeberdeckung)
        Me.PanUebersicht.Controls.Add(Me.lblGesamtAusgaben)
        Me.PanUebersicht.Controls.Add(Me.lblGesamtEinnahmen)
        Me.PanUebersicht.Controls.Add(Me.Label26)
        Me.PanUebersicht.Controls.Add(Me.Label45)
        Me.PanUebersicht.Controls.Add(Me.Label46)
        Me.PanUebersicht.Controls.Add(Me.LvGuV)
        resources.ApplyResources(Me.PanUebersicht, "PanUebersicht")
        Me.PanUebersicht.Name = "PanUebersicht"
        Me.HelpProvider1.SetShowHelp(Me.PanUebersicht, CType(resources.GetObject("PanUebersicht.ShowHelp"), Boolean))
        '
        'lblGesamtUeberdeckung
        '
        Me.lblGesamtUeberdeckung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lblGesamtUeberdeckung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGesamtUeberdeckung.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblGesamtUeberdeckung, "lblGesamtUeberdeckung")
        Me.lblGesamtUeberdeckung.Name = "lblGesamtUeberdeckung"
        Me.HelpProvider1.SetShowHelp(Me.lblGesamtUeberdeckung, CType(resources.GetObject("lblGesamtUeberdeckung.ShowHelp"), Boolean))
        '
        'lblGesamtAusgaben
        '
        Me.lblGesamtAusgaben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lblGesamtAusgaben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGesamtAusgaben.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblGesamtAusgaben, "lblGesamtAusgaben")
        Me.lblGesamtAusgaben.Name = "lblGesamtAusgaben"
        Me.HelpProvider1.SetShowHelp(Me.lblGesamtAusgaben, CType(resources.GetObject("lblGesamtAusgaben.ShowHelp"), Boolean))
        '
        'lblGesamtEinnahmen
        '
        Me.lblGesamtEinnahmen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lblGesamtEinnahmen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGesamtEinnahmen.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblGesamtEinnahmen, "lblGesamtEinnahmen")
        Me.lblGesamtEinnahmen.Name = "lblGesamtEinnahmen"
        Me.HelpProvider1.SetShowHelp(Me.lblGesamtEinnahmen, CType(resources.GetObject("lblGesamtEinnahmen.ShowHelp"), Boolean))
        '
        'LvGuV
        '
        resources.ApplyResources(Me.LvGuV, "LvGuV")
        Me.LvGuV.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvGuV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colGuVJahr, Me.colGuVEinnahmen, Me.colGuVAusgaben, Me.colGuVUeberschuss, Me.colGuVAnschaffung})
        Me.LvGuV.ForeColor = System.Drawing.Color.Yellow
        Me.LvGuV.FullRowSelect = True
        Me.LvGuV.HideSelection = False
        Me.LvGuV.Name = "LvGuV"
        Me.HelpProvider1.SetShowHelp(Me.LvGuV, CType(resources.GetObject("LvGuV.ShowHelp"), Boolean))
        Me.LvGuV.UseCompatibleStateImageBehavior = False
        Me.LvGuV.View = System.Windows.Forms.View.Details
        '
        'colGuVJahr
        '
        resources.ApplyResources(Me.colGuVJahr, "colGuVJahr")
        '
        'colGuVEinnahmen
        '
        resources.ApplyResources(Me.colGuVEinnahmen, "colGuVEinnahmen")
        '
        'colGuVAusgaben
        '
        resources.ApplyResources(Me.colGuVAusgaben, "colGuVAusgaben")
        '
        'colGuVUeberschuss
        '
        resources.ApplyResources(Me.colGuVUeberschuss, "colGuVUeberschuss")
        '
        'colGuVAnschaffung
        '
        resources.ApplyResources(Me.colGuVAnschaffung, "colGuVAnschaffung")
        '
        'BtnRefreshJahr
        '
        resources.ApplyResources(Me.BtnRefreshJahr, "BtnRefreshJahr")
        Me.BtnRefreshJahr.BackColor = System.Drawing.Color.Transparent
        Me.BtnRefreshJahr.ForeColor = System.Drawing.Color.White
        Me.BtnRefreshJahr.Image = My.Resources.Resources._16refresh
        Me.BtnRefreshJahr.Name = "BtnRefreshJahr"
        Me.BtnRefreshJahr.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'LvDrucken
        '
        Me.LvDrucken.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader12, Me.ColumnHeader20, Me.ColumnHeader28, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38})
        Me.LvDrucken.HideSelection = False
        resources.ApplyResources(Me.LvDrucken, "LvDrucken")
        Me.LvDrucken.Name = "LvDrucken"
        Me.HelpProvider1.SetShowHelp(Me.LvDrucken, CType(resources.GetObject("LvDrucken.ShowHelp"), Boolean))
        Me.LvDrucken.UseCompatibleStateImageBehavior = False
        Me.LvDrucken.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'ColumnHeader20
        '
        resources.ApplyResources(Me.ColumnHeader20, "ColumnHeader20")
        '
        'ColumnHeader28
        '
        resources.ApplyResources(Me.ColumnHeader28, "ColumnHeader28")
        '
        'ColumnHeader36
        '
        resources.ApplyResources(Me.ColumnHeader36, "ColumnHeader36")
        '
        'ColumnHeader37
        '
        resources.ApplyResources(Me.ColumnHeader37, "ColumnHeader37")
        '
        'ColumnHeader38
        '
        resources.ApplyResources(Me.ColumnHeader38, "ColumnHeader38")
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        Me.HelpProvider1.SetShowHelp(Me.lblTitel, CType(resources.GetObject("lblTitel.ShowHelp"), Boolean))
        '
        'DtpAbrechnungDatumVon
        '
        resources.ApplyResources(Me.DtpAbrechnungDatumVon, "DtpAbrechnungDatumVon")
        Me.DtpAbrechnungDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAbrechnungDatumVon.Name = "DtpAbrechnungDatumVon"
        Me.HelpProvider1.SetShowHelp(Me.DtpAbrechnungDatumVon, CType(resources.GetObject("DtpAbrechnungDatumVon.ShowHelp"), Boolean))
        '
        'TxtAbrechnungAnmerkungen
        '
        resources.ApplyResources(Me.TxtAbrechnungAnmerkungen, "TxtAbrechnungAnmerkungen")
        Me.TxtAbrechnungAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAbrechnungAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAbrechnungAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbrechnungAnmerkungen.Name = "TxtAbrechnungAnmerkungen"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbrechnungAnmerkungen, CType(resources.GetObject("TxtAbrechnungAnmerkungen.ShowHelp"), Boolean))
        '
        'TxtAbrechnungVerbrauch
        '
        resources.ApplyResources(Me.TxtAbrechnungVerbrauch, "TxtAbrechnungVerbrauch")
        Me.TxtAbrechnungVerbrauch.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAbrechnungVerbrauch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAbrechnungVerbrauch.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbrechnungVerbrauch.Name = "TxtAbrechnungVerbrauch"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbrechnungVerbrauch, CType(resources.GetObject("TxtAbrechnungVerbrauch.ShowHelp"), Boolean))
        '
        'TxtAbrechnungEinheit
        '
        resources.ApplyResources(Me.TxtAbrechnungEinheit, "TxtAbrechnungEinheit")
        Me.TxtAbrechnungEinheit.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAbrechnungEinheit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAbrechnungEinheit.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbrechnungEinheit.Name = "TxtAbrechnungEinheit"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbrechnungEinheit, CType(resources.GetObject("TxtAbrechnungEinheit.ShowHelp"), Boolean))
        '
        'TxtAbrechnungLieferant
        '
        resources.ApplyResources(Me.TxtAbrechnungLieferant, "TxtAbrechnungLieferant")
        Me.TxtAbrechnungLieferant.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAbrechnungLieferant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAbrechnungLieferant.Name = "TxtAbrechnungLieferant"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbrechnungLieferant, CType(resources.GetObject("TxtAbrechnungLieferant.ShowHelp"), Boolean))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"), Boolean))
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"), Boolean))
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"), Boolean))
        '
        'LvAbrechnungen
        '
        resources.ApplyResources(Me.LvAbrechnungen, "LvAbrechnungen")
        Me.LvAbrechnungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvAbrechnungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvAbrechnungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader7, Me.ColumnHeader9, Me.ColumnHeader17, Me.ColumnHeader10, Me.ColumnHeader15})
        Me.LvAbrechnungen.ForeColor = System.Drawing.Color.Yellow
        Me.LvAbrechnungen.FullRowSelect = True
        Me.LvAbrechnungen.HideSelection = False
        Me.LvAbrechnungen.Name = "LvAbrechnungen"
        Me.HelpProvider1.SetShowHelp(Me.LvAbrechnungen, CType(resources.GetObject("LvAbrechnungen.ShowHelp"), Boolean))
        Me.LvAbrechnungen.UseCompatibleStateImageBehavior = False
        Me.LvAbrechnungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader15
        '
        resources.ApplyResources(Me.ColumnHeader15, "ColumnHeader15")
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"), Boolean))
        '
        'DtpAbrechnungDatumBis
        '
        resources.ApplyResources(Me.DtpAbrechnungDatumBis, "DtpAbrechnungDatumBis")
        Me.DtpAbrechnungDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAbrechnungDatumBis.Name = "DtpAbrechnungDatumBis"
        Me.HelpProvider1.SetShowHelp(Me.DtpAbrechnungDatumBis, CType(resources.GetObject("DtpAbrechnungDatumBis.ShowHelp"), Boolean))
        '
        'TxtAbrechnungKosten
        '
        resources.ApplyResources(Me.TxtAbrechnungKosten, "TxtAbrechnungKosten")
        Me.TxtAbrechnungKosten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAbrechnungKosten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAbrechnungKosten.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbrechnungKosten.Name = "TxtAbrechnungKosten"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbrechnungKosten, CType(resources.GetObject("TxtAbrechnungKosten.ShowHelp"), Boolean))
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"), Boolean))
        '
        'TxtAbrechnungGesamtkosten
        '
        resources.ApplyResources(Me.TxtAbrechnungGesamtkosten, "TxtAbrechnungGesamtkosten")
        Me.TxtAbrechnungGesamtkosten.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAbrechnungGesamtkosten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAbrechnungGesamtkosten.ForeColor = System.Drawing.Color.Yellow
        Me.TxtAbrechnungGesamtkosten.Name = "TxtAbrechnungGesamtkosten"
        Me.HelpProvider1.SetShowHelp(Me.TxtAbrechnungGesamtkosten, CType(resources.GetObject("TxtAbrechnungGesamtkosten.ShowHelp"), Boolean))
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"), Boolean))
        '
        'CbAbrechnungArt
        '
        resources.ApplyResources(Me.CbAbrechnungArt, "CbAbrechnungArt")
        Me.CbAbrechnungArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbAbrechnungArt.ForeColor = System.Drawing.Color.Yellow
        Me.CbAbrechnungArt.FormattingEnabled = True
        Me.CbAbrechnungArt.Name = "CbAbrechnungArt"
        Me.HelpProvider1.SetShowHelp(Me.CbAbrechnungArt, CType(resources.GetObject("CbAbrechnungArt.ShowHelp"), Boolean))
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.HideSelection = False
        Me.LvProtokoll.Name = "LvProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.LvProtokoll, CType(resources.GetObject("LvProtokoll.ShowHelp"), Boolean))
        Me.LvProtokoll.UseCompatibleStateImageBehavior = False
        Me.LvProtokoll.View = System.Windows.Forms.View.Details
        '
        'ChZeile
        '
        resources.ApplyResources(Me.ChZeile, "ChZeile")
        '
        'ChCode
        '
        resources.ApplyResources(Me.ChCode, "ChCode")
        '
        'ChProtokoll
        '
        resources.ApplyResources(Me.ChProtokoll, "ChProtokoll")
        '
        'CbAbrechnungArtFilter
        '
        Me.CbAbrechnungArtFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CbAbrechnungArtFilter, "CbAbrechnungArtFilter")
        Me.CbAbrechnungArtFilter.ForeColor = System.Drawing.Color.Yellow
        Me.CbAbrechnungArtFilter.FormattingEnabled = True
        Me.CbAbrechnungArtFilter.Name = "CbAbrechnungArtFilter"
        Me.HelpProvider1.SetShowHelp(Me.CbAbrechnungArtFilter, CType(resources.GetObject("CbAbrechnungArtFilter.ShowHelp"), Boolean))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"), Boolean))
        '
        'BtnRefreshAbrechnungen
        '
        Me.BtnRefreshAbrechnungen.BackColor = System.Drawing.Color.Transparent
        Me.BtnRefreshAbrechnungen.ForeColor = System.Drawing.Color.White
        Me.BtnRefreshAbrechnungen.Image = My.Resources.Resources._16refresh
        resources.ApplyResources(Me.BtnRefreshAbrechnungen, "BtnRefreshAbrechnungen")
        Me.BtnRefreshAbrechnungen.Name = "BtnRefreshAbrechnungen"
        Me.HelpProvider1.SetShowHelp(Me.BtnRefreshAbrechnungen, CType(resources.GetObject("BtnRefreshAbrechnungen.ShowHelp"), Boolean))
        Me.BtnRefreshAbrechnungen.UseVisualStyleBackColor = False
        '
        'BtnVerbrauchRechnerGesamtkosten
        '
        resources.ApplyResources(Me.BtnVerbrauchRechnerGesamtkosten, "BtnVerbrauchRechnerGesamtkosten")
        Me.BtnVerbrauchRechnerGesamtkosten.BackColor = System.Drawing.Color.Transparent
        Me.BtnVerbrauchRechnerGesamtkosten.ForeColor = System.Drawing.Color.White
        Me.BtnVerbrauchRechnerGesamtkosten.Image = My.Resources.Resources.btnTaschenrechner32
        Me.BtnVerbrauchRechnerGesamtkosten.Name = "BtnVerbrauchRechnerGesamtkosten"
        Me.HelpProvider1.SetShowHelp(Me.BtnVerbrauchRechnerGesamtkosten, CType(resources.GetObject("BtnVerbrauchRechnerGesamtkosten.ShowHelp"), Boolean))
        Me.BtnVerbrauchRechnerGesamtkosten.UseVisualStyleBackColor = False
        '
        'BtnVerbrauchRechnerKostenEinheit
        '
        resources.ApplyResources(Me.BtnVerbrauchRechnerKostenEinheit, "BtnVerbrauchRechnerKostenEinheit")
        Me.BtnVerbrauchRechnerKostenEinheit.BackColor = System.Drawing.Color.Transparent
        Me.BtnVerbrauchRechnerKostenEinheit.ForeColor = System.Drawing.Color.White
        Me.BtnVerbrauchRechnerKostenEinheit.Image = My.Resources.Resources.btnTaschenrechner32
        Me.BtnVerbrauchRechnerKostenEinheit.Name = "BtnVerbrauchRechnerKostenEinheit"
        Me.HelpProvider1.SetShowHelp(Me.BtnVerbrauchRechnerKostenEinheit, CType(resources.GetObject("BtnVerbrauchRechnerKostenEinheit.ShowHelp"), Boolean))
        Me.BtnVerbrauchRechnerKostenEinheit.UseVisualStyleBackColor = False
        '
        'ScDokument
        '
        resources.ApplyResources(Me.ScDokument, "ScDokument")
        Me.ScDokument.Name = "ScDokument"
        '
        'ScDokument.Panel1
        '
        Me.ScDokument.Panel1.Controls.Add(Me.CboSkalierung)
        Me.ScDokument.Panel1.Controls.Add(Me.LbDokumente)
        Me.ScDokument.Panel1.Controls.Add(Me.LblDokumente)
        Me.HelpProvider1.SetShowHelp(Me.ScDokument.Panel1, CType(resources.GetObject("ScDokument.Panel1.ShowHelp"), Boolean))
        '
        'ScDokument.Panel2
        '
        Me.ScDokument.Panel2.Controls.Add(Me.PanDokument)
        Me.HelpProvider1.SetShowHelp(Me.ScDokument.Panel2, CType(resources.GetObject("ScDokument.Panel2.ShowHelp"), Boolean))
        Me.HelpProvider1.SetShowHelp(Me.ScDokument, CType(resources.GetObject("ScDokument.ShowHelp"), Boolean))
        '
        'CboSkalierung
        '
        resources.ApplyResources(Me.CboSkalierung, "CboSkalierung")
        Me.CboSkalierung.FormattingEnabled = True
        Me.CboSkalierung.Name = "CboSkalierung"
        Me.HelpProvider1.SetShowHelp(Me.CboSkalierung, CType(resources.GetObject("CboSkalierung.ShowHelp"), Boolean))
        '
        'LbDokumente
        '
        resources.ApplyResources(Me.LbDokumente, "LbDokumente")
        Me.LbDokumente.BackColor = System.Drawing.Color.Black
        Me.LbDokumente.ForeColor = System.Drawing.Color.Yellow
        Me.LbDokumente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbDokumente.FormattingEnabled = True
        Me.LbDokumente.Name = "LbDokumente"
        Me.HelpProvider1.SetShowHelp(Me.LbDokumente, CType(resources.GetObject("LbDokumente.ShowHelp"), Boolean))
        '
        'LblDokumente
        '
        resources.ApplyResources(Me.LblDokumente, "LblDokumente")
        Me.LblDokumente.ForeColor = System.Drawing.Color.White
        Me.LblDokumente.Name = "LblDokumente"
        '
        'PanDokument
        '
        resources.ApplyResources(Me.PanDokument, "PanDokument")
        Me.PanDokument.Controls.Add(Me.TabDokument)
        Me.PanDokument.Controls.Add(Me.WvBrowser)
        Me.PanDokument.Controls.Add(Me.PicDokument)
        Me.PanDokument.Controls.Add(Me.WBDokumentPDF)
        Me.PanDokument.Name = "PanDokument"
        Me.HelpProvider1.SetShowHelp(Me.PanDokument, CType(resources.GetObject("PanDokument.ShowHelp"), Boolean))
        '
        'TabDokument
        '
        resources.ApplyResources(Me.TabDokument, "TabDokument")
        Me.TabDokument.Controls.Add(Me.PagDokumentNeu)
        Me.TabDokument.Controls.Add(Me.PagDokument)
        Me.TabDokument.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabDokument.Name = "TabDokument"
        Me.TabDokument.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabDokument, CType(resources.GetObject("TabDokument.ShowHelp"), Boolean))
        '
        'PagDokumentNeu
        '
        Me.PagDokumentNeu.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagDokumentNeu.Controls.Add(Me.LblPfad)
        Me.PagDokumentNeu.Controls.Add(Me.BtnLink)
        Me.PagDokumentNeu.Controls.Add(Me.TxtBeschreibung)
        Me.PagDokumentNeu.Controls.Add(Me.TxtLink)
        Me.PagDokumentNeu.Controls.Add(Me.Label3)
        Me.PagDokumentNeu.Controls.Add(Me.TxtTitel)
        Me.PagDokumentNeu.Controls.Add(Me.Label12)
        Me.PagDokumentNeu.Controls.Add(Me.Label48)
        resources.ApplyResources(Me.PagDokumentNeu, "PagDokumentNeu")
        Me.PagDokumentNeu.Name = "PagDokumentNeu"
        Me.HelpProvider1.SetShowHelp(Me.PagDokumentNeu, CType(resources.GetObject("PagDokumentNeu.ShowHelp"), Boolean))
        '
        'LblPfad
        '
        resources.ApplyResources(Me.LblPfad, "LblPfad")
        Me.LblPfad.BackColor = System.Drawing.Color.Transparent
        Me.LblPfad.ForeColor = System.Drawing.Color.White
        Me.LblPfad.Name = "LblPfad"
        Me.HelpProvider1.SetShowHelp(Me.LblPfad, CType(resources.GetObject("LblPfad.ShowHelp"), Boolean))
        '
        'BtnLink
        '
        Me.BtnLink.BackColor = System.Drawing.Color.Transparent
        Me.BtnLink.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnLink, "BtnLink")
        Me.BtnLink.Name = "BtnLink"
        Me.HelpProvider1.SetShowHelp(Me.BtnLink, CType(resources.GetObject("BtnLink.ShowHelp"), Boolean))
        Me.BtnLink.TabStop = False
        Me.BtnLink.UseVisualStyleBackColor = False
        '
        'TxtBeschreibung
        '
        Me.TxtBeschreibung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBeschreibung, "TxtBeschreibung")
        Me.TxtBeschreibung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeschreibung.Name = "TxtBeschreibung"
        Me.HelpProvider1.SetShowHelp(Me.TxtBeschreibung, CType(resources.GetObject("TxtBeschreibung.ShowHelp"), Boolean))
        '
        'TxtLink
        '
        Me.TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtLink, "TxtLink")
        Me.TxtLink.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLink.Name = "TxtLink"
        Me.HelpProvider1.SetShowHelp(Me.TxtLink, CType(resources.GetObject("TxtLink.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'TxtTitel
        '
        Me.TxtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTitel, "TxtTitel")
        Me.TxtTitel.ForeColor = System.Drawing.Color.Yellow
        Me.TxtTitel.Name = "TxtTitel"
        Me.HelpProvider1.SetShowHelp(Me.TxtTitel, CType(resources.GetObject("TxtTitel.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
        '
        'PagDokument
        '
        Me.PagDokument.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PagDokument.Controls.Add(Me.LblBeschreibung)
        Me.PagDokument.Controls.Add(Me.LblTitelDokument)
        Me.PagDokument.Controls.Add(Me.LblDokumentArt)
        resources.ApplyResources(Me.PagDokument, "PagDokument")
        Me.PagDokument.Name = "PagDokument"
        Me.HelpProvider1.SetShowHelp(Me.PagDokument, CType(resources.GetObject("PagDokument.ShowHelp"), Boolean))
        '
        'LblBeschreibung
        '
        resources.ApplyResources(Me.LblBeschreibung, "LblBeschreibung")
        Me.LblBeschreibung.BackColor = System.Drawing.Color.Gray
        Me.LblBeschreibung.Name = "LblBeschreibung"
        Me.HelpProvider1.SetShowHelp(Me.LblBeschreibung, CType(resources.GetObject("LblBeschreibung.ShowHelp"), Boolean))
        '
        'LblTitelDokument
        '
        resources.ApplyResources(Me.LblTitelDokument, "LblTitelDokument")
        Me.LblTitelDokument.BackColor = System.Drawing.Color.Gray
        Me.LblTitelDokument.Name = "LblTitelDokument"
        Me.HelpProvider1.SetShowHelp(Me.LblTitelDokument, CType(resources.GetObject("LblTitelDokument.ShowHelp"), Boolean))
        '
        'LblDokumentArt
        '
        resources.ApplyResources(Me.LblDokumentArt, "LblDokumentArt")
        Me.LblDokumentArt.BackColor = System.Drawing.Color.Gray
        Me.LblDokumentArt.Name = "LblDokumentArt"
        Me.HelpProvider1.SetShowHelp(Me.LblDokumentArt, CType(resources.GetObject("LblDokumentArt.ShowHelp"), Boolean))
        '
        'WvBrowser
        '
        Me.WvBrowser.AllowExternalDrop = True
        resources.ApplyResources(Me.WvBrowser, "WvBrowser")
        Me.WvBrowser.CreationProperties = Nothing
        Me.WvBrowser.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WvBrowser.Name = "WvBrowser"
        Me.HelpProvider1.SetShowHelp(Me.WvBrowser, CType(resources.GetObject("WvBrowser.ShowHelp"), Boolean))
        Me.WvBrowser.ZoomFactor = 1.0R
        '
        'PicDokument
        '
        resources.ApplyResources(Me.PicDokument, "PicDokument")
        Me.PicDokument.Name = "PicDokument"
        Me.HelpProvider1.SetShowHelp(Me.PicDokument, CType(resources.GetObject("PicDokument.ShowHelp"), Boolean))
        Me.PicDokument.TabStop = False
        '
        'WBDokumentPDF
        '
        resources.ApplyResources(Me.WBDokumentPDF, "WBDokumentPDF")
        Me.WBDokumentPDF.Name = "WBDokumentPDF"
        Me.HelpProvider1.SetShowHelp(Me.WBDokumentPDF, CType(resources.GetObject("WBDokumentPDF.ShowHelp"), Boolean))
        '
        'PanDokumente
        '
        Me.PanDokumente.Controls.Add(Me.ScDokument)
        resources.ApplyResources(Me.PanDokumente, "PanDokumente")
        Me.PanDokumente.Name = "PanDokumente"
        Me.HelpProvider1.SetShowHelp(Me.PanDokumente, CType(resources.GetObject("PanDokumente.ShowHelp"), Boolean))
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LvProtokoll)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbFehler)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblTitel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.BtnRefreshJahr)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LbImmobilienobjekte)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CbJahr)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label47)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanZaehler)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanAusgabe)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanAbrechnungen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanEinnahmen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanUebersicht)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanDokumente)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanAnschaffung)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanStammdaten)
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'PanAbrechnungen
        '
        Me.PanAbrechnungen.Controls.Add(Me.BtnVerbrauchRechnerKostenEinheit)
        Me.PanAbrechnungen.Controls.Add(Me.BtnVerbrauchRechnerGesamtkosten)
        Me.PanAbrechnungen.Controls.Add(Me.BtnRefreshAbrechnungen)
        Me.PanAbrechnungen.Controls.Add(Me.CbAbrechnungArtFilter)
        Me.PanAbrechnungen.Controls.Add(Me.Label58)
        Me.PanAbrechnungen.Controls.Add(Me.CbAbrechnungArt)
        Me.PanAbrechnungen.Controls.Add(Me.TxtAbrechnungGesamtkosten)
        Me.PanAbrechnungen.Controls.Add(Me.Label57)
        Me.PanAbrechnungen.Controls.Add(Me.TxtAbrechnungKosten)
        Me.PanAbrechnungen.Controls.Add(Me.Label52)
        Me.PanAbrechnungen.Controls.Add(Me.DtpAbrechnungDatumBis)
        Me.PanAbrechnungen.Controls.Add(Me.Label56)
        Me.PanAbrechnungen.Controls.Add(Me.DtpAbrechnungDatumVon)
        Me.PanAbrechnungen.Controls.Add(Me.TxtAbrechnungAnmerkungen)
        Me.PanAbrechnungen.Controls.Add(Me.TxtAbrechnungVerbrauch)
        Me.PanAbrechnungen.Controls.Add(Me.TxtAbrechnungEinheit)
        Me.PanAbrechnungen.Controls.Add(Me.TxtAbrechnungLieferant)
        Me.PanAbrechnungen.Controls.Add(Me.Label49)
        Me.PanAbrechnungen.Controls.Add(Me.Label50)
        Me.PanAbrechnungen.Controls.Add(Me.Label51)
        Me.PanAbrechnungen.Controls.Add(Me.Label53)
        Me.PanAbrechnungen.Controls.Add(Me.Label54)
        Me.PanAbrechnungen.Controls.Add(Me.Label55)
        Me.PanAbrechnungen.Controls.Add(Me.LvAbrechnungen)
        resources.ApplyResources(Me.PanAbrechnungen, "PanAbrechnungen")
        Me.PanAbrechnungen.Name = "PanAbrechnungen"
        '
        'PanZaehlerGrafik
        '
        resources.ApplyResources(Me.PanZaehlerGrafik, "PanZaehlerGrafik")
        Me.PanZaehlerGrafik.Controls.Add(Me.BtnOK)
        Me.PanZaehlerGrafik.Controls.Add(Me.ChZaehler)
        Me.PanZaehlerGrafik.Name = "PanZaehlerGrafik"
        '
        'ChZaehler
        '
        resources.ApplyResources(Me.ChZaehler, "ChZaehler")
        Me.ChZaehler.BackColor = System.Drawing.Color.Black
        Me.ChZaehler.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChZaehler.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.ChZaehler.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChZaehler.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChZaehler.BorderlineWidth = 2
        Me.ChZaehler.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChZaehler.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea2.Area3DStyle.Inclination = 15
        ChartArea2.Area3DStyle.IsClustered = True
        ChartArea2.Area3DStyle.IsRightAngleAxes = False
        ChartArea2.Area3DStyle.Perspective = 10
        ChartArea2.Area3DStyle.Rotation = 10
        ChartArea2.Area3DStyle.WallWidth = 0
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea2.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea2.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea2.AxisX2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.IsStartedFromZero = False
        ChartArea2.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea2.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea2.AxisY2.TitleForeColor = System.Drawing.Color.Yellow
        ChartArea2.BackColor = System.Drawing.Color.Black
        ChartArea2.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea2.BackSecondaryColor = System.Drawing.Color.Black
        ChartArea2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.CursorX.IsUserEnabled = True
        ChartArea2.CursorX.IsUserSelectionEnabled = True
        ChartArea2.CursorY.IsUserEnabled = True
        ChartArea2.CursorY.IsUserSelectionEnabled = True
        ChartArea2.Name = "Zaehlerstand"
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 85.0!
        ChartArea2.Position.Width = 97.0!
        ChartArea2.Position.Y = 10.0!
        ChartArea2.ShadowColor = System.Drawing.Color.Transparent
        Me.ChZaehler.ChartAreas.Add(ChartArea2)
        Legend2.Alignment = System.Drawing.StringAlignment.Far
        Legend2.BackColor = System.Drawing.Color.Transparent
        Legend2.DockedToChartArea = "Zaehlerstand"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend2.Font = New System.Drawing.Font("Trebuchet MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.ForeColor = System.Drawing.Color.Yellow
        Legend2.HeaderSeparatorColor = System.Drawing.Color.Red
        Legend2.IsDockedInsideChartArea = False
        Legend2.IsTextAutoFit = False
        Legend2.ItemColumnSeparatorColor = System.Drawing.Color.Red
        Legend2.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend2.Name = "Legende"
        Legend2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Legend2.TitleSeparatorColor = System.Drawing.Color.Silver
        Me.ChZaehler.Legends.Add(Legend2)
        Me.ChZaehler.Name = "ChZaehler"
        Series2.ChartArea = "Zaehlerstand"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.LabelForeColor = System.Drawing.Color.White
        Series2.Legend = "Legende"
        Series2.Name = "Zaehlerstand"
        Series2.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.YValuesPerPoint = 4
        Me.ChZaehler.Series.Add(Series2)
        Me.HelpProvider1.SetShowHelp(Me.ChZaehler, CType(resources.GetObject("ChZaehler.ShowHelp"), Boolean))
        Title2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title2.Name = "Title1"
        Title2.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title2.ShadowOffset = 3
        Me.ChZaehler.Titles.Add(Title2)
        '
        'BtnOK
        '
        resources.ApplyResources(Me.BtnOK, "BtnOK")
        Me.BtnOK.BackColor = System.Drawing.Color.Transparent
        Me.BtnOK.ForeColor = System.Drawing.Color.White
        Me.BtnOK.Image = My.Resources.Resources.I_OK
        Me.BtnOK.Name = "BtnOK"
        Me.HelpProvider1.SetShowHelp(Me.BtnOK, CType(resources.GetObject("BtnOK.ShowHelp"), Boolean))
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'Immobilien_Verwaltung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.LvDrucken)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Immobilien_Verwaltung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.PanZaehler.ResumeLayout(False)
        Me.PanZaehler.PerformLayout()
        Me.PanAusgabe.ResumeLayout(False)
        Me.PanAusgabe.PerformLayout()
        Me.PanStammdaten.ResumeLayout(False)
        Me.VSTab1.ResumeLayout(False)
        Me.TPObjekt.ResumeLayout(False)
        Me.TPObjekt.PerformLayout()
        Me.TPWerte.ResumeLayout(False)
        Me.TPWerte.PerformLayout()
        Me.TPAusstattung.ResumeLayout(False)
        Me.TPAusstattung.PerformLayout()
        Me.TPBau.ResumeLayout(False)
        Me.TPBau.PerformLayout()
        Me.TPEnergie.ResumeLayout(False)
        Me.TPEnergie.PerformLayout()
        Me.TPBemerkungen.ResumeLayout(False)
        Me.PanEinnahmen.ResumeLayout(False)
        Me.PanEinnahmen.PerformLayout()
        Me.PanAnschaffung.ResumeLayout(False)
        Me.PanAnschaffung.PerformLayout()
        Me.PanUebersicht.ResumeLayout(False)
        Me.PanUebersicht.PerformLayout()
        Me.ScDokument.Panel1.ResumeLayout(False)
        Me.ScDokument.Panel2.ResumeLayout(False)
        CType(Me.ScDokument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScDokument.ResumeLayout(False)
        Me.PanDokument.ResumeLayout(False)
        Me.PanDokument.PerformLayout()
        Me.TabDokument.ResumeLayout(False)
        Me.PagDokumentNeu.ResumeLayout(False)
        Me.PagDokumentNeu.PerformLayout()
        Me.PagDokument.ResumeLayout(False)
        CType(Me.WvBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicDokument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanDokumente.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanAbrechnungen.ResumeLayout(False)
        Me.PanAbrechnungen.PerformLayout()
        Me.PanZaehlerGrafik.ResumeLayout(False)
        CType(Me.ChZaehler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
