Partial Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    'Die InitializeComponent-Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten der folgenden Prozedur ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Kurseverwaltung))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.txtSplittingfaktor.Name = "txtSplittingfaktor"
        Me.HelpProvider1.SetShowHelp(Me.txtSplittingfaktor, CType(resources.GetObject("txtSplittingfaktor.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.txtSplittingfaktor, resources.GetString("txtSplittingfaktor.ToolTip"))
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblKurspflegedatum, "lblKurspflegedatum")
        Me.lblKurspflegedatum.ForeColor = System.Drawing.Color.Yellow
        Me.lblKurspflegedatum.Name = "lblKurspflegedatum"
        Me.HelpProvider1.SetShowHelp(Me.lblKurspflegedatum, CType(resources.GetObject("lblKurspflegedatum.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lblDividendeDatum, "lblDividendeDatum")
        Me.lblDividendeDatum.ForeColor = System.Drawing.Color.White
        Me.lblDividendeDatum.Name = "lblDividendeDatum"
        Me.HelpProvider1.SetShowHelp(Me.lblDividendeDatum, CType(resources.GetObject("lblDividendeDatum.ShowHelp"), Boolean))
        Me.TxtBuchwert.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBuchwert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBuchwert.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtBuchwert, "TxtBuchwert")
        Me.TxtBuchwert.Name = "TxtBuchwert"
        Me.HelpProvider1.SetShowHelp(Me.TxtBuchwert, CType(resources.GetObject("TxtBuchwert.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtBuchwert, resources.GetString("TxtBuchwert.ToolTip"))
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        Me.CboSpekulation.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.CboSpekulation, "CboSpekulation")
        Me.CboSpekulation.ForeColor = System.Drawing.Color.Yellow
        Me.CboSpekulation.FormattingEnabled = True
        Me.CboSpekulation.Name = "CboSpekulation"
        Me.HelpProvider1.SetShowHelp(Me.CboSpekulation, CType(resources.GetObject("CboSpekulation.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.CboSpekulation, resources.GetString("CboSpekulation.ToolTip"))
        resources.ApplyResources(Me.TxtLetzteMeldung, "TxtLetzteMeldung")
        Me.TxtLetzteMeldung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLetzteMeldung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLetzteMeldung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLetzteMeldung.Name = "TxtLetzteMeldung"
        Me.HelpProvider1.SetShowHelp(Me.TxtLetzteMeldung, CType(resources.GetObject("TxtLetzteMeldung.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtLetzteMeldung, resources.GetString("TxtLetzteMeldung.ToolTip"))
        Me.TxtBoersenwert.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBoersenwert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBoersenwert.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtBoersenwert, "TxtBoersenwert")
        Me.TxtBoersenwert.Name = "TxtBoersenwert"
        Me.HelpProvider1.SetShowHelp(Me.TxtBoersenwert, CType(resources.GetObject("TxtBoersenwert.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtBoersenwert, resources.GetString("TxtBoersenwert.ToolTip"))
        Me.TxtMarktkapitalisierung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtMarktkapitalisierung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMarktkapitalisierung.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtMarktkapitalisierung, "TxtMarktkapitalisierung")
        Me.TxtMarktkapitalisierung.Name = "TxtMarktkapitalisierung"
        Me.HelpProvider1.SetShowHelp(Me.TxtMarktkapitalisierung, CType(resources.GetObject("TxtMarktkapitalisierung.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtMarktkapitalisierung, resources.GetString("TxtMarktkapitalisierung.ToolTip"))
        Me.TxtNettoKonzernumsatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtNettoKonzernumsatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNettoKonzernumsatz.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtNettoKonzernumsatz, "TxtNettoKonzernumsatz")
        Me.TxtNettoKonzernumsatz.Name = "TxtNettoKonzernumsatz"
        Me.HelpProvider1.SetShowHelp(Me.TxtNettoKonzernumsatz, CType(resources.GetObject("TxtNettoKonzernumsatz.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtNettoKonzernumsatz, resources.GetString("TxtNettoKonzernumsatz.ToolTip"))
        Me.TxtStreubesitz.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStreubesitz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtStreubesitz.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtStreubesitz, "TxtStreubesitz")
        Me.TxtStreubesitz.Name = "TxtStreubesitz"
        Me.HelpProvider1.SetShowHelp(Me.TxtStreubesitz, CType(resources.GetObject("TxtStreubesitz.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtStreubesitz, resources.GetString("TxtStreubesitz.ToolTip"))
        Me.TxtStammkapital.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtStammkapital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtStammkapital.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtStammkapital, "TxtStammkapital")
        Me.TxtStammkapital.Name = "TxtStammkapital"
        Me.HelpProvider1.SetShowHelp(Me.TxtStammkapital, CType(resources.GetObject("TxtStammkapital.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtStammkapital, resources.GetString("TxtStammkapital.ToolTip"))
        Me.TxtCashflow.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtCashflow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashflow.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtCashflow, "TxtCashflow")
        Me.TxtCashflow.Name = "TxtCashflow"
        Me.HelpProvider1.SetShowHelp(Me.TxtCashflow, CType(resources.GetObject("TxtCashflow.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtCashflow, resources.GetString("TxtCashflow.ToolTip"))
        Me.TxtGewinn.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtGewinn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGewinn.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtGewinn, "TxtGewinn")
        Me.TxtGewinn.Name = "TxtGewinn"
        Me.HelpProvider1.SetShowHelp(Me.TxtGewinn, CType(resources.GetObject("TxtGewinn.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtGewinn, resources.GetString("TxtGewinn.ToolTip"))
        Me.TxtDividende.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDividende.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDividende.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtDividende, "TxtDividende")
        Me.TxtDividende.Name = "TxtDividende"
        Me.HelpProvider1.SetShowHelp(Me.TxtDividende, CType(resources.GetObject("TxtDividende.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtDividende, resources.GetString("TxtDividende.ToolTip"))
        resources.ApplyResources(Me.Label33a, "Label33a")
        Me.Label33a.ForeColor = System.Drawing.Color.White
        Me.Label33a.Name = "Label33a"
        Me.HelpProvider1.SetShowHelp(Me.Label33a, CType(resources.GetObject("Label33a.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label30a, "Label30a")
        Me.Label30a.ForeColor = System.Drawing.Color.White
        Me.Label30a.Name = "Label30a"
        Me.HelpProvider1.SetShowHelp(Me.Label30a, CType(resources.GetObject("Label30a.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label35a, "Label35a")
        Me.Label35a.ForeColor = System.Drawing.Color.White
        Me.Label35a.Name = "Label35a"
        Me.HelpProvider1.SetShowHelp(Me.Label35a, CType(resources.GetObject("Label35a.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label34a, "Label34a")
        Me.Label34a.ForeColor = System.Drawing.Color.White
        Me.Label34a.Name = "Label34a"
        Me.HelpProvider1.SetShowHelp(Me.Label34a, CType(resources.GetObject("Label34a.ShowHelp"), Boolean))
        resources.ApplyResources(Me.RtbAnmerkungen, "RtbAnmerkungen")
        Me.RtbAnmerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RtbAnmerkungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RtbAnmerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.RtbAnmerkungen.Name = "RtbAnmerkungen"
        Me.HelpProvider1.SetShowHelp(Me.RtbAnmerkungen, CType(resources.GetObject("RtbAnmerkungen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.RtbAnmerkungen, resources.GetString("RtbAnmerkungen.ToolTip"))
        Me.TxtVermGebuehren.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtVermGebuehren.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVermGebuehren.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtVermGebuehren, "TxtVermGebuehren")
        Me.TxtVermGebuehren.Name = "TxtVermGebuehren"
        Me.HelpProvider1.SetShowHelp(Me.TxtVermGebuehren, CType(resources.GetObject("TxtVermGebuehren.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtVermGebuehren, resources.GetString("TxtVermGebuehren.ToolTip"))
        Me.TxtAusgabeaufschlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtAusgabeaufschlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAusgabeaufschlag.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtAusgabeaufschlag, "TxtAusgabeaufschlag")
        Me.TxtAusgabeaufschlag.Name = "TxtAusgabeaufschlag"
        Me.HelpProvider1.SetShowHelp(Me.TxtAusgabeaufschlag, CType(resources.GetObject("TxtAusgabeaufschlag.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtAusgabeaufschlag, resources.GetString("TxtAusgabeaufschlag.ToolTip"))
        Me.TxtNaechsteHV.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtNaechsteHV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNaechsteHV.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtNaechsteHV, "TxtNaechsteHV")
        Me.TxtNaechsteHV.Name = "TxtNaechsteHV"
        Me.HelpProvider1.SetShowHelp(Me.TxtNaechsteHV, CType(resources.GetObject("TxtNaechsteHV.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtNaechsteHV, resources.GetString("TxtNaechsteHV.ToolTip"))
        Me.TxtLetzteHV.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLetzteHV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLetzteHV.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtLetzteHV, "TxtLetzteHV")
        Me.TxtLetzteHV.Name = "TxtLetzteHV"
        Me.HelpProvider1.SetShowHelp(Me.TxtLetzteHV, CType(resources.GetObject("TxtLetzteHV.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtLetzteHV, resources.GetString("TxtLetzteHV.ToolTip"))
        Me.TxtEmissionsjahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEmissionsjahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEmissionsjahr.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtEmissionsjahr, "TxtEmissionsjahr")
        Me.TxtEmissionsjahr.Name = "TxtEmissionsjahr"
        Me.HelpProvider1.SetShowHelp(Me.TxtEmissionsjahr, CType(resources.GetObject("TxtEmissionsjahr.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtEmissionsjahr, resources.GetString("TxtEmissionsjahr.ToolTip"))
        Me.txtInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtInfo, "txtInfo")
        Me.txtInfo.ForeColor = System.Drawing.Color.Yellow
        Me.txtInfo.Name = "txtInfo"
        Me.HelpProvider1.SetShowHelp(Me.txtInfo, CType(resources.GetObject("txtInfo.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.txtInfo, resources.GetString("txtInfo.ToolTip"))
        resources.ApplyResources(Me.lblAktienNummer, "lblAktienNummer")
        Me.lblAktienNummer.BackColor = System.Drawing.Color.Transparent
        Me.lblAktienNummer.ForeColor = System.Drawing.Color.White
        Me.lblAktienNummer.Name = "lblAktienNummer"
        Me.HelpProvider1.SetShowHelp(Me.lblAktienNummer, CType(resources.GetObject("lblAktienNummer.ShowHelp"), Boolean))
        resources.ApplyResources(Me.LblAktienNummerTitel, "LblAktienNummerTitel")
        Me.LblAktienNummerTitel.BackColor = System.Drawing.Color.Transparent
        Me.LblAktienNummerTitel.Name = "LblAktienNummerTitel"
        resources.ApplyResources(Me.TxtHomepage, "TxtHomepage")
        Me.TxtHomepage.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtHomepage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtHomepage.ForeColor = System.Drawing.Color.Yellow
        Me.TxtHomepage.Name = "TxtHomepage"
        Me.HelpProvider1.SetShowHelp(Me.TxtHomepage, CType(resources.GetObject("TxtHomepage.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.TxtHomepage, resources.GetString("TxtHomepage.ToolTip"))
        ' The master data's fields, the search and filter fields, the list and the overview's labels take
        ' their places on their pages from the resources.
        resources.ApplyResources(Me.TxtAktie, "TxtAktie")
        resources.ApplyResources(Me.lblGesellschaft, "lblGesellschaft")
        resources.ApplyResources(Me.LblKategorie, "LblKategorie")
        resources.ApplyResources(Me.TxtSuchen, "TxtSuchen")
        resources.ApplyResources(Me.LbAktienliste, "LbAktienliste")
        resources.ApplyResources(Me.txtWKN, "txtWKN")
        resources.ApplyResources(Me.txtISIN, "txtISIN")
        resources.ApplyResources(Me.txtTicker, "txtTicker")
        resources.ApplyResources(Me.cboArt, "cboArt")
        resources.ApplyResources(Me.cboFilterArt, "cboFilterArt")
        resources.ApplyResources(Me.cboFilterMarkt, "cboFilterMarkt")
        resources.ApplyResources(Me.Label2, "Label2")
        resources.ApplyResources(Me.Label3, "Label3")
        resources.ApplyResources(Me.BtnInternet, "BtnInternet")
        resources.ApplyResources(Me.Label5, "Label5")
        resources.ApplyResources(Me.Label6, "Label6")
        resources.ApplyResources(Me.Währung, "Währung")
        resources.ApplyResources(Me.Combo9, "Combo9")
        resources.ApplyResources(Me.PanAktuellUnsichtbar, "PanAktuellUnsichtbar")
        resources.ApplyResources(Me.rtbLogo, "rtbLogo")
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        resources.ApplyResources(Me.LblDifferenz, "LblDifferenz")
        resources.ApplyResources(Me.LblDatumAktuell, "LblDatumAktuell")
        resources.ApplyResources(Me.LblDatumVortag, "LblDatumVortag")
        resources.ApplyResources(Me.LblKursAktuellWaehrung, "LblKursAktuellWaehrung")
        resources.ApplyResources(Me.LblVortagesDatum, "LblVortagesDatum")
        resources.ApplyResources(Me.LblKursAktuell, "LblKursAktuell")
        resources.ApplyResources(Me.LblKursdatum, "LblKursdatum")
        resources.ApplyResources(Me.ChartAktuell, "ChartAktuell")
        resources.ApplyResources(Me.LblVortageskurs, "LblVortageskurs")
        resources.ApplyResources(Me.LblKursVortag, "LblKursVortag")
        resources.ApplyResources(Me.LblDifferenzProzent, "LblDifferenzProzent")
        resources.ApplyResources(Me.LblAktuellerKurs, "LblAktuellerKurs")
        resources.ApplyResources(Me.BtnDepotverwaltungUebernehmen, "BtnDepotverwaltungUebernehmen")
        resources.ApplyResources(Me.BtnChartvergleichUebernehmen, "BtnChartvergleichUebernehmen")
        resources.ApplyResources(Me.pan52Wochen, "pan52Wochen")
        resources.ApplyResources(Me.ChartGleich, "ChartGleich")
        resources.ApplyResources(Me.Label16, "Label16")
        resources.ApplyResources(Me.ChartAuf, "ChartAuf")
        resources.ApplyResources(Me.ChartAb, "ChartAb")
        resources.ApplyResources(Me.txtSuchname, "txtSuchname")
        resources.ApplyResources(Me.txtTicker2, "txtTicker2")
        resources.ApplyResources(Me.ChkLoeschschutzKurseNachrichten, "ChkLoeschschutzKurseNachrichten")
        resources.ApplyResources(Me.Label20, "Label20")
        resources.ApplyResources(Me.Label19, "Label19")
        resources.ApplyResources(Me.Label18, "Label18")
        resources.ApplyResources(Me.Label17, "Label17")
        resources.ApplyResources(Me.cboSegment, "cboSegment")
        resources.ApplyResources(Me.cboSegment2, "cboSegment2")
        resources.ApplyResources(Me.cboSegment3, "cboSegment3")
        resources.ApplyResources(Me.cboBranche, "cboBranche")
        resources.ApplyResources(Me.txtSplittingfaktor, "txtSplittingfaktor")
        Me.btnTagesEntwicklung.BackColor = System.Drawing.Color.Transparent
        Me.btnTagesEntwicklung.Image = My.Resources.Resources.grKursFavoriten
        resources.ApplyResources(Me.btnTagesEntwicklung, "btnTagesEntwicklung")
        Me.btnTagesEntwicklung.Name = "btnTagesEntwicklung"
        Me.HelpProvider1.SetShowHelp(Me.btnTagesEntwicklung, CType(resources.GetObject("btnTagesEntwicklung.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnTagesEntwicklung, resources.GetString("btnTagesEntwicklung.ToolTip"))
        Me.btnTagesEntwicklung.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.chaHistory, "chaHistory")
        Me.chaHistory.BackColor = System.Drawing.Color.Black
        Me.chaHistory.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.chaHistory.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.chaHistory.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.chaHistory.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chaHistory.BorderlineWidth = 2
        Me.chaHistory.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.chaHistory.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea1.Area3DStyle.Inclination = 15
        ChartArea1.Area3DStyle.IsClustered = True
        ChartArea1.Area3DStyle.IsRightAngleAxes = False
        ChartArea1.Area3DStyle.Perspective = 10
        ChartArea1.Area3DStyle.Rotation = 10
        ChartArea1.Area3DStyle.WallWidth = 0
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea1.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea1.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea1.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea1.BackColor = System.Drawing.Color.Black
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea1.BackSecondaryColor = System.Drawing.Color.DimGray
        ChartArea1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.CursorX.IsUserEnabled = True
        ChartArea1.CursorX.IsUserSelectionEnabled = True
        ChartArea1.CursorY.IsUserEnabled = True
        ChartArea1.CursorY.IsUserSelectionEnabled = True
        ChartArea1.Name = "Kurs"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 62.0!
        ChartArea1.Position.Width = 92.0!
        ChartArea1.Position.X = 1.0!
        ChartArea1.Position.Y = 10.0!
        ChartArea1.ShadowColor = System.Drawing.Color.Transparent
        ChartArea2.AlignWithChartArea = "Kurs"
        ChartArea2.Area3DStyle.Inclination = 15
        ChartArea2.Area3DStyle.IsClustered = True
        ChartArea2.Area3DStyle.IsRightAngleAxes = False
        ChartArea2.Area3DStyle.Perspective = 10
        ChartArea2.Area3DStyle.Rotation = 10
        ChartArea2.Area3DStyle.WallWidth = 0
        ChartArea2.AxisY.TitleForeColor = System.Drawing.Color.White
        ChartArea2.AxisY2.TitleForeColor = System.Drawing.Color.White
        ChartArea2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(228, Byte), Integer))
        ChartArea2.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea2.BackSecondaryColor = System.Drawing.Color.White
        ChartArea2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.Name = "Umsatz"
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 25.0!
        ChartArea2.Position.Width = 92.0!
        ChartArea2.Position.X = 1.0!
        ChartArea2.Position.Y = 71.0!
        ChartArea2.ShadowColor = System.Drawing.Color.Transparent
        Me.chaHistory.ChartAreas.Add(ChartArea1)
        Me.chaHistory.ChartAreas.Add(ChartArea2)
        Legend1.Alignment = System.Drawing.StringAlignment.Far
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.DockedToChartArea = "Kurs"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Legend1.IsDockedInsideChartArea = False
        Legend1.IsTextAutoFit = False
        Legend1.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend1.Name = "Legende"
        Me.chaHistory.Legends.Add(Legend1)
        Me.chaHistory.Name = "chaHistory"
        Series1.ChartArea = "Kurs"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Stock
        Series1.IsVisibleInLegend = False
        Series1.Legend = "Legende"
        Series1.Name = "Kurs"
        Series1.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series1.YValuesPerPoint = 4
        Series2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Series2.ChartArea = "Umsatz"
        Series2.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(10, Byte), Integer))
        Series2.IsVisibleInLegend = False
        Series2.Legend = "Legende"
        Series2.Name = "Umsatz"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series3.ChartArea = "Kurs"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.IsVisibleInLegend = False
        Series3.Legend = "Legende"
        Series3.Name = "30Tage"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series3.YValuesPerPoint = 4
        Me.chaHistory.Series.Add(Series1)
        Me.chaHistory.Series.Add(Series2)
        Me.chaHistory.Series.Add(Series3)
        Me.HelpProvider1.SetShowHelp(Me.chaHistory, CType(resources.GetObject("chaHistory.ShowHelp"), Boolean))
        Title1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title1.Name = "Title1"
        Title1.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title1.ShadowOffset = 3
        Me.chaHistory.Titles.Add(Title1)
        Me.cboZeitraum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboZeitraum, "cboZeitraum")
        Me.cboZeitraum.ForeColor = System.Drawing.Color.White
        Me.cboZeitraum.FormattingEnabled = True
        Me.cboZeitraum.Name = "cboZeitraum"
        Me.HelpProvider1.SetShowHelp(Me.cboZeitraum, CType(resources.GetObject("cboZeitraum.ShowHelp"), Boolean))
        Me.btnKurseRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnKurseRefresh.Image = My.Resources.Resources._16refresh
        resources.ApplyResources(Me.btnKurseRefresh, "btnKurseRefresh")
        Me.btnKurseRefresh.Name = "btnKurseRefresh"
        Me.HelpProvider1.SetShowHelp(Me.btnKurseRefresh, CType(resources.GetObject("btnKurseRefresh.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.btnKurseRefresh, resources.GetString("btnKurseRefresh.ToolTip"))
        Me.btnKurseRefresh.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Name = "Label65"
        Me.HelpProvider1.SetShowHelp(Me.Label65, CType(resources.GetObject("Label65.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Name = "Label64"
        Me.HelpProvider1.SetShowHelp(Me.Label64, CType(resources.GetObject("Label64.ShowHelp"), Boolean))
        resources.ApplyResources(Me.dtpZeitraumBis, "dtpZeitraumBis")
        Me.dtpZeitraumBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpZeitraumBis.Name = "dtpZeitraumBis"
        Me.HelpProvider1.SetShowHelp(Me.dtpZeitraumBis, CType(resources.GetObject("dtpZeitraumBis.ShowHelp"), Boolean))
        resources.ApplyResources(Me.dtpZeitraumVon, "dtpZeitraumVon")
        Me.dtpZeitraumVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpZeitraumVon.Name = "dtpZeitraumVon"
        Me.HelpProvider1.SetShowHelp(Me.dtpZeitraumVon, CType(resources.GetObject("dtpZeitraumVon.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lbKurs, "lbKurs")
        Me.lbKurs.BackColor = System.Drawing.Color.Transparent
        Me.lbKurs.Controls.Add(Me.cboWaehrungHK)
        Me.lbKurs.Controls.Add(Me.panHochTiefWerte)
        Me.lbKurs.Controls.Add(Me.Label68)
        Me.lbKurs.Controls.Add(Me.Label43)
        Me.lbKurs.Controls.Add(Me.txtSplittingfaktorKurs)
        Me.lbKurs.Controls.Add(Me.txtProvider)
        Me.lbKurs.Controls.Add(Me.dtpDatumKurs)
        Me.lbKurs.Controls.Add(Me.Label42)
        Me.lbKurs.Controls.Add(Me.txtLow)
        Me.lbKurs.Controls.Add(Me.Label67)
        Me.lbKurs.Controls.Add(Me.Button9)
        Me.lbKurs.Controls.Add(Me.txtHigh)
        Me.lbKurs.Controls.Add(Me.Label51)
        Me.lbKurs.Controls.Add(Me.Label49)
        Me.lbKurs.Controls.Add(Me.Label66)
        Me.lbKurs.Controls.Add(Me.lbSplittingfaktorKurs)
        Me.lbKurs.Controls.Add(Me.Label48)
        Me.lbKurs.Controls.Add(Me.txtOpen)
        Me.lbKurs.Controls.Add(Me.Label50)
        Me.lbKurs.Controls.Add(Me.txtClose)
        Me.lbKurs.Controls.Add(Me.Label45)
        Me.lbKurs.Controls.Add(Me.Label52a)
        Me.lbKurs.Controls.Add(Me.Label21)
        Me.lbKurs.Controls.Add(Me.txtUmsatzKurs)
        Me.lbKurs.Controls.Add(Me.Label46)
        Me.lbKurs.Name = "lbKurs"
        Me.HelpProvider1.SetShowHelp(Me.lbKurs, CType(resources.GetObject("lbKurs.ShowHelp"), Boolean))
        resources.ApplyResources(Me.cboWaehrungHK, "cboWaehrungHK")
        Me.cboWaehrungHK.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboWaehrungHK.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungHK.FormattingEnabled = True
        Me.cboWaehrungHK.Name = "cboWaehrungHK"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungHK, CType(resources.GetObject("cboWaehrungHK.ShowHelp"), Boolean))
        resources.ApplyResources(Me.panHochTiefWerte, "panHochTiefWerte")
        Me.panHochTiefWerte.Controls.Add(Me.Label53)
        Me.panHochTiefWerte.Controls.Add(Me.Label47)
        Me.panHochTiefWerte.Controls.Add(Me.Label49a)
        Me.panHochTiefWerte.Controls.Add(Me.lblHoch52)
        Me.panHochTiefWerte.Controls.Add(Me.lblTief52Datum)
        Me.panHochTiefWerte.Controls.Add(Me.lblTief52)
        Me.panHochTiefWerte.Controls.Add(Me.lblHoch52Datum)
        Me.panHochTiefWerte.Name = "panHochTiefWerte"
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label49a, "Label49a")
        Me.Label49a.ForeColor = System.Drawing.Color.White
        Me.Label49a.Name = "Label49a"
        Me.HelpProvider1.SetShowHelp(Me.Label49a, CType(resources.GetObject("Label49a.ShowHelp"), Boolean))
        Me.lblHoch52.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblHoch52, "lblHoch52")
        Me.lblHoch52.Name = "lblHoch52"
        Me.HelpProvider1.SetShowHelp(Me.lblHoch52, CType(resources.GetObject("lblHoch52.ShowHelp"), Boolean))
        Me.lblTief52Datum.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblTief52Datum, "lblTief52Datum")
        Me.lblTief52Datum.Name = "lblTief52Datum"
        Me.HelpProvider1.SetShowHelp(Me.lblTief52Datum, CType(resources.GetObject("lblTief52Datum.ShowHelp"), Boolean))
        Me.lblTief52.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblTief52, "lblTief52")
        Me.lblTief52.Name = "lblTief52"
        Me.HelpProvider1.SetShowHelp(Me.lblTief52, CType(resources.GetObject("lblTief52.ShowHelp"), Boolean))
        Me.lblHoch52Datum.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.lblHoch52Datum, "lblHoch52Datum")
        Me.lblHoch52Datum.Name = "lblHoch52Datum"
        Me.HelpProvider1.SetShowHelp(Me.lblHoch52Datum, CType(resources.GetObject("lblHoch52Datum.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        Me.HelpProvider1.SetShowHelp(Me.Label68, CType(resources.GetObject("Label68.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        resources.ApplyResources(Me.txtSplittingfaktorKurs, "txtSplittingfaktorKurs")
        Me.txtSplittingfaktorKurs.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtSplittingfaktorKurs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSplittingfaktorKurs.ForeColor = System.Drawing.Color.Yellow
        Me.txtSplittingfaktorKurs.Name = "txtSplittingfaktorKurs"
        Me.HelpProvider1.SetShowHelp(Me.txtSplittingfaktorKurs, CType(resources.GetObject("txtSplittingfaktorKurs.ShowHelp"), Boolean))
        resources.ApplyResources(Me.txtProvider, "txtProvider")
        Me.txtProvider.ForeColor = System.Drawing.Color.White
        Me.txtProvider.Name = "txtProvider"
        Me.HelpProvider1.SetShowHelp(Me.txtProvider, CType(resources.GetObject("txtProvider.ShowHelp"), Boolean))
        resources.ApplyResources(Me.dtpDatumKurs, "dtpDatumKurs")
        Me.dtpDatumKurs.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatumKurs.Name = "dtpDatumKurs"
        Me.HelpProvider1.SetShowHelp(Me.dtpDatumKurs, CType(resources.GetObject("dtpDatumKurs.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        resources.ApplyResources(Me.txtLow, "txtLow")
        Me.txtLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLow.ForeColor = System.Drawing.Color.Yellow
        Me.txtLow.Name = "txtLow"
        Me.HelpProvider1.SetShowHelp(Me.txtLow, CType(resources.GetObject("txtLow.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.Image = My.Resources.Resources._16date
        Me.Button9.Name = "Button9"
        Me.HelpProvider1.SetShowHelp(Me.Button9, CType(resources.GetObject("Button9.ShowHelp"), Boolean))
        Me.Button9.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.txtHigh, "txtHigh")
        Me.txtHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHigh.ForeColor = System.Drawing.Color.Yellow
        Me.txtHigh.Name = "txtHigh"
        Me.HelpProvider1.SetShowHelp(Me.txtHigh, CType(resources.GetObject("txtHigh.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.ForeColor = System.Drawing.Color.Yellow
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Name = "Label66"
        Me.HelpProvider1.SetShowHelp(Me.Label66, CType(resources.GetObject("Label66.ShowHelp"), Boolean))
        resources.ApplyResources(Me.lbSplittingfaktorKurs, "lbSplittingfaktorKurs")
        Me.lbSplittingfaktorKurs.Name = "lbSplittingfaktorKurs"
        Me.HelpProvider1.SetShowHelp(Me.lbSplittingfaktorKurs, CType(resources.GetObject("lbSplittingfaktorKurs.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
        resources.ApplyResources(Me.txtOpen, "txtOpen")
        Me.txtOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOpen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpen.ForeColor = System.Drawing.Color.Yellow
        Me.txtOpen.Name = "txtOpen"
        Me.HelpProvider1.SetShowHelp(Me.txtOpen, CType(resources.GetObject("txtOpen.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"), Boolean))
        resources.ApplyResources(Me.txtClose, "txtClose")
        Me.txtClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClose.ForeColor = System.Drawing.Color.Yellow
        Me.txtClose.Name = "txtClose"
        Me.HelpProvider1.SetShowHelp(Me.txtClose, CType(resources.GetObject("txtClose.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label52a, "Label52a")
        Me.Label52a.Name = "Label52a"
        Me.HelpProvider1.SetShowHelp(Me.Label52a, CType(resources.GetObject("Label52a.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        resources.ApplyResources(Me.txtUmsatzKurs, "txtUmsatzKurs")
        Me.txtUmsatzKurs.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtUmsatzKurs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUmsatzKurs.ForeColor = System.Drawing.Color.Yellow
        Me.txtUmsatzKurs.Name = "txtUmsatzKurs"
        Me.HelpProvider1.SetShowHelp(Me.txtUmsatzKurs, CType(resources.GetObject("txtUmsatzKurs.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        resources.ApplyResources(Me.News_HTMLText, "News_HTMLText")
        Me.News_HTMLText.Name = "News_HTMLText"
        Me.HelpProvider1.SetShowHelp(Me.News_HTMLText, CType(resources.GetObject("News_HTMLText.ShowHelp"), Boolean))
        resources.ApplyResources(Me.RichTextBox1, "RichTextBox1")
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Yellow
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.HelpProvider1.SetShowHelp(Me.RichTextBox1, CType(resources.GetObject("RichTextBox1.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Name = "Label79"
        Me.HelpProvider1.SetShowHelp(Me.Label79, CType(resources.GetObject("Label79.ShowHelp"), Boolean))
        resources.ApplyResources(Me.LbNotizen, "LbNotizen")
        Me.LbNotizen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbNotizen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbNotizen.ForeColor = System.Drawing.Color.Yellow
        Me.LbNotizen.FormattingEnabled = True
        Me.LbNotizen.Name = "LbNotizen"
        Me.HelpProvider1.SetShowHelp(Me.LbNotizen, CType(resources.GetObject("LbNotizen.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"), Boolean))
        resources.ApplyResources(Me.RtbNotizenBemerkungen, "RtbNotizenBemerkungen")
        Me.RtbNotizenBemerkungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RtbNotizenBemerkungen.ForeColor = System.Drawing.Color.Yellow
        Me.RtbNotizenBemerkungen.Name = "RtbNotizenBemerkungen"
        Me.HelpProvider1.SetShowHelp(Me.RtbNotizenBemerkungen, CType(resources.GetObject("RtbNotizenBemerkungen.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Text8, "Text8")
        Me.Text8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text8.ForeColor = System.Drawing.Color.Yellow
        Me.Text8.Name = "Text8"
        Me.HelpProvider1.SetShowHelp(Me.Text8, CType(resources.GetObject("Text8.ShowHelp"), Boolean))
        resources.ApplyResources(Me.DtpDatumNotizen, "DtpDatumNotizen")
        Me.DtpDatumNotizen.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDatumNotizen.Name = "DtpDatumNotizen"
        Me.HelpProvider1.SetShowHelp(Me.DtpDatumNotizen, CType(resources.GetObject("DtpDatumNotizen.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"), Boolean))
        Me.txtKGVZeitraum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVZeitraum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVZeitraum.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVZeitraum, "txtKGVZeitraum")
        Me.txtKGVZeitraum.Name = "txtKGVZeitraum"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVZeitraum, CType(resources.GetObject("txtKGVZeitraum.ShowHelp"), Boolean))
        Me.txtKGVDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVDatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVDatum.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVDatum, "txtKGVDatum")
        Me.txtKGVDatum.Name = "txtKGVDatum"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVDatum, CType(resources.GetObject("txtKGVDatum.ShowHelp"), Boolean))
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        Me.HelpProvider1.SetShowHelp(Me.Label63, CType(resources.GetObject("Label63.ShowHelp"), Boolean))
        Me.txtKGV_KGV.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGV_KGV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGV_KGV.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGV_KGV, "txtKGV_KGV")
        Me.txtKGV_KGV.Name = "txtKGV_KGV"
        Me.HelpProvider1.SetShowHelp(Me.txtKGV_KGV, CType(resources.GetObject("txtKGV_KGV.ShowHelp"), Boolean))
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"), Boolean))
        Me.txtKGV_KCV.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGV_KCV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGV_KCV.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGV_KCV, "txtKGV_KCV")
        Me.txtKGV_KCV.Name = "txtKGV_KCV"
        Me.HelpProvider1.SetShowHelp(Me.txtKGV_KCV, CType(resources.GetObject("txtKGV_KCV.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"), Boolean))
        Me.txtKGVDividendenRendite.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVDividendenRendite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVDividendenRendite.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVDividendenRendite, "txtKGVDividendenRendite")
        Me.txtKGVDividendenRendite.Name = "txtKGVDividendenRendite"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVDividendenRendite, CType(resources.GetObject("txtKGVDividendenRendite.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"), Boolean))
        Me.txtKGVGewinnWachstum.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVGewinnWachstum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVGewinnWachstum.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVGewinnWachstum, "txtKGVGewinnWachstum")
        Me.txtKGVGewinnWachstum.Name = "txtKGVGewinnWachstum"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVGewinnWachstum, CType(resources.GetObject("txtKGVGewinnWachstum.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Name = "Label59"
        Me.HelpProvider1.SetShowHelp(Me.Label59, CType(resources.GetObject("Label59.ShowHelp"), Boolean))
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ChaBoerseHeute, "ChaBoerseHeute")
        Me.ChaBoerseHeute.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ChaBoerseHeute.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.ChaBoerseHeute.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.ChaBoerseHeute.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.ChaBoerseHeute.BorderlineWidth = 2
        Me.ChaBoerseHeute.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.ChaBoerseHeute.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
    End Sub

End Class
