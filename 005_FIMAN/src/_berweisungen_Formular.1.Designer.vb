Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.CompilerServices

Partial Class Überweisungen_Formular

    ''' <summary>
    ''' Creates the controls that the parts of this form declare. Each declared control still
    ''' Nothing is made through its WithEvents property (and named after it), so its Handles clauses
    ''' are joined. The tab pages go into TabAdresseDokument and the module panels onto the form,
    ''' where Load docks them and the menu switches between them. Each other control sits in rows in
    ''' the panel that its declaration follows (panBBAN and panIBAN share one place: SEPA_anzeigen
    ''' shows one of them). Each box has a caption beside it or a heading above its column (on the
    ''' transfer panel sender and recipient rows under IBAN/BIC or Kontonummer/BLZ), each button says
    ''' what its handler does, each list column what the code fills into it, as wide as its heading
    ''' in the lists' 12-pt font (the lists scroll sideways); the panels with lists
    ''' below their boxes scroll to them. The check box sevCheck1 is hidden: no handler and no code
    ''' reads it (Load only colours it).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Const LBfl_Suche As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly
        Dim LTyp_Form As Type = GetType(Überweisungen_Formular)
        For Each LFeld As FieldInfo In LTyp_Form.GetFields(LBfl_Suche)
            Dim LAtt_Eigenschaft = LFeld.GetCustomAttribute(Of AccessedThroughPropertyAttribute)()
            If LAtt_Eigenschaft IsNot Nothing AndAlso GetType(Component).IsAssignableFrom(LFeld.FieldType) AndAlso LFeld.GetValue(Me) Is Nothing Then
                LTyp_Form.GetProperty(LAtt_Eigenschaft.PropertyName, LBfl_Suche).SetValue(Me, Activator.CreateInstance(LFeld.FieldType))
                If TypeOf LFeld.GetValue(Me) Is Control Then CType(LFeld.GetValue(Me), Control).Name = LAtt_Eigenschaft.PropertyName
            End If
        Next

        Me.SuspendLayout()
        Me.TabAdresseDokument.TabPages.AddRange(New TabPage() {Me.PagDokument, Me.PagKostenverteilung, Me.PagSteuern})
        Me.PagDokument.Text = "Dokument" : Me.PagKostenverteilung.Text = "Kostenverteilung" : Me.PagSteuern.Text = "Steuern"
        Me.PanUebersicht.AutoScroll = True
        Me.PanUebersicht.Controls.AddRange(New Control() {Me.Label16, Me.FensterAusgabe2, Me.SplitContainer1})
        Me.Label16.Location = New Point(222, 8) : Me.Label16.Size = New Size(100, 20)
        Me.FensterAusgabe2.Location = New Point(10, 34) : Me.FensterAusgabe2.Size = New Size(120, 38)
        Me.SplitContainer1.Location = New Point(10, 78) : Me.SplitContainer1.Size = New Size(960, 520)
        Me.PanVerbindungAufbauen.Controls.AddRange(New Control() {Me.lblTitelBankverbindungAufbauen, Me.CbBankverbindung, Me.CbKontonummer, Me.txtBankCode, Me.txtUserID, Me.txtCustomerID, Me.txtTAN, Me.lblSepa, Me.lblIBAN, Me.txtIBAN, Me.lblBIC, Me.txtBIC, Me.Image12, Me.ProgressBar1, Me.lbProtokollBankverbindungAufbauen, Me.Label40, Me.Label25, Me.Label20, Me.Label22, Me.Label24, Me.Label12, Me.Label30})
        Me.lblTitelBankverbindungAufbauen.Location = New Point(10, 2) : Me.lblTitelBankverbindungAufbauen.Size = New Size(960, 34) : Me.lblTitelBankverbindungAufbauen.Text = "Bankverbindung aufbauen"
        Me.CbBankverbindung.Location = New Point(134, 38) : Me.CbBankverbindung.Size = New Size(200, 21)
        Me.CbKontonummer.Location = New Point(448, 38) : Me.CbKontonummer.Size = New Size(200, 21)
        Me.txtBankCode.Location = New Point(134, 65) : Me.txtBankCode.Size = New Size(150, 20)
        Me.txtUserID.Location = New Point(420, 65) : Me.txtUserID.Size = New Size(150, 20)
        Me.txtCustomerID.Location = New Point(660, 65) : Me.txtCustomerID.Size = New Size(150, 20)
        Me.txtTAN.Location = New Point(790, 91) : Me.txtTAN.Size = New Size(180, 20)
        Me.lblSepa.Location = New Point(10, 91) : Me.lblSepa.Size = New Size(100, 20) : Me.lblSepa.Text = "SEPA-Daten:"
        Me.lblIBAN.Location = New Point(116, 91) : Me.lblIBAN.Size = New Size(100, 20) : Me.lblIBAN.Text = "IBAN:"
        Me.txtIBAN.Location = New Point(222, 91) : Me.txtIBAN.Size = New Size(200, 20)
        Me.lblBIC.Location = New Point(428, 91) : Me.lblBIC.Size = New Size(100, 20) : Me.lblBIC.Text = "BIC:"
        Me.txtBIC.Location = New Point(534, 91) : Me.txtBIC.Size = New Size(200, 20)
        Me.Image12.Location = New Point(10, 117) : Me.Image12.Size = New Size(32, 32)
        Me.ProgressBar1.Location = New Point(48, 117) : Me.ProgressBar1.Size = New Size(300, 20)
        Me.lbProtokollBankverbindungAufbauen.Location = New Point(10, 172) : Me.lbProtokollBankverbindungAufbauen.Size = New Size(960, 183)
        Me.Label40.Location = New Point(10, 41) : Me.Label40.Size = New Size(124, 16) : Me.Label40.Text = "Bankverbindung:"
        Me.Label25.Location = New Point(344, 41) : Me.Label25.Size = New Size(104, 16) : Me.Label25.Text = "Kontonummer:"
        Me.Label20.Location = New Point(10, 68) : Me.Label20.Size = New Size(124, 16) : Me.Label20.Text = "Bankleitzahl:"
        Me.Label22.Location = New Point(294, 68) : Me.Label22.Size = New Size(126, 16) : Me.Label22.Text = "Benutzerkennung:"
        Me.Label24.Location = New Point(580, 68) : Me.Label24.Size = New Size(80, 16) : Me.Label24.Text = "Kunden-ID:"
        Me.Label12.Location = New Point(744, 94) : Me.Label12.Size = New Size(44, 16) : Me.Label12.Text = "TAN:"
        Me.Label30.Location = New Point(10, 152) : Me.Label30.Size = New Size(200, 18) : Me.Label30.Text = "Protokoll:"
        Me.PanUeberweisung.Controls.AddRange(New Control() {Me.lblTitelUeberweisungen, Me.cboKreditinstitutAuftraggeber, Me.cboVerfahren, Me.chkTransaktionDurchfuehren, Me.chkSEPA, Me.panBBAN, Me.panIBAN, Me.panEmpfaenger, Me.txtBetrag, Me.Währung, Me.DTPTerminDatum, Me.txtBeleg, Me.txtVerw1, Me.txtVerw2, Me.chkSepaSammelueberweisung, Me.txtVerw3, Me.txtVerw4, Me.chkBuchungBeiUeberweisungDurchfuehren, Me.lbBuchung, Me.CboKontoSoll_Erstellung, Me.btnKontoSoll, Me.CboKontoHaben_Erstellung, Me.btnKontoHaben, Me.CbTerminBuchen, Me.DtpOPTermin, Me.CboKontoSoll_Ausgleich, Me.CboKontoHaben_Ausgleich, Me.Label18, Me.cboSortierung, Me.FensterAusgabe1, Me.Picture2, Me.TabAdresseDokument, Me.LvUeberweisungen, Me.LvAusstehendeUeberweisungen, Me.Label4, Me.Label3, Me.Label2, Me.Label60, Me.Label61, Me.Label58, Me.Label56, Me.Label44, Me.Label45, Me.Label13})
        Me.PanUeberweisung.AutoScroll = True
        Me.lblTitelUeberweisungen.Location = New Point(10, 2) : Me.lblTitelUeberweisungen.Size = New Size(960, 34) : Me.lblTitelUeberweisungen.Text = "Überweisungen"
        Me.cboKreditinstitutAuftraggeber.Location = New Point(144, 38) : Me.cboKreditinstitutAuftraggeber.Size = New Size(180, 21)
        Me.cboVerfahren.Location = New Point(400, 38) : Me.cboVerfahren.Size = New Size(200, 21)
        Me.chkTransaktionDurchfuehren.Location = New Point(612, 38) : Me.chkTransaktionDurchfuehren.Size = New Size(190, 20) : Me.chkTransaktionDurchfuehren.Text = "Transaktion durchführen"
        Me.chkSEPA.Location = New Point(808, 38) : Me.chkSEPA.Size = New Size(80, 20) : Me.chkSEPA.Text = "SEPA"
        Me.panBBAN.Location = New Point(10, 64) : Me.panBBAN.Size = New Size(590, 70)
        Me.panIBAN.Location = New Point(10, 64) : Me.panIBAN.Size = New Size(590, 70)
        Me.panEmpfaenger.Location = New Point(10, 136) : Me.panEmpfaenger.Size = New Size(960, 28)
        Me.txtBetrag.Location = New Point(64, 168) : Me.txtBetrag.Size = New Size(110, 20)
        Me.Währung.Location = New Point(246, 168) : Me.Währung.Size = New Size(80, 21)
        Me.DTPTerminDatum.Location = New Point(392, 168) : Me.DTPTerminDatum.Size = New Size(200, 20)
        Me.txtBeleg.Location = New Point(651, 168) : Me.txtBeleg.Size = New Size(150, 20)
        Me.txtVerw1.Location = New Point(10, 212) : Me.txtVerw1.Size = New Size(270, 20)
        Me.txtVerw2.Location = New Point(290, 212) : Me.txtVerw2.Size = New Size(270, 20)
        Me.chkSepaSammelueberweisung.Location = New Point(580, 212) : Me.chkSepaSammelueberweisung.Size = New Size(200, 20) : Me.chkSepaSammelueberweisung.Text = "SEPA-Sammelüberweisung"
        Me.txtVerw3.Location = New Point(10, 238) : Me.txtVerw3.Size = New Size(270, 20)
        Me.txtVerw4.Location = New Point(290, 238) : Me.txtVerw4.Size = New Size(270, 20)
        Me.chkBuchungBeiUeberweisungDurchfuehren.Location = New Point(10, 284) : Me.chkBuchungBeiUeberweisungDurchfuehren.Size = New Size(270, 20) : Me.chkBuchungBeiUeberweisungDurchfuehren.Text = "Buchung bei Überweisung durchführen"
        Me.lbBuchung.Location = New Point(10, 266) : Me.lbBuchung.Size = New Size(270, 16) : Me.lbBuchung.Text = "Buchung"
        Me.CboKontoSoll_Erstellung.Location = New Point(482, 284) : Me.CboKontoSoll_Erstellung.Size = New Size(160, 21)
        Me.btnKontoSoll.Location = New Point(814, 282) : Me.btnKontoSoll.Size = New Size(85, 24) : Me.btnKontoSoll.Text = "Konto Soll"
        Me.CboKontoHaben_Erstellung.Location = New Point(648, 284) : Me.CboKontoHaben_Erstellung.Size = New Size(160, 21)
        Me.btnKontoHaben.Location = New Point(903, 282) : Me.btnKontoHaben.Size = New Size(85, 24) : Me.btnKontoHaben.Text = "Konto Haben"
        Me.CbTerminBuchen.Location = New Point(10, 310) : Me.CbTerminBuchen.Size = New Size(270, 20) : Me.CbTerminBuchen.Text = "Termin buchen"
        Me.DtpOPTermin.Location = New Point(286, 310) : Me.DtpOPTermin.Size = New Size(190, 20)
        Me.CboKontoSoll_Ausgleich.Location = New Point(482, 310) : Me.CboKontoSoll_Ausgleich.Size = New Size(160, 21)
        Me.CboKontoHaben_Ausgleich.Location = New Point(648, 310) : Me.CboKontoHaben_Ausgleich.Size = New Size(160, 21)
        Me.Label18.Location = New Point(482, 266) : Me.Label18.Size = New Size(160, 16) : Me.Label18.Text = "Soll-Konto"
        Me.Label44.Location = New Point(648, 266) : Me.Label44.Size = New Size(160, 16) : Me.Label44.Text = "Haben-Konto"
        Me.Label45.Location = New Point(286, 266) : Me.Label45.Size = New Size(190, 16) : Me.Label45.Text = "Ausgleich am"
        Me.Label13.Location = New Point(10, 341) : Me.Label13.Size = New Size(74, 16) : Me.Label13.Text = "Sortierung:"
        Me.cboSortierung.Location = New Point(84, 338) : Me.cboSortierung.Size = New Size(200, 21)
        Me.FensterAusgabe1.Location = New Point(296, 338) : Me.FensterAusgabe1.Size = New Size(120, 24)
        Me.Picture2.Location = New Point(422, 338) : Me.Picture2.Size = New Size(120, 24)
        Me.TabAdresseDokument.Location = New Point(10, 368) : Me.TabAdresseDokument.Size = New Size(320, 180)
        Me.LvUeberweisungen.Location = New Point(336, 368) : Me.LvUeberweisungen.Size = New Size(316, 180)
        Me.LvAusstehendeUeberweisungen.Location = New Point(658, 368) : Me.LvAusstehendeUeberweisungen.Size = New Size(316, 180)
        Me.Label4.Location = New Point(10, 41) : Me.Label4.Size = New Size(134, 16) : Me.Label4.Text = "Auftraggeber-Bank:"
        Me.Label3.Location = New Point(328, 41) : Me.Label3.Size = New Size(72, 16) : Me.Label3.Text = "Verfahren:"
        Me.Label2.Location = New Point(10, 171) : Me.Label2.Size = New Size(52, 16) : Me.Label2.Text = "Betrag:"
        Me.Label60.Location = New Point(178, 171) : Me.Label60.Size = New Size(66, 16) : Me.Label60.Text = "Währung:"
        Me.Label61.Location = New Point(336, 171) : Me.Label61.Size = New Size(52, 16) : Me.Label61.Text = "Termin:"
        Me.Label58.Location = New Point(602, 171) : Me.Label58.Size = New Size(45, 16) : Me.Label58.Text = "Beleg:"
        Me.Label56.Location = New Point(10, 194) : Me.Label56.Size = New Size(550, 16) : Me.Label56.Text = "Verwendungszweck (Zeilen 1–4):"
        Me.PanDurchzufUeberweisungen.AutoScroll = True
        Me.PanDurchzufUeberweisungen.Controls.AddRange(New Control() {Me.lblTitelOnlineUeberweisungen, Me.cboKontoAusfuehren, Me.DTPicker2, Me.TxtBelegDurchfuehrung, Me.btnAnmeldenAusfuehren, Me.btnAusfuehren, Me.LvDurchzufuehrendeUeberweisungen, Me.LbDurchgefuehrteUeberweisungen, Me.Label35, Me.Label5, Me.Label6a, Me.Labellalal})
        Me.lblTitelOnlineUeberweisungen.Location = New Point(10, 2) : Me.lblTitelOnlineUeberweisungen.Size = New Size(960, 34) : Me.lblTitelOnlineUeberweisungen.Text = "Online Überweisungen"
        Me.cboKontoAusfuehren.Location = New Point(94, 38) : Me.cboKontoAusfuehren.Size = New Size(200, 21)
        Me.DTPicker2.Location = New Point(358, 38) : Me.DTPicker2.Size = New Size(250, 20)
        Me.TxtBelegDurchfuehrung.Location = New Point(672, 38) : Me.TxtBelegDurchfuehrung.Size = New Size(150, 20)
        Me.Labellalal.Location = New Point(618, 41) : Me.Labellalal.Size = New Size(52, 16) : Me.Labellalal.Text = "Beleg:"
        Me.btnAnmeldenAusfuehren.Location = New Point(10, 65) : Me.btnAnmeldenAusfuehren.Size = New Size(170, 26) : Me.btnAnmeldenAusfuehren.Text = "Anmelden Ausführen"
        Me.btnAusfuehren.Location = New Point(186, 65) : Me.btnAusfuehren.Size = New Size(120, 26) : Me.btnAusfuehren.Text = "Ausführen"
        Me.LvDurchzufuehrendeUeberweisungen.Location = New Point(10, 97) : Me.LvDurchzufuehrendeUeberweisungen.Size = New Size(960, 260)
        Me.LbDurchgefuehrteUeberweisungen.Location = New Point(10, 381) : Me.LbDurchgefuehrteUeberweisungen.Size = New Size(960, 102)
        Me.Label35.Location = New Point(10, 41) : Me.Label35.Size = New Size(84, 16) : Me.Label35.Text = "HBCI-Konto:"
        Me.Label5.Location = New Point(304, 41) : Me.Label5.Size = New Size(54, 16) : Me.Label5.Text = "Datum:"
        Me.Label6a.Location = New Point(10, 363) : Me.Label6a.Size = New Size(200, 16) : Me.Label6a.Text = "Protokoll:"
        Me.PanKontoauszug.AutoScroll = True
        Me.PanKontoauszug.Controls.AddRange(New Control() {Me.lblSummeHaben, Me.lblKontoauszugBank, Me.lblKontoauszugKontonummer, Me.lblKontoauszugZeitraum, Me.lblKontoauszugKonto, Me.lblTitelKontoauszug, Me.cboKonto, Me.lblKontoNummer, Me.cboKontoNummer, Me.cboMonat, Me.LvKontoauszug, Me.LbBeleg, Me.LblKontoauszugSummeSoll, Me.LblKontoauszugSummeHaben, Me.LblKontoauszugSaldoSoll, Me.LblKontoauszugSaldoHaben, Me.Label38, Me.Label37})
        Me.lblTitelKontoauszug.Location = New Point(10, 2) : Me.lblTitelKontoauszug.Size = New Size(960, 34) : Me.lblTitelKontoauszug.Text = "Kontoauszug"
        Me.lblKontoauszugBank.Location = New Point(10, 41) : Me.lblKontoauszugBank.Size = New Size(124, 16) : Me.lblKontoauszugBank.Text = "Bankverbindung:"
        Me.cboKonto.Location = New Point(134, 38) : Me.cboKonto.Size = New Size(200, 21)
        Me.lblKontoauszugKonto.Location = New Point(344, 68) : Me.lblKontoauszugKonto.Size = New Size(54, 16) : Me.lblKontoauszugKonto.Text = "Konto:"
        Me.lblKontoNummer.Location = New Point(398, 68) : Me.lblKontoNummer.Size = New Size(150, 16)
        Me.lblKontoauszugKontonummer.Location = New Point(344, 41) : Me.lblKontoauszugKontonummer.Size = New Size(104, 16) : Me.lblKontoauszugKontonummer.Text = "Kontonummer:"
        Me.cboKontoNummer.Location = New Point(448, 38) : Me.cboKontoNummer.Size = New Size(200, 21)
        Me.lblKontoauszugZeitraum.Location = New Point(10, 68) : Me.lblKontoauszugZeitraum.Size = New Size(124, 16) : Me.lblKontoauszugZeitraum.Text = "Zeitraum:"
        Me.cboMonat.Location = New Point(134, 65) : Me.cboMonat.Size = New Size(200, 21)
        Me.LvKontoauszug.Location = New Point(10, 92) : Me.LvKontoauszug.Size = New Size(960, 273)
        Me.LvKontoauszug.Columns.Add("Nr.", 50) : Me.LvKontoauszug.Columns.Add("Wertstellung", 125) : Me.LvKontoauszug.Columns.Add("Buchungstag", 130) : Me.LvKontoauszug.Columns.Add("Beschreibung", 340) : Me.LvKontoauszug.Columns.Add("Soll", 100) : Me.LvKontoauszug.Columns.Add("Haben", 100) : Me.LvKontoauszug.Columns.Add("Währung", 97) : Me.LvKontoauszug.View = View.Details
        Me.LbBeleg.Location = New Point(10, 389) : Me.LbBeleg.Size = New Size(960, 82)
        Me.LblKontoauszugSummeSoll.Location = New Point(102, 477) : Me.LblKontoauszugSummeSoll.Size = New Size(100, 20)
        Me.LblKontoauszugSummeHaben.Location = New Point(322, 477) : Me.LblKontoauszugSummeHaben.Size = New Size(100, 20)
        Me.LblKontoauszugSaldoSoll.Location = New Point(222, 477) : Me.LblKontoauszugSaldoSoll.Size = New Size(100, 20) : Me.LblKontoauszugSaldoSoll.Visible = False
        Me.LblKontoauszugSaldoHaben.Location = New Point(328, 477) : Me.LblKontoauszugSaldoHaben.Size = New Size(100, 20) : Me.LblKontoauszugSaldoHaben.Visible = False
        Me.Label38.Location = New Point(10, 371) : Me.Label38.Size = New Size(200, 16) : Me.Label38.Text = "Beleg:"
        Me.lblSummeHaben.Location = New Point(212, 480) : Me.lblSummeHaben.Size = New Size(110, 16) : Me.lblSummeHaben.Text = "Summe Haben:"
        Me.Label37.Location = New Point(10, 480) : Me.Label37.Size = New Size(92, 16) : Me.Label37.Text = "Summe Soll:"
        Me.PanLetzterKontoauszug.Controls.AddRange(New Control() {Me.lblKontoauszugText, Me.lblLetzterAuszugBank, Me.lblLetzterAuszugKontonummer, Me.lblLetzterAuszugDatum, Me.lblTitelLetzterKontoauszug, Me.CbBankverbindung_letzterKontoauszug, Me.CbKontoNummer_letzterKontoauszug, Me.LblKontonummerLetzterAuszug, Me.CboDatumslisteKontoauszug, Me.btnLetztenKontoauszugAnzeigen, Me.TxtKontostand, Me.TxtKontoauszug, Me.Label49})
        Me.lblTitelLetzterKontoauszug.Location = New Point(10, 2) : Me.lblTitelLetzterKontoauszug.Size = New Size(960, 34) : Me.lblTitelLetzterKontoauszug.Text = "Letzter Kontoauszug"
        Me.lblLetzterAuszugBank.Location = New Point(10, 41) : Me.lblLetzterAuszugBank.Size = New Size(124, 16) : Me.lblLetzterAuszugBank.Text = "Bankverbindung:"
        Me.CbBankverbindung_letzterKontoauszug.Location = New Point(134, 38) : Me.CbBankverbindung_letzterKontoauszug.Size = New Size(200, 21)
        Me.lblLetzterAuszugKontonummer.Location = New Point(344, 41) : Me.lblLetzterAuszugKontonummer.Size = New Size(104, 16) : Me.lblLetzterAuszugKontonummer.Text = "Kontonummer:"
        Me.CbKontoNummer_letzterKontoauszug.Location = New Point(448, 38) : Me.CbKontoNummer_letzterKontoauszug.Size = New Size(200, 21)
        Me.LblKontonummerLetzterAuszug.Location = New Point(658, 41) : Me.LblKontonummerLetzterAuszug.Size = New Size(100, 20)
        Me.lblLetzterAuszugDatum.Location = New Point(10, 68) : Me.lblLetzterAuszugDatum.Size = New Size(124, 16) : Me.lblLetzterAuszugDatum.Text = "Auszug vom:"
        Me.CboDatumslisteKontoauszug.Location = New Point(134, 65) : Me.CboDatumslisteKontoauszug.Size = New Size(200, 21)
        Me.btnLetztenKontoauszugAnzeigen.Location = New Point(344, 63) : Me.btnLetztenKontoauszugAnzeigen.Size = New Size(170, 26) : Me.btnLetztenKontoauszugAnzeigen.Text = "Kontoauszug anzeigen"
        Me.TxtKontostand.Location = New Point(614, 65) : Me.TxtKontostand.Size = New Size(200, 20)
        Me.TxtKontoauszug.Location = New Point(10, 115) : Me.TxtKontoauszug.Size = New Size(960, 360) : Me.TxtKontoauszug.Multiline = True : Me.TxtKontoauszug.ScrollBars = ScrollBars.Both : Me.TxtKontoauszug.WordWrap = False
        Me.lblKontoauszugText.Location = New Point(10, 97) : Me.lblKontoauszugText.Size = New Size(200, 16) : Me.lblKontoauszugText.Text = "Kontoauszug:"
        Me.Label49.Location = New Point(524, 68) : Me.Label49.Size = New Size(90, 16) : Me.Label49.Text = "Kontostand:"
        Me.PanDepotauszug.Controls.AddRange(New Control() {Me.lblDepotauszugText, Me.lblDepotauszugBank, Me.lblDepotauszugDatum, Me.lblTitelDepotauszug, Me.CboBankkonten, Me.CbDatumDepotauszug, Me.BtnDepotauszugAnzeigen, Me.BtnDepotauszugAusfuehren, Me.sevCheck1, Me.txtDepotauszug})
        Me.lblTitelDepotauszug.Location = New Point(10, 2) : Me.lblTitelDepotauszug.Size = New Size(960, 34) : Me.lblTitelDepotauszug.Text = "Depotauszug"
        Me.lblDepotauszugBank.Location = New Point(10, 41) : Me.lblDepotauszugBank.Size = New Size(124, 16) : Me.lblDepotauszugBank.Text = "Bankverbindung:"
        Me.CboBankkonten.Location = New Point(134, 38) : Me.CboBankkonten.Size = New Size(200, 21)
        Me.lblDepotauszugDatum.Location = New Point(344, 41) : Me.lblDepotauszugDatum.Size = New Size(136, 16) : Me.lblDepotauszugDatum.Text = "Depotauszug vom:"
        Me.CbDatumDepotauszug.Location = New Point(480, 38) : Me.CbDatumDepotauszug.Size = New Size(200, 21)
        Me.BtnDepotauszugAnzeigen.Location = New Point(690, 36) : Me.BtnDepotauszugAnzeigen.Size = New Size(170, 26) : Me.BtnDepotauszugAnzeigen.Text = "Depotauszug anzeigen"
        Me.BtnDepotauszugAusfuehren.Location = New Point(10, 70) : Me.BtnDepotauszugAusfuehren.Size = New Size(170, 26) : Me.BtnDepotauszugAusfuehren.Text = "Depotauszug abrufen"
        Me.sevCheck1.Location = New Point(136, 70) : Me.sevCheck1.Size = New Size(200, 20) : Me.sevCheck1.Text = "Check 1" : Me.sevCheck1.Visible = False
        Me.lblDepotauszugText.Location = New Point(10, 102) : Me.lblDepotauszugText.Size = New Size(200, 16) : Me.lblDepotauszugText.Text = "Depotauszug:"
        Me.txtDepotauszug.Location = New Point(10, 120) : Me.txtDepotauszug.Size = New Size(960, 360) : Me.txtDepotauszug.Multiline = True : Me.txtDepotauszug.ScrollBars = ScrollBars.Both : Me.txtDepotauszug.WordWrap = False
        Me.PanAssistent.Controls.AddRange(New Control() {Me.Label15, Me.Panel3})
        Me.Label15.Location = New Point(10, 8) : Me.Label15.Size = New Size(100, 20)
        Me.Panel3.Location = New Point(10, 34) : Me.Panel3.Size = New Size(160, 44)
        Me.Modul_Anzeige7_DTA.Controls.AddRange(New Control() {Me.lblTitelDTA, Me.PanDTA, Me.PanDrucken, Me.LvProtokoll, Me.Label47, Me.Label43})
        Me.lblTitelDTA.Location = New Point(10, 2) : Me.lblTitelDTA.Size = New Size(960, 34) : Me.lblTitelDTA.Text = "DTA"
        Me.PanDTA.Location = New Point(10, 38) : Me.PanDTA.Size = New Size(480, 68)
        Me.PanDrucken.Location = New Point(496, 38) : Me.PanDrucken.Size = New Size(480, 68)
        Me.LvProtokoll.Location = New Point(10, 112) : Me.LvProtokoll.Size = New Size(960, 300)
        Me.Label47.Location = New Point(10, 418) : Me.Label47.Size = New Size(100, 20)
        Me.Label43.Location = New Point(116, 418) : Me.Label43.Size = New Size(100, 20)
        Me.PanServiceDienste.Controls.AddRange(New Control() {Me.lblTitelServiceDienste, Me.GroupBox2, Me.Picture4, Me.GroupBox1, Me.btnHBCIVersion, Me.btnDiensteAktualisieren, Me.sevMonitor, Me.dtVon, Me.dtBis, Me.chkZeitraum, Me.chkAlleKonten, Me.cmdHKKAZ, Me.cmdHKSAL, Me.TxtKontoauszugNeueUmsaetze, Me.txtOut, Me.lblZeitraumVon, Me.lblZeitraumBis, Me.lblNeueUmsaetze, Me.lblKontoauszugDienste})
        Me.lblTitelServiceDienste.Location = New Point(10, 2) : Me.lblTitelServiceDienste.Size = New Size(960, 34) : Me.lblTitelServiceDienste.Text = "Service Dienste"
        Me.GroupBox2.Location = New Point(10, 38) : Me.GroupBox2.Size = New Size(178, 180) : Me.GroupBox2.Text = "HBCI-Version"
        Me.Picture4.Location = New Point(194, 38) : Me.Picture4.Size = New Size(178, 128) : Me.Picture4.Text = "Dialogsprache"
        Me.GroupBox1.Location = New Point(378, 38) : Me.GroupBox1.Size = New Size(268, 180) : Me.GroupBox1.Text = "Geschäftsvorfälle"
        Me.btnHBCIVersion.Location = New Point(10, 224) : Me.btnHBCIVersion.Size = New Size(170, 26) : Me.btnHBCIVersion.Text = "HBCI-Version wechseln"
        Me.btnDiensteAktualisieren.Location = New Point(186, 224) : Me.btnDiensteAktualisieren.Size = New Size(150, 26) : Me.btnDiensteAktualisieren.Text = "Dienste Aktualisieren"
        Me.sevMonitor.Location = New Point(342, 224) : Me.sevMonitor.Size = New Size(200, 20) : Me.sevMonitor.Text = "HBCI-Monitor anzeigen"
        Me.lblZeitraumVon.Location = New Point(10, 259) : Me.lblZeitraumVon.Size = New Size(110, 16) : Me.lblZeitraumVon.Text = "Zeitraum von:"
        Me.dtVon.Location = New Point(125, 256) : Me.dtVon.Size = New Size(220, 20)
        Me.lblZeitraumBis.Location = New Point(355, 259) : Me.lblZeitraumBis.Size = New Size(30, 16) : Me.lblZeitraumBis.Text = "bis:"
        Me.dtBis.Location = New Point(390, 256) : Me.dtBis.Size = New Size(220, 20)
        Me.chkZeitraum.Location = New Point(620, 256) : Me.chkZeitraum.Size = New Size(180, 20) : Me.chkZeitraum.Text = "Zeitraum verwenden"
        Me.chkAlleKonten.Location = New Point(810, 256) : Me.chkAlleKonten.Size = New Size(150, 20) : Me.chkAlleKonten.Text = "Alle Konten"
        Me.cmdHKKAZ.Location = New Point(10, 282) : Me.cmdHKKAZ.Size = New Size(160, 26) : Me.cmdHKKAZ.Text = "Kontoauszug abrufen"
        Me.cmdHKSAL.Location = New Point(176, 282) : Me.cmdHKSAL.Size = New Size(160, 26) : Me.cmdHKSAL.Text = "Kontostand abrufen"
        Me.lblNeueUmsaetze.Location = New Point(10, 317) : Me.lblNeueUmsaetze.Size = New Size(110, 16) : Me.lblNeueUmsaetze.Text = "Neue Umsätze:"
        Me.TxtKontoauszugNeueUmsaetze.Location = New Point(125, 314) : Me.TxtKontoauszugNeueUmsaetze.Size = New Size(845, 150) : Me.TxtKontoauszugNeueUmsaetze.Multiline = True : Me.TxtKontoauszugNeueUmsaetze.ScrollBars = ScrollBars.Both : Me.TxtKontoauszugNeueUmsaetze.WordWrap = False
        Me.lblKontoauszugDienste.Location = New Point(10, 473) : Me.lblKontoauszugDienste.Size = New Size(110, 16) : Me.lblKontoauszugDienste.Text = "Kontoauszug:"
        Me.txtOut.Location = New Point(125, 470) : Me.txtOut.Size = New Size(845, 240) : Me.txtOut.Multiline = True : Me.txtOut.ScrollBars = ScrollBars.Both : Me.txtOut.WordWrap = False
        Me.PanDatenbank.Controls.AddRange(New Control() {Me.lblTitelDatenbank, Me.Label48})
        Me.lblTitelDatenbank.Location = New Point(10, 2) : Me.lblTitelDatenbank.Size = New Size(960, 34) : Me.lblTitelDatenbank.Text = "Datenbank"
        Me.Label48.Location = New Point(10, 38) : Me.Label48.Size = New Size(100, 20)
        Me.PanUebersichtstabelle.Controls.AddRange(New Control() {Me.lblTitelUebersichtstabelle})
        Me.lblTitelUebersichtstabelle.Location = New Point(10, 2) : Me.lblTitelUebersichtstabelle.Size = New Size(960, 34) : Me.lblTitelUebersichtstabelle.Text = "Übersichtstabelle"
        Me.PanDauerauftrag.Controls.AddRange(New Control() {Me.lblTitelDauerauftrag})
        Me.lblTitelDauerauftrag.Location = New Point(10, 2) : Me.lblTitelDauerauftrag.Size = New Size(960, 34) : Me.lblTitelDauerauftrag.Text = "Dauerauftrag"
        Me.PanOnline.Controls.AddRange(New Control() {Me.lblTitelOnline, Me.lblTitelKontoEinrichten})
        Me.lblTitelOnline.Location = New Point(10, 2) : Me.lblTitelOnline.Size = New Size(960, 34) : Me.lblTitelOnline.Text = "Online"
        Me.lblTitelKontoEinrichten.Location = New Point(10, 38) : Me.lblTitelKontoEinrichten.Size = New Size(960, 24) : Me.lblTitelKontoEinrichten.Text = "Konto Einrichten"
        Me.FensterAusgabe2.Controls.AddRange(New Control() {Me.Label14})
        Me.Label14.Location = New Point(10, 8) : Me.Label14.Size = New Size(100, 20)
        Me.SplitContainer1.Panel1.Controls.AddRange(New Control() {Me.Panel1})
        Me.Panel1.Location = New Point(10, 8) : Me.Panel1.Size = New Size(150, 500)
        Me.Panel1.Controls.AddRange(New Control() {Me.btnService, Me.btnEndDialog, Me.btnOnlineAktualisieren, Me.btnBeginDialog, Me.btnNeuerKontakt, Me.btnDiensteHBCIMonitor, Me.btnDiensteDruckereinrichtung, Me.btnDiensteDrucken, Me.btnDiensteDatenbank, Me.btnDiensteNeuerKontakt, Me.btnDiensteVerwaltung, Me.btnDiensteBankkontenVerwalten})
        Me.btnService.Location = New Point(10, 8) : Me.btnService.Size = New Size(140, 26) : Me.btnService.Text = "Service-Dienste"
        Me.btnEndDialog.Location = New Point(10, 40) : Me.btnEndDialog.Size = New Size(140, 26) : Me.btnEndDialog.Text = "Abmelden"
        Me.btnOnlineAktualisieren.Location = New Point(10, 72) : Me.btnOnlineAktualisieren.Size = New Size(140, 26) : Me.btnOnlineAktualisieren.Text = "Online abrufen"
        Me.btnBeginDialog.Location = New Point(10, 104) : Me.btnBeginDialog.Size = New Size(140, 26) : Me.btnBeginDialog.Text = "Anmelden"
        Me.btnNeuerKontakt.Location = New Point(10, 136) : Me.btnNeuerKontakt.Size = New Size(140, 26) : Me.btnNeuerKontakt.Text = "Neuer Kontakt"
        Me.btnDiensteHBCIMonitor.Location = New Point(10, 168) : Me.btnDiensteHBCIMonitor.Size = New Size(140, 26) : Me.btnDiensteHBCIMonitor.Text = "HBCI-Monitor"
        Me.btnDiensteDruckereinrichtung.Location = New Point(10, 200) : Me.btnDiensteDruckereinrichtung.Size = New Size(140, 26) : Me.btnDiensteDruckereinrichtung.Text = "Druckereinrichtung"
        Me.btnDiensteDrucken.Location = New Point(10, 232) : Me.btnDiensteDrucken.Size = New Size(140, 26) : Me.btnDiensteDrucken.Text = "Drucken"
        Me.btnDiensteDatenbank.Location = New Point(10, 264) : Me.btnDiensteDatenbank.Size = New Size(140, 26) : Me.btnDiensteDatenbank.Text = "Datenbank"
        Me.btnDiensteNeuerKontakt.Location = New Point(10, 296) : Me.btnDiensteNeuerKontakt.Size = New Size(140, 26) : Me.btnDiensteNeuerKontakt.Text = "Neuer Kontakt"
        Me.btnDiensteVerwaltung.Location = New Point(10, 328) : Me.btnDiensteVerwaltung.Size = New Size(140, 26) : Me.btnDiensteVerwaltung.Text = "Kontakte verwalten"
        Me.btnDiensteBankkontenVerwalten.Location = New Point(10, 360) : Me.btnDiensteBankkontenVerwalten.Size = New Size(140, 26) : Me.btnDiensteBankkontenVerwalten.Text = "Konten verwalten"
        Me.SplitContainer1.Panel2.Controls.AddRange(New Control() {Me.Panel2})
        Me.Panel2.Location = New Point(10, 8) : Me.Panel2.Size = New Size(770, 500)
        Me.Panel2.Controls.AddRange(New Control() {Me.LvKontouebersicht, Me.LwAusstehendeUeberweisungen, Me.Label1b, Me.lbProtokoll})
        Me.LvKontouebersicht.Location = New Point(10, 8) : Me.LvKontouebersicht.Size = New Size(750, 160)
        Me.LwAusstehendeUeberweisungen.Location = New Point(10, 174) : Me.LwAusstehendeUeberweisungen.Size = New Size(750, 160)
        Me.Label1b.Location = New Point(10, 337) : Me.Label1b.Size = New Size(200, 16) : Me.Label1b.Text = "Protokoll:"
        Me.lbProtokoll.Location = New Point(10, 355) : Me.lbProtokoll.Size = New Size(750, 125)
        Me.panBBAN.Controls.AddRange(New Control() {Me.txtBLZAuftraggeber, Me.cboKontoAuftraggeber, Me.txtEmpfaengerKontoNr, Me.txtEmpfaengerBLZ, Me.Label2a, Me.Label55, Me.Label59, Me.Label54})
        Me.txtBLZAuftraggeber.Location = New Point(308, 18) : Me.txtBLZAuftraggeber.Size = New Size(150, 20)
        Me.cboKontoAuftraggeber.Location = New Point(104, 18) : Me.cboKontoAuftraggeber.Size = New Size(200, 21)
        Me.txtEmpfaengerKontoNr.Location = New Point(104, 44) : Me.txtEmpfaengerKontoNr.Size = New Size(200, 20)
        Me.txtEmpfaengerBLZ.Location = New Point(308, 44) : Me.txtEmpfaengerBLZ.Size = New Size(150, 20)
        Me.Label2a.Location = New Point(10, 21) : Me.Label2a.Size = New Size(90, 16) : Me.Label2a.Text = "Auftraggeber:"
        Me.Label55.Location = New Point(10, 47) : Me.Label55.Size = New Size(90, 16) : Me.Label55.Text = "Empfänger:"
        Me.Label59.Location = New Point(104, 2) : Me.Label59.Size = New Size(200, 16) : Me.Label59.Text = "Kontonummer"
        Me.Label54.Location = New Point(308, 2) : Me.Label54.Size = New Size(150, 16) : Me.Label54.Text = "BLZ"
        Me.panIBAN.Controls.AddRange(New Control() {Me.cboAuftraggeber_IBAN, Me.btnAuftraggeber_IBAN, Me.cboAuftraggeber_BIC, Me.Label21, Me.Label23, Me.cboEmpfaengerZielland, Me.txtEmpfaengerIBAN, Me.txtEmpfaengerBIC, Me.btnBICEmpfaenger, Me.Label9, Me.Label7, Me.Label6})
        Me.cboAuftraggeber_IBAN.Location = New Point(168, 18) : Me.cboAuftraggeber_IBAN.Size = New Size(190, 21)
        Me.btnAuftraggeber_IBAN.Location = New Point(486, 17) : Me.btnAuftraggeber_IBAN.Size = New Size(90, 23) : Me.btnAuftraggeber_IBAN.Text = "BIC suchen"
        Me.cboAuftraggeber_BIC.Location = New Point(362, 18) : Me.cboAuftraggeber_BIC.Size = New Size(120, 21)
        Me.Label21.Location = New Point(10, 21) : Me.Label21.Size = New Size(90, 16) : Me.Label21.Text = "Auftraggeber:"
        Me.Label23.Location = New Point(10, 47) : Me.Label23.Size = New Size(90, 16) : Me.Label23.Text = "Empfänger:"
        Me.cboEmpfaengerZielland.Location = New Point(104, 44) : Me.cboEmpfaengerZielland.Size = New Size(60, 21)
        Me.txtEmpfaengerIBAN.Location = New Point(168, 44) : Me.txtEmpfaengerIBAN.Size = New Size(190, 20)
        Me.txtEmpfaengerBIC.Location = New Point(362, 44) : Me.txtEmpfaengerBIC.Size = New Size(120, 20)
        Me.btnBICEmpfaenger.Location = New Point(486, 43) : Me.btnBICEmpfaenger.Size = New Size(90, 23) : Me.btnBICEmpfaenger.Text = "BIC suchen"
        Me.Label9.Location = New Point(104, 2) : Me.Label9.Size = New Size(60, 16) : Me.Label9.Text = "Zielland"
        Me.Label7.Location = New Point(168, 2) : Me.Label7.Size = New Size(190, 16) : Me.Label7.Text = "IBAN"
        Me.Label6.Location = New Point(362, 2) : Me.Label6.Size = New Size(120, 16) : Me.Label6.Text = "BIC"
        Me.panEmpfaenger.Controls.AddRange(New Control() {Me.txtEmpfaenger, Me.txtEmpfaengerKreditInstitut, Me.befehl8, Me.Command2, Me.LbLAdresse, Me.Label53, Me.Label1})
        Me.txtEmpfaenger.Location = New Point(134, 2) : Me.txtEmpfaenger.Size = New Size(190, 20)
        Me.txtEmpfaengerKreditInstitut.Location = New Point(451, 2) : Me.txtEmpfaengerKreditInstitut.Size = New Size(187, 20)
        Me.befehl8.Location = New Point(644, 1) : Me.befehl8.Size = New Size(150, 25) : Me.befehl8.Text = "Adresse übernehmen"
        Me.Command2.Location = New Point(798, 1) : Me.Command2.Size = New Size(100, 25) : Me.Command2.Text = "BLZ suchen"
        Me.LbLAdresse.Location = New Point(902, 5) : Me.LbLAdresse.Size = New Size(56, 16)
        Me.Label53.Location = New Point(10, 5) : Me.Label53.Size = New Size(124, 16) : Me.Label53.Text = "Empfänger-Name:"
        Me.Label1.Location = New Point(334, 5) : Me.Label1.Size = New Size(117, 16) : Me.Label1.Text = "Empfänger-Bank:"
        Me.PagDokument.Controls.AddRange(New Control() {Me.TxtTitel, Me.TxtLink, Me.BtnLink, Me.TxtBeschreibung, Me.BtnDokumentHinzufuegen, Me.BtnDokumentSave, Me.BtnDokumentAnsehen, Me.LblPfad, Me.Label8, Me.Label10, Me.Label11})
        Me.TxtTitel.Location = New Point(106, 6) : Me.TxtTitel.Size = New Size(204, 20)
        Me.TxtLink.Location = New Point(106, 32) : Me.TxtLink.Size = New Size(160, 20)
        Me.BtnLink.Location = New Point(270, 31) : Me.BtnLink.Size = New Size(40, 23) : Me.BtnLink.Text = "Link"
        Me.TxtBeschreibung.Location = New Point(106, 58) : Me.TxtBeschreibung.Size = New Size(204, 20)
        Me.BtnDokumentHinzufuegen.Location = New Point(6, 84) : Me.BtnDokumentHinzufuegen.Size = New Size(150, 26) : Me.BtnDokumentHinzufuegen.Text = "Dokument hinzufügen"
        Me.BtnDokumentSave.Location = New Point(160, 84) : Me.BtnDokumentSave.Size = New Size(150, 26) : Me.BtnDokumentSave.Text = "Dokument speichern"
        Me.BtnDokumentAnsehen.Location = New Point(6, 114) : Me.BtnDokumentAnsehen.Size = New Size(150, 26) : Me.BtnDokumentAnsehen.Text = "Dokument ansehen"
        Me.LblPfad.Location = New Point(160, 118) : Me.LblPfad.Size = New Size(150, 16)
        Me.Label8.Location = New Point(6, 9) : Me.Label8.Size = New Size(80, 16) : Me.Label8.Text = "Titel:"
        Me.Label10.Location = New Point(6, 35) : Me.Label10.Size = New Size(80, 16) : Me.Label10.Text = "Link:"
        Me.Label11.Location = New Point(6, 61) : Me.Label11.Size = New Size(98, 16) : Me.Label11.Text = "Beschreibung:"
        Me.PagKostenverteilung.Controls.AddRange(New Control() {Me.CbKostenart, Me.CbAusgabeArt, Me.CbObjekt, Me.Label19, Me.Label26, Me.Label27})
        Me.CbKostenart.Location = New Point(90, 6) : Me.CbKostenart.Size = New Size(200, 21)
        Me.CbAusgabeArt.Location = New Point(90, 33) : Me.CbAusgabeArt.Size = New Size(200, 21)
        Me.CbObjekt.Location = New Point(90, 60) : Me.CbObjekt.Size = New Size(200, 21)
        Me.Label19.Location = New Point(6, 9) : Me.Label19.Size = New Size(80, 16) : Me.Label19.Text = "Kostenart:"
        Me.Label26.Location = New Point(6, 36) : Me.Label26.Size = New Size(80, 16) : Me.Label26.Text = "Ausgabeart:"
        Me.Label27.Location = New Point(6, 63) : Me.Label27.Size = New Size(80, 16) : Me.Label27.Text = "Objekt:"
        Me.PagSteuern.Controls.AddRange(New Control() {Me.ChkSteuerrelevanz, Me.CboSteuerrelevanzKategorie, Me.Label17})
        Me.ChkSteuerrelevanz.Location = New Point(6, 6) : Me.ChkSteuerrelevanz.Size = New Size(200, 20) : Me.ChkSteuerrelevanz.Text = "Steuerrelevanz"
        Me.CboSteuerrelevanzKategorie.Location = New Point(80, 32) : Me.CboSteuerrelevanzKategorie.Size = New Size(200, 21)
        Me.Label17.Location = New Point(6, 35) : Me.Label17.Size = New Size(70, 16) : Me.Label17.Text = "Kategorie:"
        Me.GroupBox2.Controls.AddRange(New Control() {Me.HBCI_Version5, Me.HBCI_Version4, Me.HBCI_Version0, Me.HBCI_Version1, Me.HBCI_Version3, Me.HBCI_Version2})
        Me.HBCI_Version5.Location = New Point(8, 150) : Me.HBCI_Version5.Size = New Size(160, 20) : Me.HBCI_Version5.Text = "FinTS 3.0"
        Me.HBCI_Version4.Location = New Point(8, 124) : Me.HBCI_Version4.Size = New Size(160, 20) : Me.HBCI_Version4.Text = "HBCI 2.2"
        Me.HBCI_Version0.Location = New Point(8, 20) : Me.HBCI_Version0.Size = New Size(160, 20) : Me.HBCI_Version0.Text = "Standard"
        Me.HBCI_Version1.Location = New Point(8, 46) : Me.HBCI_Version1.Size = New Size(160, 20) : Me.HBCI_Version1.Text = "HBCI 2.0"
        Me.HBCI_Version3.Location = New Point(8, 98) : Me.HBCI_Version3.Size = New Size(160, 20) : Me.HBCI_Version3.Text = "HBCI 2.1"
        Me.HBCI_Version2.Location = New Point(8, 72) : Me.HBCI_Version2.Size = New Size(160, 20) : Me.HBCI_Version2.Text = "HBCI 2.0.1"
        Me.Picture4.Controls.AddRange(New Control() {Me.HBCI_Sprache0, Me.HBCI_Sprache1, Me.HBCI_Sprache3, Me.HBCI_Sprache2})
        Me.HBCI_Sprache0.Location = New Point(8, 20) : Me.HBCI_Sprache0.Size = New Size(160, 20) : Me.HBCI_Sprache0.Text = "Standard"
        Me.HBCI_Sprache1.Location = New Point(8, 46) : Me.HBCI_Sprache1.Size = New Size(160, 20) : Me.HBCI_Sprache1.Text = "Deutsch"
        Me.HBCI_Sprache3.Location = New Point(8, 98) : Me.HBCI_Sprache3.Size = New Size(160, 20) : Me.HBCI_Sprache3.Text = "Französisch"
        Me.HBCI_Sprache2.Location = New Point(8, 72) : Me.HBCI_Sprache2.Size = New Size(160, 20) : Me.HBCI_Sprache2.Text = "Englisch"
        Me.GroupBox1.Controls.AddRange(New Control() {Me.ChkHBCI_HKKAZ, Me.ChkHBCI_HKWPD, Me.ChkHBCI_HKCCM, Me.ChkHBCI_HKSAL, Me.ChkHBCI_HKCAN, Me.ChkHBCI_HKKAN})
        Me.ChkHBCI_HKKAZ.Location = New Point(8, 20) : Me.ChkHBCI_HKKAZ.Size = New Size(250, 20) : Me.ChkHBCI_HKKAZ.Text = "Kontoauszug (HKKAZ)"
        Me.ChkHBCI_HKWPD.Location = New Point(8, 46) : Me.ChkHBCI_HKWPD.Size = New Size(250, 20) : Me.ChkHBCI_HKWPD.Text = "Depotauszug (HKWPD)"
        Me.ChkHBCI_HKCCM.Location = New Point(8, 72) : Me.ChkHBCI_HKCCM.Size = New Size(250, 20) : Me.ChkHBCI_HKCCM.Text = "SEPA-Sammelüberweisung (HKCCM)"
        Me.ChkHBCI_HKSAL.Location = New Point(8, 98) : Me.ChkHBCI_HKSAL.Size = New Size(250, 20) : Me.ChkHBCI_HKSAL.Text = "Kontostand (HKSAL)"
        Me.ChkHBCI_HKCAN.Location = New Point(8, 124) : Me.ChkHBCI_HKCAN.Size = New Size(250, 20) : Me.ChkHBCI_HKCAN.Text = "Neue Umsätze (HKCAN)"
        Me.ChkHBCI_HKKAN.Location = New Point(8, 150) : Me.ChkHBCI_HKKAN.Size = New Size(250, 20) : Me.ChkHBCI_HKKAN.Text = "Neue Kontoumsätze (HKKAN)"
        Me.PanDTA.Controls.AddRange(New Control() {Me.lblTitelDTA2})
        Me.lblTitelDTA2.Location = New Point(10, 8) : Me.lblTitelDTA2.Size = New Size(460, 24) : Me.lblTitelDTA2.Text = "DTA2"
        Me.PanDrucken.Controls.AddRange(New Control() {Me.lblTitelDrucken})
        Me.lblTitelDrucken.Location = New Point(10, 8) : Me.lblTitelDrucken.Size = New Size(460, 24) : Me.lblTitelDrucken.Text = "Drucken"
        Me.Panel3.Controls.AddRange(New Control() {Me.Button2})
        Me.Button2.Location = New Point(10, 8) : Me.Button2.Size = New Size(140, 26) : Me.Button2.Text = "Konto einrichten"
        Me.ColumnHeader1.Text = "Buchen" : Me.ColumnHeader1.Width = 85 : Me.ColumnHeader2.Text = "DTA" : Me.ColumnHeader2.Width = 60 : Me.ColumnHeader3.Text = "HBCI" : Me.ColumnHeader3.Width = 64 : Me.ColumnHeader4.Text = "PIN" : Me.ColumnHeader4.Width = 55 : Me.ColumnHeader5.Text = "Empfänger" : Me.ColumnHeader5.Width = 150 : Me.ColumnHeader6.Text = "Verwendungszweck" : Me.ColumnHeader6.Width = 183 : Me.ColumnHeader7.Text = "Betrag" : Me.ColumnHeader7.Width = 90 : Me.ColumnHeader8.Text = "Termin" : Me.ColumnHeader8.Width = 100 : Me.ColumnHeader9.Text = "Auftraggeber-Bank" : Me.ColumnHeader9.Width = 176 : Me.ColumnHeader10.Text = "BLZ/BIC Auftraggeber" : Me.ColumnHeader10.Width = 200 : Me.ColumnHeader11.Text = "Konto/IBAN Auftraggeber" : Me.ColumnHeader11.Width = 226 : Me.ColumnHeader12.Text = "BLZ/BIC Empfänger" : Me.ColumnHeader12.Width = 182 : Me.ColumnHeader13.Text = "Konto/IBAN Empfänger" : Me.ColumnHeader13.Width = 210 : Me.ColumnHeader14.Text = "Journal-Nr." : Me.ColumnHeader14.Width = 108 : Me.ColumnHeader15.Width = 0
        Me.LvUeberweisungen.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15}) : Me.LvUeberweisungen.View = View.Details
        Me.ColumnHeader16.Text = "Ausführen" : Me.ColumnHeader16.Width = 106 : Me.ColumnHeader17.Text = "Empfänger" : Me.ColumnHeader17.Width = 150 : Me.ColumnHeader18.Text = "Verwendungszweck" : Me.ColumnHeader18.Width = 200 : Me.ColumnHeader19.Text = "Betrag" : Me.ColumnHeader19.Width = 90 : Me.ColumnHeader20.Text = "Auftraggeber" : Me.ColumnHeader20.Width = 131 : Me.ColumnHeader21.Text = "Auftraggeber-Bank" : Me.ColumnHeader21.Width = 176 : Me.ColumnHeader22.Text = "Konto/IBAN Empfänger" : Me.ColumnHeader22.Width = 210 : Me.ColumnHeader23.Text = "BLZ/BIC Empfänger" : Me.ColumnHeader23.Width = 182 : Me.ColumnHeader24.Text = "Empfänger-Bank" : Me.ColumnHeader24.Width = 160 : Me.ColumnHeader25.Text = "BLZ/BIC Auftraggeber" : Me.ColumnHeader25.Width = 200 : Me.ColumnHeader26.Text = "Konto/IBAN Auftraggeber" : Me.ColumnHeader26.Width = 226 : Me.ColumnHeader27.Text = "Beleg" : Me.ColumnHeader27.Width = 80 : Me.ColumnHeader28.Text = "Soll-Konto" : Me.ColumnHeader28.Width = 105 : Me.ColumnHeader29.Text = "Haben-Konto" : Me.ColumnHeader29.Width = 130 : Me.ColumnHeader30.Text = "Journal-Nr." : Me.ColumnHeader30.Width = 108 : Me.ColumnHeader31.Width = 0 : Me.ColumnHeader32.Width = 0 : Me.ColumnHeader33.Width = 0 : Me.ColumnHeader34.Width = 0 : Me.ColumnHeader35.Width = 0 : Me.ColumnHeader36.Width = 0
        Me.LvDurchzufuehrendeUeberweisungen.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36}) : Me.LvDurchzufuehrendeUeberweisungen.View = View.Details
        Me.ColumnHeader37.Text = "Bankverbindung" : Me.ColumnHeader37.Width = 155 : Me.ColumnHeader38.Text = "BLZ" : Me.ColumnHeader38.Width = 90 : Me.ColumnHeader39.Text = "Kontonummer" : Me.ColumnHeader39.Width = 140 : Me.ColumnHeader40.Text = "BIC" : Me.ColumnHeader40.Width = 120 : Me.ColumnHeader41.Text = "IBAN" : Me.ColumnHeader41.Width = 230 : Me.ColumnHeader42.Text = "Kontostand" : Me.ColumnHeader42.Width = 115
        Me.LvKontouebersicht.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42}) : Me.LvKontouebersicht.View = View.Details
        Me.ColumnHeader43.Text = "Empfänger" : Me.ColumnHeader43.Width = 250 : Me.ColumnHeader44.Text = "Betrag" : Me.ColumnHeader44.Width = 120 : Me.ColumnHeader45.Text = "Termin" : Me.ColumnHeader45.Width = 120
        Me.LwAusstehendeUeberweisungen.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45}) : Me.LwAusstehendeUeberweisungen.View = View.Details
        Me.ColumnHeader46.Text = "Fällig" : Me.ColumnHeader46.Width = 175 : Me.ColumnHeader47.Text = "Summe" : Me.ColumnHeader47.Width = 115
        Me.LvAusstehendeUeberweisungen.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader46, Me.ColumnHeader47}) : Me.LvAusstehendeUeberweisungen.View = View.Details
        Me.ChZeile.Text = "Zeile" : Me.ChZeile.Width = 70 : Me.ChCode.Text = "Code" : Me.ChCode.Width = 80 : Me.ChProtokoll.Text = "Protokoll" : Me.ChProtokoll.Width = 780
        Me.LvProtokoll.Columns.AddRange(New ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll}) : Me.LvProtokoll.View = View.Details
        Me.Controls.AddRange(New Control() {Me.PanUeberweisung, Me.PanUebersichtstabelle, Me.PanDauerauftrag, Me.PanLetzterKontoauszug,
                                            Me.PanDurchzufUeberweisungen, Me.Modul_Anzeige7_DTA, Me.PanOnline, Me.PanDatenbank,
                                            Me.PanVerbindungAufbauen, Me.PanKontoauszug, Me.PanUebersicht, Me.PanDepotauszug,
                                            Me.PanServiceDienste, Me.PanAssistent})
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Name = "Überweisungen_Formular"
        Me.ResumeLayout(False)
    End Sub

End Class
