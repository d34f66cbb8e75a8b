Partial Class Dauer_Buchungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dauer_Buchungen))
        Me.Modul_offeneBuchen = New System.Windows.Forms.Panel
        Me.LvLetzteBuchungen = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.LvDauerbuchungen = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.btnNummer = New System.Windows.Forms.Button
        Me.DTPicker2 = New System.Windows.Forms.DateTimePicker
        Me.TxtBeleg = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panUeberweisungBuchen = New System.Windows.Forms.Panel
        Me.txtUeberweisungBuchenVerwendungszweck3 = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtEmpfaengerIBAN = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtEmpfaengerBIC = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.chkAuslandsueberweisung = New System.Windows.Forms.CheckBox
        Me.txtUeberweisungBuchenVerwendungszweck2 = New System.Windows.Forms.TextBox
        Me.txtUeberweisungBuchenVerwendungszweck1 = New System.Windows.Forms.TextBox
        Me.txtUeberweisungBuchenBetrag = New System.Windows.Forms.TextBox
        Me.txtUeberweisungBuchenEmpfaenger = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.panBuchungssatz = New System.Windows.Forms.Panel
        Me.LblKontoHabenAusgleich = New System.Windows.Forms.Label
        Me.LblKontoSollAusgleich = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.DtpOPTermin = New System.Windows.Forms.DateTimePicker
        Me.CbTerminBuchen = New System.Windows.Forms.CheckBox
        Me.TxtOffeneBuchung_Text3 = New System.Windows.Forms.TextBox
        Me.TxtOffeneBuchung_Text2 = New System.Windows.Forms.TextBox
        Me.TxtOffeneBuchung_Text1 = New System.Windows.Forms.TextBox
        Me.TxtOffeneBuchung_Betrag = New System.Windows.Forms.TextBox
        Me.TxtOffeneBuchung_Haben = New System.Windows.Forms.TextBox
        Me.TxtOffeneBuchung_Soll = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Modul_offeneDauerbuchungenJahr = New System.Windows.Forms.Panel
        Me.txtOffeneJahrHaben_Ausgleich = New System.Windows.Forms.TextBox
        Me.txtOffeneJahrSoll_Ausgleich = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.txtOffeneJahrBuchungstext3 = New System.Windows.Forms.TextBox
        Me.txtOffeneJahrBuchungstext2 = New System.Windows.Forms.TextBox
        Me.txtOffeneJahrBuchungstext1 = New System.Windows.Forms.TextBox
        Me.txtOffeneJahrBetrag = New System.Windows.Forms.TextBox
        Me.txtOffeneJahrHaben_Erstellung = New System.Windows.Forms.TextBox
        Me.txtOffeneJahrSoll_Erstellung = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.LbOffeneJahr = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Modul_offeneDauerbuchungenMonat = New System.Windows.Forms.Panel
        Me.Label71 = New System.Windows.Forms.Label
        Me.TxtOffeneMonatHaben_Ausgleich = New System.Windows.Forms.TextBox
        Me.TxtOffeneMonatSoll_Ausgleich = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.TxtOffeneMonatText3 = New System.Windows.Forms.TextBox
        Me.TxtOffeneMonatText2 = New System.Windows.Forms.TextBox
        Me.TxtOffeneMonatText1 = New System.Windows.Forms.TextBox
        Me.TxtOffeneMonatBetrag = New System.Windows.Forms.TextBox
        Me.TxtOffeneMonatHaben_Erstellung = New System.Windows.Forms.TextBox
        Me.TxtOffeneMonatSoll_Erstellung = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.LbOffeneMonat = New System.Windows.Forms.ListBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Modul_DauerbuchungPflegen = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.LbDauerbuchungen = New System.Windows.Forms.ListBox
        Me.PanDauerbuchung = New System.Windows.Forms.Panel
        Me.ChkNurBuchungsjahrDauerbuchung = New System.Windows.Forms.CheckBox
        Me.QTabDokumenteDauerbuchung = New System.Windows.Forms.TabControl
        Me.PageDokumenteDauerbuchung = New System.Windows.Forms.TabPage
        Me.LblPfadDauerbuchung = New System.Windows.Forms.Label
        Me.BtnDokumentAnsehenDauerbuchung = New System.Windows.Forms.Button
        Me.BtnLinkDauerbuchung = New System.Windows.Forms.Button
        Me.BtnDokumentSpeichernDauerbuchung = New System.Windows.Forms.Button
        Me.TxtBeschreibungDauerbuchung = New System.Windows.Forms.TextBox
        Me.TxtTitelDauerbuchung = New System.Windows.Forms.TextBox
        Me.TxtLinkDauerbuchung = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.PagKostenverteilung = New System.Windows.Forms.TabPage
        Me.CbAusgabeArtDB = New System.Windows.Forms.ComboBox
        Me.CbObjektDB = New System.Windows.Forms.ComboBox
        Me.CbKostenartDB = New System.Windows.Forms.ComboBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.PagSteuern = New System.Windows.Forms.TabPage
        Me.CboSteuerrelevanzKategorie = New System.Windows.Forms.ComboBox
        Me.ChkSteuerrelevanz = New System.Windows.Forms.CheckBox
        Me.CboDauerbuchungHabenErstellung = New System.Windows.Forms.ComboBox
        Me.CboDauerbuchungSollErstellung = New System.Windows.Forms.ComboBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.CboDauerbuchungHabenAusgleich = New System.Windows.Forms.ComboBox
        Me.CboDauerbuchungSollAusgleich = New System.Windows.Forms.ComboBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.btnAdresseDauerbuchung = New System.Windows.Forms.Button
        Me.txtDauerbuchungBetreff = New System.Windows.Forms.TextBox
        Me.txtDauerbuchungAdressenSchluessel = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.cboWaehrungNormalBuchung = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.rbDauerbuchungJaehrlich = New System.Windows.Forms.RadioButton
        Me.Label31 = New System.Windows.Forms.Label
        Me.rbDauerbuchungHalbjaehrlich = New System.Windows.Forms.RadioButton
        Me.rbDauerbuchungVierteljaehrlich = New System.Windows.Forms.RadioButton
        Me.rbDauerbuchung2Monatlich = New System.Windows.Forms.RadioButton
        Me.txtDauerbuchungBetrag = New System.Windows.Forms.TextBox
        Me.rbDauerbuchungMonatlich = New System.Windows.Forms.RadioButton
        Me.txtDauerbuchungBuchungstext1 = New System.Windows.Forms.TextBox
        Me.rbDauerbuchung2Woechentlich = New System.Windows.Forms.RadioButton
        Me.txtDauerbuchungBuchungstext2 = New System.Windows.Forms.TextBox
        Me.rbDauerbuchungWoechentlich = New System.Windows.Forms.RadioButton
        Me.txtDauerbuchungBuchungstext3 = New System.Windows.Forms.TextBox
        Me.rbDauerbuchungTaeglich = New System.Windows.Forms.RadioButton
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label37 = New System.Windows.Forms.Label
        Me.Modul_UeberweisungPflegen = New System.Windows.Forms.Panel
        Me.Label39 = New System.Windows.Forms.Label
        Me.LbUeberweisungen = New System.Windows.Forms.ListBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChkNurBuchungsjahrUeberweisung = New System.Windows.Forms.CheckBox
        Me.TabAdresseDokument = New System.Windows.Forms.TabControl
        Me.PagDokument = New System.Windows.Forms.TabPage
        Me.LblPfadUeberweisung = New System.Windows.Forms.Label
        Me.BtnDokumentAnsehenUeberweisung = New System.Windows.Forms.Button
        Me.BtnLinkUeberweisung = New System.Windows.Forms.Button
        Me.BtnDokumentSaveUeberweisung = New System.Windows.Forms.Button
        Me.TxtBeschreibungUeberweisung = New System.Windows.Forms.TextBox
        Me.TxtTitelUeberweisung = New System.Windows.Forms.TextBox
        Me.TxtLinkUeberweisung = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.PagKostenverteilungUeberweisung = New System.Windows.Forms.TabPage
        Me.CbAusgabeArtUeberweisung = New System.Windows.Forms.ComboBox
        Me.CbObjektUeberweisung = New System.Windows.Forms.ComboBox
        Me.CbKostenartUeberweisung = New System.Windows.Forms.ComboBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.PagSteuernDU = New System.Windows.Forms.TabPage
        Me.CboSteuerrelevanzKategorieDU = New System.Windows.Forms.ComboBox
        Me.ChkSteuerrelevanzDU = New System.Windows.Forms.CheckBox
        Me.cboKontoHaben_Ausgleich = New System.Windows.Forms.ComboBox
        Me.cboKontoSoll_Ausgleich = New System.Windows.Forms.ComboBox
        Me.btnAdresse = New System.Windows.Forms.Button
        Me.txtEmpfaengerAdresseSchluessel = New System.Windows.Forms.TextBox
        Me.DTPTerminUeberweisungEnde = New System.Windows.Forms.DateTimePicker
        Me.Label60 = New System.Windows.Forms.Label
        Me.txtVerwendungszweck2 = New System.Windows.Forms.TextBox
        Me.txtVerwendungszweck3 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtBIC = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtIBAN = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.chkAusfuehrenAuslandsueberweisungDB = New System.Windows.Forms.CheckBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.LStrBeleg = New System.Windows.Forms.TextBox
        Me.SSPanel7 = New System.Windows.Forms.Label
        Me.sevCheck2 = New System.Windows.Forms.CheckBox
        Me.sevCheck1 = New System.Windows.Forms.CheckBox
        Me.cboKontoHaben_Erstellung = New System.Windows.Forms.ComboBox
        Me.cboKontoSoll_Erstellung = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Option75 = New System.Windows.Forms.RadioButton
        Me.Option74 = New System.Windows.Forms.RadioButton
        Me.Option73 = New System.Windows.Forms.RadioButton
        Me.Option72 = New System.Windows.Forms.RadioButton
        Me.Option71 = New System.Windows.Forms.RadioButton
        Me.Option70 = New System.Windows.Forms.RadioButton
        Me.cboKontoAuftraggeber = New System.Windows.Forms.ComboBox
        Me.txtVerwendungszweck1 = New System.Windows.Forms.TextBox
        Me.btnEmpfaengerUeberweisung = New System.Windows.Forms.Button
        Me.txtBetrag = New System.Windows.Forms.TextBox
        Me.txtKreditinstitut = New System.Windows.Forms.TextBox
        Me.txtEmpfaengerName = New System.Windows.Forms.TextBox
        Me.DTPTerminUeberweisung = New System.Windows.Forms.DateTimePicker
        Me.TxtBLZUeberweisung = New System.Windows.Forms.TextBox
        Me.cboVerfahren = New System.Windows.Forms.ComboBox
        Me.cboWaehrungUeberweisungPflegen = New System.Windows.Forms.ComboBox
        Me.CboKreditinstitut = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.LblSollAusgleichUeberweisung = New System.Windows.Forms.Label
        Me.LblHabenAusgleichUeberweisung = New System.Windows.Forms.Label
        Me.LblHabenErstellungUeberweisung = New System.Windows.Forms.Label
        Me.panBIC = New System.Windows.Forms.Panel
        Me.btnBankBIC = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtEmpfaengerBICDB = New System.Windows.Forms.TextBox
        Me.txtEmpfaengerIBANDB = New System.Windows.Forms.TextBox
        Me.panBLZ = New System.Windows.Forms.Panel
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtKontoNrEmpfaenger = New System.Windows.Forms.TextBox
        Me.txtBLZ = New System.Windows.Forms.TextBox
        Me.roCommand2 = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lbFehler = New System.Windows.Forms.ListBox
        Me.Ribbon1 = New System.Windows.Forms.Ribbon
        Me.RtModul = New System.Windows.Forms.RibbonTab
        Me.PanModul = New System.Windows.Forms.RibbonPanel
        Me.BtnBeenden = New System.Windows.Forms.RibbonButton
        Me.PanEditieren = New System.Windows.Forms.RibbonPanel
        Me.BtnNeu = New System.Windows.Forms.RibbonButton
        Me.BtnHinzufuegen = New System.Windows.Forms.RibbonButton
        Me.BtnAendern = New System.Windows.Forms.RibbonButton
        Me.BtnLoeschen = New System.Windows.Forms.RibbonButton
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel
        Me.BtnDauerBuchungenPflegen = New System.Windows.Forms.RibbonButton
        Me.RibbonPanel6 = New System.Windows.Forms.RibbonPanel
        Me.BtnDauerUeberweisungen = New System.Windows.Forms.RibbonButton
        Me.RtFaelligkeiten = New System.Windows.Forms.RibbonTab
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel
        Me.BtnFaelligkeitenMonat = New System.Windows.Forms.RibbonButton
        Me.BtnFaelligkeitenJahr = New System.Windows.Forms.RibbonButton
        Me.BtnOffeneBuchen = New System.Windows.Forms.RibbonButton
        Me.RpBuchen = New System.Windows.Forms.RibbonPanel
        Me.RbBuchenFaelligkeiten = New System.Windows.Forms.RibbonButton
        Me.RtHilfe = New System.Windows.Forms.RibbonTab
        Me.RibbonPanel5 = New System.Windows.Forms.RibbonPanel
        Me.BtnHilfe = New System.Windows.Forms.RibbonButton
        Me.BtnHilfeAssistent = New System.Windows.Forms.RibbonButton
        Me.BtnDauerbuchungen = New System.Windows.Forms.RibbonButton
        Me.Modul_offeneBuchen.SuspendLayout()
        Me.panUeberweisungBuchen.SuspendLayout()
        Me.panBuchungssatz.SuspendLayout()
        Me.Modul_offeneDauerbuchungenJahr.SuspendLayout()
        Me.Modul_offeneDauerbuchungenMonat.SuspendLayout()
        Me.Modul_DauerbuchungPflegen.SuspendLayout()
        Me.PanDauerbuchung.SuspendLayout()
        Me.QTabDokumenteDauerbuchung.SuspendLayout()
        Me.PageDokumenteDauerbuchung.SuspendLayout()
        Me.PagKostenverteilung.SuspendLayout()
        Me.PagSteuern.SuspendLayout()
        Me.Modul_UeberweisungPflegen.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabAdresseDokument.SuspendLayout()
        Me.PagDokument.SuspendLayout()
        Me.PagKostenverteilungUeberweisung.SuspendLayout()
        Me.PagSteuernDU.SuspendLayout()
        Me.panBIC.SuspendLayout()
        Me.panBLZ.SuspendLayout()
        Me.SuspendLayout()
        '
        'Modul_offeneBuchen
        '
        resources.ApplyResources(Me.Modul_offeneBuchen, "Modul_offeneBuchen")
        Me.Modul_offeneBuchen.BackColor = System.Drawing.Color.Transparent
        Me.Modul_offeneBuchen.Controls.Add(Me.LvLetzteBuchungen)
        Me.Modul_offeneBuchen.Controls.Add(Me.LvDauerbuchungen)
        Me.Modul_offeneBuchen.Controls.Add(Me.btnNummer)
        Me.Modul_offeneBuchen.Controls.Add(Me.DTPicker2)
        Me.Modul_offeneBuchen.Controls.Add(Me.TxtBeleg)
        Me.Modul_offeneBuchen.Controls.Add(Me.Label4)
        Me.Modul_offeneBuchen.Controls.Add(Me.Label3)
        Me.Modul_offeneBuchen.Controls.Add(Me.Label2)
        Me.Modul_offeneBuchen.Controls.Add(Me.Label1)
        Me.Modul_offeneBuchen.Controls.Add(Me.panUeberweisungBuchen)
        Me.Modul_offeneBuchen.Controls.Add(Me.panBuchungssatz)
        Me.Modul_offeneBuchen.Name = "Modul_offeneBuchen"
        Me.HelpProvider1.SetShowHelp(Me.Modul_offeneBuchen, CType(resources.GetObject("Modul_offeneBuchen.ShowHelp"), Boolean))
        '
        'LvLetzteBuchungen
        '
        resources.ApplyResources(Me.LvLetzteBuchungen, "LvLetzteBuchungen")
        Me.LvLetzteBuchungen.BackColor = System.Drawing.Color.Black
        Me.LvLetzteBuchungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.LvLetzteBuchungen.HideSelection = False
        Me.LvLetzteBuchungen.Name = "LvLetzteBuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LvLetzteBuchungen, CType(resources.GetObject("LvLetzteBuchungen.ShowHelp"), Boolean))
        Me.LvLetzteBuchungen.UseCompatibleStateImageBehavior = False
        Me.LvLetzteBuchungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'LvDauerbuchungen
        '
        resources.ApplyResources(Me.LvDauerbuchungen, "LvDauerbuchungen")
        Me.LvDauerbuchungen.BackColor = System.Drawing.Color.Gray
        Me.LvDauerbuchungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LvDauerbuchungen.HideSelection = False
        Me.LvDauerbuchungen.Name = "LvDauerbuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LvDauerbuchungen, CType(resources.GetObject("LvDauerbuchungen.ShowHelp"), Boolean))
        Me.LvDauerbuchungen.UseCompatibleStateImageBehavior = False
        Me.LvDauerbuchungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'btnNummer
        '
        Me.btnNummer.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnNummer, "btnNummer")
        Me.btnNummer.Name = "btnNummer"
        Me.HelpProvider1.SetShowHelp(Me.btnNummer, CType(resources.GetObject("btnNummer.ShowHelp"), Boolean))
        Me.btnNummer.TabStop = False
        Me.btnNummer.UseVisualStyleBackColor = False
        '
        'DTPicker2
        '
        resources.ApplyResources(Me.DTPicker2, "DTPicker2")
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPicker2.Name = "DTPicker2"
        Me.HelpProvider1.SetShowHelp(Me.DTPicker2, CType(resources.GetObject("DTPicker2.ShowHelp"), Boolean))
        '
        'TxtBeleg
        '
        Me.TxtBeleg.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeleg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBeleg, "TxtBeleg")
        Me.TxtBeleg.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeleg.Name = "TxtBeleg"
        Me.HelpProvider1.SetShowHelp(Me.TxtBeleg, CType(resources.GetObject("TxtBeleg.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'panUeberweisungBuchen
        '
        resources.ApplyResources(Me.panUeberweisungBuchen, "panUeberweisungBuchen")
        Me.panUeberweisungBuchen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panUeberweisungBuchen.Controls.Add(Me.txtUeberweisungBuchenVerwendungszweck3)
        Me.panUeberweisungBuchen.Controls.Add(Me.Label84)
        Me.panUeberweisungBuchen.Controls.Add(Me.txtEmpfaengerIBAN)
        Me.panUeberweisungBuchen.Controls.Add(Me.Label58)
        Me.panUeberweisungBuchen.Controls.Add(Me.txtEmpfaengerBIC)
        Me.panUeberweisungBuchen.Controls.Add(Me.Label59)
        Me.panUeberweisungBuchen.Controls.Add(Me.chkAuslandsueberweisung)
        Me.panUeberweisungBuchen.Controls.Add(Me.txtUeberweisungBuchenVerwendungszweck2)
        Me.panUeberweisungBuchen.Controls.Add(Me.txtUeberweisungBuchenVerwendungszweck1)
        Me.panUeberweisungBuchen.Controls.Add(Me.txtUeberweisungBuchenBetrag)
        Me.panUeberweisungBuchen.Controls.Add(Me.txtUeberweisungBuchenEmpfaenger)
        Me.panUeberweisungBuchen.Controls.Add(Me.Label15)
        Me.panUeberweisungBuchen.Controls.Add(Me.Label14)
        Me.panUeberweisungBuchen.Controls.Add(Me.Label13)
        Me.panUeberweisungBuchen.Controls.Add(Me.Label12)
        Me.panUeberweisungBuchen.Controls.Add(Me.Label11)
        Me.panUeberweisungBuchen.Name = "panUeberweisungBuchen"
        Me.HelpProvider1.SetShowHelp(Me.panUeberweisungBuchen, CType(resources.GetObject("panUeberweisungBuchen.ShowHelp"), Boolean))
        '
        'txtUeberweisungBuchenVerwendungszweck3
        '
        Me.txtUeberweisungBuchenVerwendungszweck3.BackColor = System.Drawing.Color.White
        Me.txtUeberweisungBuchenVerwendungszweck3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUeberweisungBuchenVerwendungszweck3, "txtUeberweisungBuchenVerwendungszweck3")
        Me.txtUeberweisungBuchenVerwendungszweck3.ForeColor = System.Drawing.Color.Black
        Me.txtUeberweisungBuchenVerwendungszweck3.Name = "txtUeberweisungBuchenVerwendungszweck3"
        Me.HelpProvider1.SetShowHelp(Me.txtUeberweisungBuchenVerwendungszweck3, CType(resources.GetObject("txtUeberweisungBuchenVerwendungszweck3.ShowHelp"), Boolean))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Name = "Label84"
        Me.HelpProvider1.SetShowHelp(Me.Label84, CType(resources.GetObject("Label84.ShowHelp"), Boolean))
        '
        'txtEmpfaengerIBAN
        '
        Me.txtEmpfaengerIBAN.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtEmpfaengerIBAN, "txtEmpfaengerIBAN")
        Me.txtEmpfaengerIBAN.ForeColor = System.Drawing.Color.Black
        Me.txtEmpfaengerIBAN.Name = "txtEmpfaengerIBAN"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerIBAN, CType(resources.GetObject("txtEmpfaengerIBAN.ShowHelp"), Boolean))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.Red
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"), Boolean))
        '
        'txtEmpfaengerBIC
        '
        Me.txtEmpfaengerBIC.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtEmpfaengerBIC, "txtEmpfaengerBIC")
        Me.txtEmpfaengerBIC.ForeColor = System.Drawing.Color.Black
        Me.txtEmpfaengerBIC.Name = "txtEmpfaengerBIC"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerBIC, CType(resources.GetObject("txtEmpfaengerBIC.ShowHelp"), Boolean))
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.ForeColor = System.Drawing.Color.Red
        Me.Label59.Name = "Label59"
        Me.HelpProvider1.SetShowHelp(Me.Label59, CType(resources.GetObject("Label59.ShowHelp"), Boolean))
        '
        'chkAuslandsueberweisung
        '
        resources.ApplyResources(Me.chkAuslandsueberweisung, "chkAuslandsueberweisung")
        Me.chkAuslandsueberweisung.Name = "chkAuslandsueberweisung"
        Me.HelpProvider1.SetShowHelp(Me.chkAuslandsueberweisung, CType(resources.GetObject("chkAuslandsueberweisung.ShowHelp"), Boolean))
        Me.chkAuslandsueberweisung.UseVisualStyleBackColor = True
        '
        'txtUeberweisungBuchenVerwendungszweck2
        '
        Me.txtUeberweisungBuchenVerwendungszweck2.BackColor = System.Drawing.Color.White
        Me.txtUeberweisungBuchenVerwendungszweck2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUeberweisungBuchenVerwendungszweck2, "txtUeberweisungBuchenVerwendungszweck2")
        Me.txtUeberweisungBuchenVerwendungszweck2.ForeColor = System.Drawing.Color.Black
        Me.txtUeberweisungBuchenVerwendungszweck2.Name = "txtUeberweisungBuchenVerwendungszweck2"
        Me.HelpProvider1.SetShowHelp(Me.txtUeberweisungBuchenVerwendungszweck2, CType(resources.GetObject("txtUeberweisungBuchenVerwendungszweck2.ShowHelp"), Boolean))
        '
        'txtUeberweisungBuchenVerwendungszweck1
        '
        Me.txtUeberweisungBuchenVerwendungszweck1.BackColor = System.Drawing.Color.White
        Me.txtUeberweisungBuchenVerwendungszweck1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUeberweisungBuchenVerwendungszweck1, "txtUeberweisungBuchenVerwendungszweck1")
        Me.txtUeberweisungBuchenVerwendungszweck1.ForeColor = System.Drawing.Color.Black
        Me.txtUeberweisungBuchenVerwendungszweck1.Name = "txtUeberweisungBuchenVerwendungszweck1"
        Me.HelpProvider1.SetShowHelp(Me.txtUeberweisungBuchenVerwendungszweck1, CType(resources.GetObject("txtUeberweisungBuchenVerwendungszweck1.ShowHelp"), Boolean))
        '
        'txtUeberweisungBuchenBetrag
        '
        Me.txtUeberweisungBuchenBetrag.BackColor = System.Drawing.Color.White
        Me.txtUeberweisungBuchenBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUeberweisungBuchenBetrag, "txtUeberweisungBuchenBetrag")
        Me.txtUeberweisungBuchenBetrag.ForeColor = System.Drawing.Color.Black
        Me.txtUeberweisungBuchenBetrag.Name = "txtUeberweisungBuchenBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtUeberweisungBuchenBetrag, CType(resources.GetObject("txtUeberweisungBuchenBetrag.ShowHelp"), Boolean))
        '
        'txtUeberweisungBuchenEmpfaenger
        '
        Me.txtUeberweisungBuchenEmpfaenger.BackColor = System.Drawing.Color.White
        Me.txtUeberweisungBuchenEmpfaenger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUeberweisungBuchenEmpfaenger, "txtUeberweisungBuchenEmpfaenger")
        Me.txtUeberweisungBuchenEmpfaenger.ForeColor = System.Drawing.Color.Black
        Me.txtUeberweisungBuchenEmpfaenger.Name = "txtUeberweisungBuchenEmpfaenger"
        Me.HelpProvider1.SetShowHelp(Me.txtUeberweisungBuchenEmpfaenger, CType(resources.GetObject("txtUeberweisungBuchenEmpfaenger.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'panBuchungssatz
        '
        resources.ApplyResources(Me.panBuchungssatz, "panBuchungssatz")
        Me.panBuchungssatz.Controls.Add(Me.LblKontoHabenAusgleich)
        Me.panBuchungssatz.Controls.Add(Me.LblKontoSollAusgleich)
        Me.panBuchungssatz.Controls.Add(Me.Label65)
        Me.panBuchungssatz.Controls.Add(Me.DtpOPTermin)
        Me.panBuchungssatz.Controls.Add(Me.CbTerminBuchen)
        Me.panBuchungssatz.Controls.Add(Me.TxtOffeneBuchung_Text3)
        Me.panBuchungssatz.Controls.Add(Me.TxtOffeneBuchung_Text2)
        Me.panBuchungssatz.Controls.Add(Me.TxtOffeneBuchung_Text1)
        Me.panBuchungssatz.Controls.Add(Me.TxtOffeneBuchung_Betrag)
        Me.panBuchungssatz.Controls.Add(Me.TxtOffeneBuchung_Haben)
        Me.panBuchungssatz.Controls.Add(Me.TxtOffeneBuchung_Soll)
        Me.panBuchungssatz.Controls.Add(Me.Label10)
        Me.panBuchungssatz.Controls.Add(Me.Label9)
        Me.panBuchungssatz.Controls.Add(Me.Label8)
        Me.panBuchungssatz.Controls.Add(Me.Label7)
        Me.panBuchungssatz.Controls.Add(Me.Label6)
        Me.panBuchungssatz.Controls.Add(Me.Label5)
        Me.panBuchungssatz.Name = "panBuchungssatz"
        Me.HelpProvider1.SetShowHelp(Me.panBuchungssatz, CType(resources.GetObject("panBuchungssatz.ShowHelp"), Boolean))
        '
        'LblKontoHabenAusgleich
        '
        resources.ApplyResources(Me.LblKontoHabenAusgleich, "LblKontoHabenAusgleich")
        Me.LblKontoHabenAusgleich.Name = "LblKontoHabenAusgleich"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoHabenAusgleich, CType(resources.GetObject("LblKontoHabenAusgleich.ShowHelp"), Boolean))
        '
        'LblKontoSollAusgleich
        '
        resources.ApplyResources(Me.LblKontoSollAusgleich, "LblKontoSollAusgleich")
        Me.LblKontoSollAusgleich.Name = "LblKontoSollAusgleich"
        Me.HelpProvider1.SetShowHelp(Me.LblKontoSollAusgleich, CType(resources.GetObject("LblKontoSollAusgleich.ShowHelp"), Boolean))
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Name = "Label65"
        Me.HelpProvider1.SetShowHelp(Me.Label65, CType(resources.GetObject("Label65.ShowHelp"), Boolean))
        '
        'DtpOPTermin
        '
        resources.ApplyResources(Me.DtpOPTermin, "DtpOPTermin")
        Me.DtpOPTermin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpOPTermin.Name = "DtpOPTermin"
        Me.HelpProvider1.SetShowHelp(Me.DtpOPTermin, CType(resources.GetObject("DtpOPTermin.ShowHelp"), Boolean))
        '
        'CbTerminBuchen
        '
        resources.ApplyResources(Me.CbTerminBuchen, "CbTerminBuchen")
        Me.CbTerminBuchen.ForeColor = System.Drawing.Color.White
        Me.CbTerminBuchen.Name = "CbTerminBuchen"
        Me.HelpProvider1.SetShowHelp(Me.CbTerminBuchen, CType(resources.GetObject("CbTerminBuchen.ShowHelp"), Boolean))
        Me.CbTerminBuchen.UseVisualStyleBackColor = True
        '
        'TxtOffeneBuchung_Text3
        '
        Me.TxtOffeneBuchung_Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneBuchung_Text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneBuchung_Text3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtOffeneBuchung_Text3, "TxtOffeneBuchung_Text3")
        Me.TxtOffeneBuchung_Text3.Name = "TxtOffeneBuchung_Text3"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneBuchung_Text3, CType(resources.GetObject("TxtOffeneBuchung_Text3.ShowHelp"), Boolean))
        '
        'TxtOffeneBuchung_Text2
        '
        Me.TxtOffeneBuchung_Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneBuchung_Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneBuchung_Text2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtOffeneBuchung_Text2, "TxtOffeneBuchung_Text2")
        Me.TxtOffeneBuchung_Text2.Name = "TxtOffeneBuchung_Text2"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneBuchung_Text2, CType(resources.GetObject("TxtOffeneBuchung_Text2.ShowHelp"), Boolean))
        '
        'TxtOffeneBuchung_Text1
        '
        Me.TxtOffeneBuchung_Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneBuchung_Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneBuchung_Text1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtOffeneBuchung_Text1, "TxtOffeneBuchung_Text1")
        Me.TxtOffeneBuchung_Text1.Name = "TxtOffeneBuchung_Text1"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneBuchung_Text1, CType(resources.GetObject("TxtOffeneBuchung_Text1.ShowHelp"), Boolean))
        '
        'TxtOffeneBuchung_Betrag
        '
        Me.TxtOffeneBuchung_Betrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneBuchung_Betrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneBuchung_Betrag.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtOffeneBuchung_Betrag, "TxtOffeneBuchung_Betrag")
        Me.TxtOffeneBuchung_Betrag.Name = "TxtOffeneBuchung_Betrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneBuchung_Betrag, CType(resources.GetObject("TxtOffeneBuchung_Betrag.ShowHelp"), Boolean))
        '
        'TxtOffeneBuchung_Haben
        '
        Me.TxtOffeneBuchung_Haben.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneBuchung_Haben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneBuchung_Haben.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtOffeneBuchung_Haben, "TxtOffeneBuchung_Haben")
        Me.TxtOffeneBuchung_Haben.Name = "TxtOffeneBuchung_Haben"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneBuchung_Haben, CType(resources.GetObject("TxtOffeneBuchung_Haben.ShowHelp"), Boolean))
        '
        'TxtOffeneBuchung_Soll
        '
        Me.TxtOffeneBuchung_Soll.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneBuchung_Soll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneBuchung_Soll.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.TxtOffeneBuchung_Soll, "TxtOffeneBuchung_Soll")
        Me.TxtOffeneBuchung_Soll.Name = "TxtOffeneBuchung_Soll"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneBuchung_Soll, CType(resources.GetObject("TxtOffeneBuchung_Soll.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Modul_offeneDauerbuchungenJahr
        '
        resources.ApplyResources(Me.Modul_offeneDauerbuchungenJahr, "Modul_offeneDauerbuchungenJahr")
        Me.Modul_offeneDauerbuchungenJahr.BackColor = System.Drawing.Color.Transparent
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.txtOffeneJahrHaben_Ausgleich)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.txtOffeneJahrSoll_Ausgleich)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label69)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label68)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.txtOffeneJahrBuchungstext3)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.txtOffeneJahrBuchungstext2)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.txtOffeneJahrBuchungstext1)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.txtOffeneJahrBetrag)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.txtOffeneJahrHaben_Erstellung)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.txtOffeneJahrSoll_Erstellung)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label17)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label18)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label19)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label20)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label21)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label22)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.LbOffeneJahr)
        Me.Modul_offeneDauerbuchungenJahr.Controls.Add(Me.Label16)
        Me.Modul_offeneDauerbuchungenJahr.Name = "Modul_offeneDauerbuchungenJahr"
        Me.HelpProvider1.SetShowHelp(Me.Modul_offeneDauerbuchungenJahr, CType(resources.GetObject("Modul_offeneDauerbuchungenJahr.ShowHelp"), Boolean))
        '
        'txtOffeneJahrHaben_Ausgleich
        '
        resources.ApplyResources(Me.txtOffeneJahrHaben_Ausgleich, "txtOffeneJahrHaben_Ausgleich")
        Me.txtOffeneJahrHaben_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOffeneJahrHaben_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffeneJahrHaben_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.txtOffeneJahrHaben_Ausgleich.Name = "txtOffeneJahrHaben_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.txtOffeneJahrHaben_Ausgleich, CType(resources.GetObject("txtOffeneJahrHaben_Ausgleich.ShowHelp"), Boolean))
        '
        'txtOffeneJahrSoll_Ausgleich
        '
        resources.ApplyResources(Me.txtOffeneJahrSoll_Ausgleich, "txtOffeneJahrSoll_Ausgleich")
        Me.txtOffeneJahrSoll_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOffeneJahrSoll_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffeneJahrSoll_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.txtOffeneJahrSoll_Ausgleich.Name = "txtOffeneJahrSoll_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.txtOffeneJahrSoll_Ausgleich, CType(resources.GetObject("txtOffeneJahrSoll_Ausgleich.ShowHelp"), Boolean))
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.ForeColor = System.Drawing.Color.White
        Me.Label69.Name = "Label69"
        Me.HelpProvider1.SetShowHelp(Me.Label69, CType(resources.GetObject("Label69.ShowHelp"), Boolean))
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Name = "Label68"
        Me.HelpProvider1.SetShowHelp(Me.Label68, CType(resources.GetObject("Label68.ShowHelp"), Boolean))
        '
        'txtOffeneJahrBuchungstext3
        '
        resources.ApplyResources(Me.txtOffeneJahrBuchungstext3, "txtOffeneJahrBuchungstext3")
        Me.txtOffeneJahrBuchungstext3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOffeneJahrBuchungstext3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffeneJahrBuchungstext3.ForeColor = System.Drawing.Color.Yellow
        Me.txtOffeneJahrBuchungstext3.Name = "txtOffeneJahrBuchungstext3"
        Me.HelpProvider1.SetShowHelp(Me.txtOffeneJahrBuchungstext3, CType(resources.GetObject("txtOffeneJahrBuchungstext3.ShowHelp"), Boolean))
        '
        'txtOffeneJahrBuchungstext2
        '
        resources.ApplyResources(Me.txtOffeneJahrBuchungstext2, "txtOffeneJahrBuchungstext2")
        Me.txtOffeneJahrBuchungstext2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOffeneJahrBuchungstext2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffeneJahrBuchungstext2.ForeColor = System.Drawing.Color.Yellow
        Me.txtOffeneJahrBuchungstext2.Name = "txtOffeneJahrBuchungstext2"
        Me.HelpProvider1.SetShowHelp(Me.txtOffeneJahrBuchungstext2, CType(resources.GetObject("txtOffeneJahrBuchungstext2.ShowHelp"), Boolean))
        '
        'txtOffeneJahrBuchungstext1
        '
        resources.ApplyResources(Me.txtOffeneJahrBuchungstext1, "txtOffeneJahrBuchungstext1")
        Me.txtOffeneJahrBuchungstext1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOffeneJahrBuchungstext1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffeneJahrBuchungstext1.ForeColor = System.Drawing.Color.Yellow
        Me.txtOffeneJahrBuchungstext1.Name = "txtOffeneJahrBuchungstext1"
        Me.HelpProvider1.SetShowHelp(Me.txtOffeneJahrBuchungstext1, CType(resources.GetObject("txtOffeneJahrBuchungstext1.ShowHelp"), Boolean))
        '
        'txtOffeneJahrBetrag
        '
        resources.ApplyResources(Me.txtOffeneJahrBetrag, "txtOffeneJahrBetrag")
        Me.txtOffeneJahrBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOffeneJahrBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffeneJahrBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.txtOffeneJahrBetrag.Name = "txtOffeneJahrBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtOffeneJahrBetrag, CType(resources.GetObject("txtOffeneJahrBetrag.ShowHelp"), Boolean))
        '
        'txtOffeneJahrHaben_Erstellung
        '
        resources.ApplyResources(Me.txtOffeneJahrHaben_Erstellung, "txtOffeneJahrHaben_Erstellung")
        Me.txtOffeneJahrHaben_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOffeneJahrHaben_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffeneJahrHaben_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.txtOffeneJahrHaben_Erstellung.Name = "txtOffeneJahrHaben_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.txtOffeneJahrHaben_Erstellung, CType(resources.GetObject("txtOffeneJahrHaben_Erstellung.ShowHelp"), Boolean))
        '
        'txtOffeneJahrSoll_Erstellung
        '
        resources.ApplyResources(Me.txtOffeneJahrSoll_Erstellung, "txtOffeneJahrSoll_Erstellung")
        Me.txtOffeneJahrSoll_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOffeneJahrSoll_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffeneJahrSoll_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.txtOffeneJahrSoll_Erstellung.Name = "txtOffeneJahrSoll_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.txtOffeneJahrSoll_Erstellung, CType(resources.GetObject("txtOffeneJahrSoll_Erstellung.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'LbOffeneJahr
        '
        resources.ApplyResources(Me.LbOffeneJahr, "LbOffeneJahr")
        Me.LbOffeneJahr.BackColor = System.Drawing.Color.Gray
        Me.LbOffeneJahr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbOffeneJahr.ForeColor = System.Drawing.Color.Yellow
        Me.LbOffeneJahr.FormattingEnabled = True
        Me.LbOffeneJahr.Name = "LbOffeneJahr"
        Me.HelpProvider1.SetShowHelp(Me.LbOffeneJahr, CType(resources.GetObject("LbOffeneJahr.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Modul_offeneDauerbuchungenMonat
        '
        resources.ApplyResources(Me.Modul_offeneDauerbuchungenMonat, "Modul_offeneDauerbuchungenMonat")
        Me.Modul_offeneDauerbuchungenMonat.BackColor = System.Drawing.Color.Transparent
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label71)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.TxtOffeneMonatHaben_Ausgleich)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.TxtOffeneMonatSoll_Ausgleich)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label70)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.TxtOffeneMonatText3)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.TxtOffeneMonatText2)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.TxtOffeneMonatText1)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.TxtOffeneMonatBetrag)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.TxtOffeneMonatHaben_Erstellung)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.TxtOffeneMonatSoll_Erstellung)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label23)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label24)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label25)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label26)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label27)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label28)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.LbOffeneMonat)
        Me.Modul_offeneDauerbuchungenMonat.Controls.Add(Me.Label29)
        Me.Modul_offeneDauerbuchungenMonat.Name = "Modul_offeneDauerbuchungenMonat"
        Me.HelpProvider1.SetShowHelp(Me.Modul_offeneDauerbuchungenMonat, CType(resources.GetObject("Modul_offeneDauerbuchungenMonat.ShowHelp"), Boolean))
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.ForeColor = System.Drawing.Color.White
        Me.Label71.Name = "Label71"
        Me.HelpProvider1.SetShowHelp(Me.Label71, CType(resources.GetObject("Label71.ShowHelp"), Boolean))
        '
        'TxtOffeneMonatHaben_Ausgleich
        '
        resources.ApplyResources(Me.TxtOffeneMonatHaben_Ausgleich, "TxtOffeneMonatHaben_Ausgleich")
        Me.TxtOffeneMonatHaben_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneMonatHaben_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneMonatHaben_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOffeneMonatHaben_Ausgleich.Name = "TxtOffeneMonatHaben_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneMonatHaben_Ausgleich, CType(resources.GetObject("TxtOffeneMonatHaben_Ausgleich.ShowHelp"), Boolean))
        '
        'TxtOffeneMonatSoll_Ausgleich
        '
        resources.ApplyResources(Me.TxtOffeneMonatSoll_Ausgleich, "TxtOffeneMonatSoll_Ausgleich")
        Me.TxtOffeneMonatSoll_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneMonatSoll_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneMonatSoll_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOffeneMonatSoll_Ausgleich.Name = "TxtOffeneMonatSoll_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneMonatSoll_Ausgleich, CType(resources.GetObject("TxtOffeneMonatSoll_Ausgleich.ShowHelp"), Boolean))
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"), Boolean))
        '
        'TxtOffeneMonatText3
        '
        resources.ApplyResources(Me.TxtOffeneMonatText3, "TxtOffeneMonatText3")
        Me.TxtOffeneMonatText3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneMonatText3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneMonatText3.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOffeneMonatText3.Name = "TxtOffeneMonatText3"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneMonatText3, CType(resources.GetObject("TxtOffeneMonatText3.ShowHelp"), Boolean))
        '
        'TxtOffeneMonatText2
        '
        resources.ApplyResources(Me.TxtOffeneMonatText2, "TxtOffeneMonatText2")
        Me.TxtOffeneMonatText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneMonatText2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneMonatText2.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOffeneMonatText2.Name = "TxtOffeneMonatText2"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneMonatText2, CType(resources.GetObject("TxtOffeneMonatText2.ShowHelp"), Boolean))
        '
        'TxtOffeneMonatText1
        '
        resources.ApplyResources(Me.TxtOffeneMonatText1, "TxtOffeneMonatText1")
        Me.TxtOffeneMonatText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneMonatText1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneMonatText1.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOffeneMonatText1.Name = "TxtOffeneMonatText1"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneMonatText1, CType(resources.GetObject("TxtOffeneMonatText1.ShowHelp"), Boolean))
        '
        'TxtOffeneMonatBetrag
        '
        resources.ApplyResources(Me.TxtOffeneMonatBetrag, "TxtOffeneMonatBetrag")
        Me.TxtOffeneMonatBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneMonatBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneMonatBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOffeneMonatBetrag.Name = "TxtOffeneMonatBetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneMonatBetrag, CType(resources.GetObject("TxtOffeneMonatBetrag.ShowHelp"), Boolean))
        '
        'TxtOffeneMonatHaben_Erstellung
        '
        resources.ApplyResources(Me.TxtOffeneMonatHaben_Erstellung, "TxtOffeneMonatHaben_Erstellung")
        Me.TxtOffeneMonatHaben_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneMonatHaben_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneMonatHaben_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOffeneMonatHaben_Erstellung.Name = "TxtOffeneMonatHaben_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneMonatHaben_Erstellung, CType(resources.GetObject("TxtOffeneMonatHaben_Erstellung.ShowHelp"), Boolean))
        '
        'TxtOffeneMonatSoll_Erstellung
        '
        resources.ApplyResources(Me.TxtOffeneMonatSoll_Erstellung, "TxtOffeneMonatSoll_Erstellung")
        Me.TxtOffeneMonatSoll_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtOffeneMonatSoll_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOffeneMonatSoll_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtOffeneMonatSoll_Erstellung.Name = "TxtOffeneMonatSoll_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.TxtOffeneMonatSoll_Erstellung, CType(resources.GetObject("TxtOffeneMonatSoll_Erstellung.ShowHelp"), Boolean))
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
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        '
        'LbOffeneMonat
        '
        resources.ApplyResources(Me.LbOffeneMonat, "LbOffeneMonat")
        Me.LbOffeneMonat.BackColor = System.Drawing.Color.Gray
        Me.LbOffeneMonat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbOffeneMonat.ForeColor = System.Drawing.Color.Yellow
        Me.LbOffeneMonat.FormattingEnabled = True
        Me.LbOffeneMonat.Name = "LbOffeneMonat"
        Me.HelpProvider1.SetShowHelp(Me.LbOffeneMonat, CType(resources.GetObject("LbOffeneMonat.ShowHelp"), Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'Modul_DauerbuchungPflegen
        '
        resources.ApplyResources(Me.Modul_DauerbuchungPflegen, "Modul_DauerbuchungPflegen")
        Me.Modul_DauerbuchungPflegen.BackColor = System.Drawing.Color.Transparent
        Me.Modul_DauerbuchungPflegen.Controls.Add(Me.Label30)
        Me.Modul_DauerbuchungPflegen.Controls.Add(Me.LbDauerbuchungen)
        Me.Modul_DauerbuchungPflegen.Controls.Add(Me.PanDauerbuchung)
        Me.Modul_DauerbuchungPflegen.ForeColor = System.Drawing.Color.White
        Me.Modul_DauerbuchungPflegen.Name = "Modul_DauerbuchungPflegen"
        Me.HelpProvider1.SetShowHelp(Me.Modul_DauerbuchungPflegen, CType(resources.GetObject("Modul_DauerbuchungPflegen.ShowHelp"), Boolean))
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Cyan
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'LbDauerbuchungen
        '
        resources.ApplyResources(Me.LbDauerbuchungen, "LbDauerbuchungen")
        Me.LbDauerbuchungen.BackColor = System.Drawing.Color.Gray
        Me.LbDauerbuchungen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbDauerbuchungen.ForeColor = System.Drawing.Color.Yellow
        Me.LbDauerbuchungen.FormattingEnabled = True
        Me.LbDauerbuchungen.Name = "LbDauerbuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LbDauerbuchungen, CType(resources.GetObject("LbDauerbuchungen.ShowHelp"), Boolean))
        '
        'PanDauerbuchung
        '
        resources.ApplyResources(Me.PanDauerbuchung, "PanDauerbuchung")
        Me.PanDauerbuchung.Controls.Add(Me.ChkNurBuchungsjahrDauerbuchung)
        Me.PanDauerbuchung.Controls.Add(Me.QTabDokumenteDauerbuchung)
        Me.PanDauerbuchung.Controls.Add(Me.CboDauerbuchungHabenErstellung)
        Me.PanDauerbuchung.Controls.Add(Me.CboDauerbuchungSollErstellung)
        Me.PanDauerbuchung.Controls.Add(Me.Label67)
        Me.PanDauerbuchung.Controls.Add(Me.CboDauerbuchungHabenAusgleich)
        Me.PanDauerbuchung.Controls.Add(Me.CboDauerbuchungSollAusgleich)
        Me.PanDauerbuchung.Controls.Add(Me.Label66)
        Me.PanDauerbuchung.Controls.Add(Me.btnAdresseDauerbuchung)
        Me.PanDauerbuchung.Controls.Add(Me.txtDauerbuchungBetreff)
        Me.PanDauerbuchung.Controls.Add(Me.txtDauerbuchungAdressenSchluessel)
        Me.PanDauerbuchung.Controls.Add(Me.Label35)
        Me.PanDauerbuchung.Controls.Add(Me.cboWaehrungNormalBuchung)
        Me.PanDauerbuchung.Controls.Add(Me.Label34)
        Me.PanDauerbuchung.Controls.Add(Me.Label33)
        Me.PanDauerbuchung.Controls.Add(Me.Label32)
        Me.PanDauerbuchung.Controls.Add(Me.rbDauerbuchungJaehrlich)
        Me.PanDauerbuchung.Controls.Add(Me.Label31)
        Me.PanDauerbuchung.Controls.Add(Me.rbDauerbuchungHalbjaehrlich)
        Me.PanDauerbuchung.Controls.Add(Me.rbDauerbuchungVierteljaehrlich)
        Me.PanDauerbuchung.Controls.Add(Me.rbDauerbuchung2Monatlich)
        Me.PanDauerbuchung.Controls.Add(Me.txtDauerbuchungBetrag)
        Me.PanDauerbuchung.Controls.Add(Me.rbDauerbuchungMonatlich)
        Me.PanDauerbuchung.Controls.Add(Me.txtDauerbuchungBuchungstext1)
        Me.PanDauerbuchung.Controls.Add(Me.rbDauerbuchung2Woechentlich)
        Me.PanDauerbuchung.Controls.Add(Me.txtDauerbuchungBuchungstext2)
        Me.PanDauerbuchung.Controls.Add(Me.rbDauerbuchungWoechentlich)
        Me.PanDauerbuchung.Controls.Add(Me.txtDauerbuchungBuchungstext3)
        Me.PanDauerbuchung.Controls.Add(Me.rbDauerbuchungTaeglich)
        Me.PanDauerbuchung.Controls.Add(Me.Label36)
        Me.PanDauerbuchung.Controls.Add(Me.Label38)
        Me.PanDauerbuchung.Controls.Add(Me.DTPicker1)
        Me.PanDauerbuchung.Controls.Add(Me.Label37)
        Me.PanDauerbuchung.Name = "PanDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.PanDauerbuchung, CType(resources.GetObject("PanDauerbuchung.ShowHelp"), Boolean))
        '
        'ChkNurBuchungsjahrDauerbuchung
        '
        resources.ApplyResources(Me.ChkNurBuchungsjahrDauerbuchung, "ChkNurBuchungsjahrDauerbuchung")
        Me.ChkNurBuchungsjahrDauerbuchung.BackColor = System.Drawing.Color.Transparent
        Me.ChkNurBuchungsjahrDauerbuchung.ForeColor = System.Drawing.Color.White
        Me.ChkNurBuchungsjahrDauerbuchung.Name = "ChkNurBuchungsjahrDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.ChkNurBuchungsjahrDauerbuchung, CType(resources.GetObject("ChkNurBuchungsjahrDauerbuchung.ShowHelp"), Boolean))
        Me.ChkNurBuchungsjahrDauerbuchung.UseVisualStyleBackColor = False
        '
        'QTabDokumenteDauerbuchung
        '
        Me.QTabDokumenteDauerbuchung.Controls.Add(Me.PageDokumenteDauerbuchung)
        Me.QTabDokumenteDauerbuchung.Controls.Add(Me.PagKostenverteilung)
        Me.QTabDokumenteDauerbuchung.Controls.Add(Me.PagSteuern)
        resources.ApplyResources(Me.QTabDokumenteDauerbuchung, "QTabDokumenteDauerbuchung")
        Me.QTabDokumenteDauerbuchung.Name = "QTabDokumenteDauerbuchung"
        Me.QTabDokumenteDauerbuchung.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.QTabDokumenteDauerbuchung, CType(resources.GetObject("QTabDokumenteDauerbuchung.ShowHelp"), Boolean))
        '
        'PageDokumenteDauerbuchung
        '
        Me.PageDokumenteDauerbuchung.BackColor = System.Drawing.Color.Gray
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.LblPfadDauerbuchung)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.BtnDokumentAnsehenDauerbuchung)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.BtnLinkDauerbuchung)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.BtnDokumentSpeichernDauerbuchung)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.TxtBeschreibungDauerbuchung)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.TxtTitelDauerbuchung)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.TxtLinkDauerbuchung)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.Label75)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.Label76)
        Me.PageDokumenteDauerbuchung.Controls.Add(Me.Label77)
        resources.ApplyResources(Me.PageDokumenteDauerbuchung, "PageDokumenteDauerbuchung")
        Me.PageDokumenteDauerbuchung.Name = "PageDokumenteDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.PageDokumenteDauerbuchung, CType(resources.GetObject("PageDokumenteDauerbuchung.ShowHelp"), Boolean))
        '
        'LblPfadDauerbuchung
        '
        resources.ApplyResources(Me.LblPfadDauerbuchung, "LblPfadDauerbuchung")
        Me.LblPfadDauerbuchung.BackColor = System.Drawing.Color.Transparent
        Me.LblPfadDauerbuchung.ForeColor = System.Drawing.Color.White
        Me.LblPfadDauerbuchung.Name = "LblPfadDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.LblPfadDauerbuchung, CType(resources.GetObject("LblPfadDauerbuchung.ShowHelp"), Boolean))
        '
        'BtnDokumentAnsehenDauerbuchung
        '
        resources.ApplyResources(Me.BtnDokumentAnsehenDauerbuchung, "BtnDokumentAnsehenDauerbuchung")
        Me.BtnDokumentAnsehenDauerbuchung.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentAnsehenDauerbuchung.Image = My.Resources.Resources.iaAnalysis
        Me.BtnDokumentAnsehenDauerbuchung.Name = "BtnDokumentAnsehenDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentAnsehenDauerbuchung, CType(resources.GetObject("BtnDokumentAnsehenDauerbuchung.ShowHelp"), Boolean))
        Me.BtnDokumentAnsehenDauerbuchung.UseVisualStyleBackColor = False
        '
        'BtnLinkDauerbuchung
        '
        Me.BtnLinkDauerbuchung.BackColor = System.Drawing.Color.Transparent
        Me.BtnLinkDauerbuchung.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.BtnLinkDauerbuchung, "BtnLinkDauerbuchung")
        Me.BtnLinkDauerbuchung.Name = "BtnLinkDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.BtnLinkDauerbuchung, CType(resources.GetObject("BtnLinkDauerbuchung.ShowHelp"), Boolean))
        Me.BtnLinkDauerbuchung.TabStop = False
        Me.BtnLinkDauerbuchung.UseVisualStyleBackColor = False
        '
        'BtnDokumentSpeichernDauerbuchung
        '
        resources.ApplyResources(Me.BtnDokumentSpeichernDauerbuchung, "BtnDokumentSpeichernDauerbuchung")
        Me.BtnDokumentSpeichernDauerbuchung.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentSpeichernDauerbuchung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnDokumentSpeichernDauerbuchung.Image = My.Resources.Resources.Vista_Diskette
        Me.BtnDokumentSpeichernDauerbuchung.Name = "BtnDokumentSpeichernDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentSpeichernDauerbuchung, CType(resources.GetObject("BtnDokumentSpeichernDauerbuchung.ShowHelp"), Boolean))
        Me.BtnDokumentSpeichernDauerbuchung.UseVisualStyleBackColor = False
        '
        'TxtBeschreibungDauerbuchung
        '
        Me.TxtBeschreibungDauerbuchung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeschreibungDauerbuchung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBeschreibungDauerbuchung, "TxtBeschreibungDauerbuchung")
        Me.TxtBeschreibungDauerbuchung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeschreibungDauerbuchung.Name = "TxtBeschreibungDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.TxtBeschreibungDauerbuchung, CType(resources.GetObject("TxtBeschreibungDauerbuchung.ShowHelp"), Boolean))
        '
        'TxtTitelDauerbuchung
        '
        Me.TxtTitelDauerbuchung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtTitelDauerbuchung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTitelDauerbuchung, "TxtTitelDauerbuchung")
        Me.TxtTitelDauerbuchung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtTitelDauerbuchung.Name = "TxtTitelDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.TxtTitelDauerbuchung, CType(resources.GetObject("TxtTitelDauerbuchung.ShowHelp"), Boolean))
        '
        'TxtLinkDauerbuchung
        '
        Me.TxtLinkDauerbuchung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLinkDauerbuchung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtLinkDauerbuchung, "TxtLinkDauerbuchung")
        Me.TxtLinkDauerbuchung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLinkDauerbuchung.Name = "TxtLinkDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.TxtLinkDauerbuchung, CType(resources.GetObject("TxtLinkDauerbuchung.ShowHelp"), Boolean))
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.ForeColor = System.Drawing.Color.White
        Me.Label75.Name = "Label75"
        Me.HelpProvider1.SetShowHelp(Me.Label75, CType(resources.GetObject("Label75.ShowHelp"), Boolean))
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
        'PagKostenverteilung
        '
        Me.PagKostenverteilung.BackColor = System.Drawing.Color.Silver
        Me.PagKostenverteilung.Controls.Add(Me.CbAusgabeArtDB)
        Me.PagKostenverteilung.Controls.Add(Me.CbObjektDB)
        Me.PagKostenverteilung.Controls.Add(Me.CbKostenartDB)
        Me.PagKostenverteilung.Controls.Add(Me.Label81)
        Me.PagKostenverteilung.Controls.Add(Me.Label82)
        Me.PagKostenverteilung.Controls.Add(Me.Label83)
        resources.ApplyResources(Me.PagKostenverteilung, "PagKostenverteilung")
        Me.PagKostenverteilung.Name = "PagKostenverteilung"
        Me.HelpProvider1.SetShowHelp(Me.PagKostenverteilung, CType(resources.GetObject("PagKostenverteilung.ShowHelp"), Boolean))
        '
        'CbAusgabeArtDB
        '
        resources.ApplyResources(Me.CbAusgabeArtDB, "CbAusgabeArtDB")
        Me.CbAusgabeArtDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbAusgabeArtDB.ForeColor = System.Drawing.Color.Yellow
        Me.CbAusgabeArtDB.FormattingEnabled = True
        Me.CbAusgabeArtDB.Name = "CbAusgabeArtDB"
        Me.HelpProvider1.SetShowHelp(Me.CbAusgabeArtDB, CType(resources.GetObject("CbAusgabeArtDB.ShowHelp"), Boolean))
        '
        'CbObjektDB
        '
        resources.ApplyResources(Me.CbObjektDB, "CbObjektDB")
        Me.CbObjektDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbObjektDB.ForeColor = System.Drawing.Color.Yellow
        Me.CbObjektDB.FormattingEnabled = True
        Me.CbObjektDB.Name = "CbObjektDB"
        Me.HelpProvider1.SetShowHelp(Me.CbObjektDB, CType(resources.GetObject("CbObjektDB.ShowHelp"), Boolean))
        '
        'CbKostenartDB
        '
        resources.ApplyResources(Me.CbKostenartDB, "CbKostenartDB")
        Me.CbKostenartDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CbKostenartDB.ForeColor = System.Drawing.Color.Yellow
        Me.CbKostenartDB.FormattingEnabled = True
        Me.CbKostenartDB.Name = "CbKostenartDB"
        Me.HelpProvider1.SetShowHelp(Me.CbKostenartDB, CType(resources.GetObject("CbKostenartDB.ShowHelp"), Boolean))
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.Name = "Label81"
        Me.HelpProvider1.SetShowHelp(Me.Label81, CType(resources.GetObject("Label81.ShowHelp"), Boolean))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.ForeColor = System.Drawing.Color.White
        Me.Label82.Name = "Label82"
        Me.HelpProvider1.SetShowHelp(Me.Label82, CType(resources.GetObject("Label82.ShowHelp"), Boolean))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.Name = "Label83"
        Me.HelpProvider1.SetShowHelp(Me.Label83, CType(resources.GetObject("Label83.ShowHelp"), Boolean))
        '
        'PagSteuern
        '
        Me.PagSteuern.BackColor = System.Drawing.Color.DimGray
        Me.PagSteuern.Controls.Add(Me.CboSteuerrelevanzKategorie)
        Me.PagSteuern.Controls.Add(Me.ChkSteuerrelevanz)
        resources.ApplyResources(Me.PagSteuern, "PagSteuern")
        Me.PagSteuern.Name = "PagSteuern"
        Me.HelpProvider1.SetShowHelp(Me.PagSteuern, CType(resources.GetObject("PagSteuern.ShowHelp"), Boolean))
        '
        'CboSteuerrelevanzKategorie
        '
        resources.ApplyResources(Me.CboSteuerrelevanzKategorie, "CboSteuerrelevanzKategorie")
        Me.CboSteuerrelevanzKategorie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboSteuerrelevanzKategorie.ForeColor = System.Drawing.Color.Yellow
        Me.CboSteuerrelevanzKategorie.FormattingEnabled = True
        Me.CboSteuerrelevanzKategorie.Name = "CboSteuerrelevanzKategorie"
        Me.HelpProvider1.SetShowHelp(Me.CboSteuerrelevanzKategorie, CType(resources.GetObject("CboSteuerrelevanzKategorie.ShowHelp"), Boolean))
        '
        'ChkSteuerrelevanz
        '
        resources.ApplyResources(Me.ChkSteuerrelevanz, "ChkSteuerrelevanz")
        Me.ChkSteuerrelevanz.BackColor = System.Drawing.Color.Transparent
        Me.ChkSteuerrelevanz.ForeColor = System.Drawing.Color.White
        Me.ChkSteuerrelevanz.Name = "ChkSteuerrelevanz"
        Me.HelpProvider1.SetShowHelp(Me.ChkSteuerrelevanz, CType(resources.GetObject("ChkSteuerrelevanz.ShowHelp"), Boolean))
        Me.ChkSteuerrelevanz.UseVisualStyleBackColor = False
        '
        'CboDauerbuchungHabenErstellung
        '
        Me.CboDauerbuchungHabenErstellung.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CboDauerbuchungHabenErstellung, "CboDauerbuchungHabenErstellung")
        Me.CboDauerbuchungHabenErstellung.FormattingEnabled = True
        Me.CboDauerbuchungHabenErstellung.Name = "CboDauerbuchungHabenErstellung"
        Me.HelpProvider1.SetShowHelp(Me.CboDauerbuchungHabenErstellung, CType(resources.GetObject("CboDauerbuchungHabenErstellung.ShowHelp"), Boolean))
        '
        'CboDauerbuchungSollErstellung
        '
        Me.CboDauerbuchungSollErstellung.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CboDauerbuchungSollErstellung, "CboDauerbuchungSollErstellung")
        Me.CboDauerbuchungSollErstellung.FormattingEnabled = True
        Me.CboDauerbuchungSollErstellung.Name = "CboDauerbuchungSollErstellung"
        Me.HelpProvider1.SetShowHelp(Me.CboDauerbuchungSollErstellung, CType(resources.GetObject("CboDauerbuchungSollErstellung.ShowHelp"), Boolean))
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"), Boolean))
        '
        'CboDauerbuchungHabenAusgleich
        '
        Me.CboDauerbuchungHabenAusgleich.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CboDauerbuchungHabenAusgleich, "CboDauerbuchungHabenAusgleich")
        Me.CboDauerbuchungHabenAusgleich.FormattingEnabled = True
        Me.CboDauerbuchungHabenAusgleich.Name = "CboDauerbuchungHabenAusgleich"
        Me.HelpProvider1.SetShowHelp(Me.CboDauerbuchungHabenAusgleich, CType(resources.GetObject("CboDauerbuchungHabenAusgleich.ShowHelp"), Boolean))
        '
        'CboDauerbuchungSollAusgleich
        '
        Me.CboDauerbuchungSollAusgleich.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CboDauerbuchungSollAusgleich, "CboDauerbuchungSollAusgleich")
        Me.CboDauerbuchungSollAusgleich.FormattingEnabled = True
        Me.CboDauerbuchungSollAusgleich.Name = "CboDauerbuchungSollAusgleich"
        Me.HelpProvider1.SetShowHelp(Me.CboDauerbuchungSollAusgleich, CType(resources.GetObject("CboDauerbuchungSollAusgleich.ShowHelp"), Boolean))
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Name = "Label66"
        Me.HelpProvider1.SetShowHelp(Me.Label66, CType(resources.GetObject("Label66.ShowHelp"), Boolean))
        '
        'btnAdresseDauerbuchung
        '
        Me.btnAdresseDauerbuchung.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresseDauerbuchung.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnAdresseDauerbuchung, "btnAdresseDauerbuchung")
        Me.btnAdresseDauerbuchung.Name = "btnAdresseDauerbuchung"
        Me.HelpProvider1.SetShowHelp(Me.btnAdresseDauerbuchung, CType(resources.GetObject("btnAdresseDauerbuchung.ShowHelp"), Boolean))
        Me.btnAdresseDauerbuchung.UseVisualStyleBackColor = False
        '
        'txtDauerbuchungBetreff
        '
        Me.txtDauerbuchungBetreff.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.txtDauerbuchungBetreff, "txtDauerbuchungBetreff")
        Me.txtDauerbuchungBetreff.Name = "txtDauerbuchungBetreff"
        Me.HelpProvider1.SetShowHelp(Me.txtDauerbuchungBetreff, CType(resources.GetObject("txtDauerbuchungBetreff.ShowHelp"), Boolean))
        '
        'txtDauerbuchungAdressenSchluessel
        '
        Me.txtDauerbuchungAdressenSchluessel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDauerbuchungAdressenSchluessel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDauerbuchungAdressenSchluessel, "txtDauerbuchungAdressenSchluessel")
        Me.txtDauerbuchungAdressenSchluessel.ForeColor = System.Drawing.Color.Yellow
        Me.txtDauerbuchungAdressenSchluessel.Name = "txtDauerbuchungAdressenSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.txtDauerbuchungAdressenSchluessel, CType(resources.GetObject("txtDauerbuchungAdressenSchluessel.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'cboWaehrungNormalBuchung
        '
        Me.cboWaehrungNormalBuchung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrungNormalBuchung, "cboWaehrungNormalBuchung")
        Me.cboWaehrungNormalBuchung.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungNormalBuchung.FormattingEnabled = True
        Me.cboWaehrungNormalBuchung.Name = "cboWaehrungNormalBuchung"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungNormalBuchung, CType(resources.GetObject("cboWaehrungNormalBuchung.ShowHelp"), Boolean))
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
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'rbDauerbuchungJaehrlich
        '
        resources.ApplyResources(Me.rbDauerbuchungJaehrlich, "rbDauerbuchungJaehrlich")
        Me.rbDauerbuchungJaehrlich.ForeColor = System.Drawing.Color.White
        Me.rbDauerbuchungJaehrlich.Name = "rbDauerbuchungJaehrlich"
        Me.HelpProvider1.SetShowHelp(Me.rbDauerbuchungJaehrlich, CType(resources.GetObject("rbDauerbuchungJaehrlich.ShowHelp"), Boolean))
        Me.rbDauerbuchungJaehrlich.TabStop = True
        Me.rbDauerbuchungJaehrlich.UseVisualStyleBackColor = True
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'rbDauerbuchungHalbjaehrlich
        '
        resources.ApplyResources(Me.rbDauerbuchungHalbjaehrlich, "rbDauerbuchungHalbjaehrlich")
        Me.rbDauerbuchungHalbjaehrlich.ForeColor = System.Drawing.Color.White
        Me.rbDauerbuchungHalbjaehrlich.Name = "rbDauerbuchungHalbjaehrlich"
        Me.HelpProvider1.SetShowHelp(Me.rbDauerbuchungHalbjaehrlich, CType(resources.GetObject("rbDauerbuchungHalbjaehrlich.ShowHelp"), Boolean))
        Me.rbDauerbuchungHalbjaehrlich.TabStop = True
        Me.rbDauerbuchungHalbjaehrlich.UseVisualStyleBackColor = True
        '
        'rbDauerbuchungVierteljaehrlich
        '
        resources.ApplyResources(Me.rbDauerbuchungVierteljaehrlich, "rbDauerbuchungVierteljaehrlich")
        Me.rbDauerbuchungVierteljaehrlich.ForeColor = System.Drawing.Color.White
        Me.rbDauerbuchungVierteljaehrlich.Name = "rbDauerbuchungVierteljaehrlich"
        Me.HelpProvider1.SetShowHelp(Me.rbDauerbuchungVierteljaehrlich, CType(resources.GetObject("rbDauerbuchungVierteljaehrlich.ShowHelp"), Boolean))
        Me.rbDauerbuchungVierteljaehrlich.TabStop = True
        Me.rbDauerbuchungVierteljaehrlich.UseVisualStyleBackColor = True
        '
        'rbDauerbuchung2Monatlich
        '
        resources.ApplyResources(Me.rbDauerbuchung2Monatlich, "rbDauerbuchung2Monatlich")
        Me.rbDauerbuchung2Monatlich.ForeColor = System.Drawing.Color.White
        Me.rbDauerbuchung2Monatlich.Name = "rbDauerbuchung2Monatlich"
        Me.HelpProvider1.SetShowHelp(Me.rbDauerbuchung2Monatlich, CType(resources.GetObject("rbDauerbuchung2Monatlich.ShowHelp"), Boolean))
        Me.rbDauerbuchung2Monatlich.TabStop = True
        Me.rbDauerbuchung2Monatlich.UseVisualStyleBackColor = True
        '
        'txtDauerbuchungBetrag
        '
        Me.txtDauerbuchungBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDauerbuchungBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDauerbuchungBetrag, "txtDauerbuchungBetrag")
        Me.txtDauerbuchungBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.txtDauerbuchungBetrag.Name = "txtDauerbuchungBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtDauerbuchungBetrag, CType(resources.GetObject("txtDauerbuchungBetrag.ShowHelp"), Boolean))
        '
        'rbDauerbuchungMonatlich
        '
        resources.ApplyResources(Me.rbDauerbuchungMonatlich, "rbDauerbuchungMonatlich")
        Me.rbDauerbuchungMonatlich.ForeColor = System.Drawing.Color.White
        Me.rbDauerbuchungMonatlich.Name = "rbDauerbuchungMonatlich"
        Me.HelpProvider1.SetShowHelp(Me.rbDauerbuchungMonatlich, CType(resources.GetObject("rbDauerbuchungMonatlich.ShowHelp"), Boolean))
        Me.rbDauerbuchungMonatlich.TabStop = True
        Me.rbDauerbuchungMonatlich.UseVisualStyleBackColor = True
        '
        'txtDauerbuchungBuchungstext1
        '
        Me.txtDauerbuchungBuchungstext1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDauerbuchungBuchungstext1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDauerbuchungBuchungstext1, "txtDauerbuchungBuchungstext1")
        Me.txtDauerbuchungBuchungstext1.ForeColor = System.Drawing.Color.Yellow
        Me.txtDauerbuchungBuchungstext1.Name = "txtDauerbuchungBuchungstext1"
        Me.HelpProvider1.SetShowHelp(Me.txtDauerbuchungBuchungstext1, CType(resources.GetObject("txtDauerbuchungBuchungstext1.ShowHelp"), Boolean))
        '
        'rbDauerbuchung2Woechentlich
        '
        resources.ApplyResources(Me.rbDauerbuchung2Woechentlich, "rbDauerbuchung2Woechentlich")
        Me.rbDauerbuchung2Woechentlich.ForeColor = System.Drawing.Color.White
        Me.rbDauerbuchung2Woechentlich.Name = "rbDauerbuchung2Woechentlich"
        Me.HelpProvider1.SetShowHelp(Me.rbDauerbuchung2Woechentlich, CType(resources.GetObject("rbDauerbuchung2Woechentlich.ShowHelp"), Boolean))
        Me.rbDauerbuchung2Woechentlich.TabStop = True
        Me.rbDauerbuchung2Woechentlich.UseVisualStyleBackColor = True
        '
        'txtDauerbuchungBuchungstext2
        '
        Me.txtDauerbuchungBuchungstext2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDauerbuchungBuchungstext2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDauerbuchungBuchungstext2, "txtDauerbuchungBuchungstext2")
        Me.txtDauerbuchungBuchungstext2.ForeColor = System.Drawing.Color.Yellow
        Me.txtDauerbuchungBuchungstext2.Name = "txtDauerbuchungBuchungstext2"
        Me.HelpProvider1.SetShowHelp(Me.txtDauerbuchungBuchungstext2, CType(resources.GetObject("txtDauerbuchungBuchungstext2.ShowHelp"), Boolean))
        '
        'rbDauerbuchungWoechentlich
        '
        resources.ApplyResources(Me.rbDauerbuchungWoechentlich, "rbDauerbuchungWoechentlich")
        Me.rbDauerbuchungWoechentlich.ForeColor = System.Drawing.Color.White
        Me.rbDauerbuchungWoechentlich.Name = "rbDauerbuchungWoechentlich"
        Me.HelpProvider1.SetShowHelp(Me.rbDauerbuchungWoechentlich, CType(resources.GetObject("rbDauerbuchungWoechentlich.ShowHelp"), Boolean))
        Me.rbDauerbuchungWoechentlich.TabStop = True
        Me.rbDauerbuchungWoechentlich.UseVisualStyleBackColor = True
        '
        'txtDauerbuchungBuchungstext3
        '
        Me.txtDauerbuchungBuchungstext3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDauerbuchungBuchungstext3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDauerbuchungBuchungstext3, "txtDauerbuchungBuchungstext3")
        Me.txtDauerbuchungBuchungstext3.ForeColor = System.Drawing.Color.Yellow
        Me.txtDauerbuchungBuchungstext3.Name = "txtDauerbuchungBuchungstext3"
        Me.HelpProvider1.SetShowHelp(Me.txtDauerbuchungBuchungstext3, CType(resources.GetObject("txtDauerbuchungBuchungstext3.ShowHelp"), Boolean))
        '
        'rbDauerbuchungTaeglich
        '
        resources.ApplyResources(Me.rbDauerbuchungTaeglich, "rbDauerbuchungTaeglich")
        Me.rbDauerbuchungTaeglich.ForeColor = System.Drawing.Color.White
        Me.rbDauerbuchungTaeglich.Name = "rbDauerbuchungTaeglich"
        Me.HelpProvider1.SetShowHelp(Me.rbDauerbuchungTaeglich, CType(resources.GetObject("rbDauerbuchungTaeglich.ShowHelp"), Boolean))
        Me.rbDauerbuchungTaeglich.TabStop = True
        Me.rbDauerbuchungTaeglich.UseVisualStyleBackColor = True
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'DTPicker1
        '
        resources.ApplyResources(Me.DTPicker1, "DTPicker1")
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPicker1.Name = "DTPicker1"
        Me.HelpProvider1.SetShowHelp(Me.DTPicker1, CType(resources.GetObject("DTPicker1.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'Modul_UeberweisungPflegen
        '
        resources.ApplyResources(Me.Modul_UeberweisungPflegen, "Modul_UeberweisungPflegen")
        Me.Modul_UeberweisungPflegen.BackColor = System.Drawing.Color.Transparent
        Me.Modul_UeberweisungPflegen.Controls.Add(Me.Label39)
        Me.Modul_UeberweisungPflegen.Controls.Add(Me.LbUeberweisungen)
        Me.Modul_UeberweisungPflegen.Controls.Add(Me.Panel1)
        Me.Modul_UeberweisungPflegen.Name = "Modul_UeberweisungPflegen"
        Me.HelpProvider1.SetShowHelp(Me.Modul_UeberweisungPflegen, CType(resources.GetObject("Modul_UeberweisungPflegen.ShowHelp"), Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'LbUeberweisungen
        '
        resources.ApplyResources(Me.LbUeberweisungen, "LbUeberweisungen")
        Me.LbUeberweisungen.BackColor = System.Drawing.Color.Gray
        Me.LbUeberweisungen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbUeberweisungen.ForeColor = System.Drawing.Color.Yellow
        Me.LbUeberweisungen.FormattingEnabled = True
        Me.LbUeberweisungen.Name = "LbUeberweisungen"
        Me.HelpProvider1.SetShowHelp(Me.LbUeberweisungen, CType(resources.GetObject("LbUeberweisungen.ShowHelp"), Boolean))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ChkNurBuchungsjahrUeberweisung)
        Me.Panel1.Controls.Add(Me.TabAdresseDokument)
        Me.Panel1.Controls.Add(Me.cboKontoHaben_Ausgleich)
        Me.Panel1.Controls.Add(Me.cboKontoSoll_Ausgleich)
        Me.Panel1.Controls.Add(Me.btnAdresse)
        Me.Panel1.Controls.Add(Me.txtEmpfaengerAdresseSchluessel)
        Me.Panel1.Controls.Add(Me.DTPTerminUeberweisungEnde)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.txtVerwendungszweck2)
        Me.Panel1.Controls.Add(Me.txtVerwendungszweck3)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.txtBIC)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.txtIBAN)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.chkAusfuehrenAuslandsueberweisungDB)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.LStrBeleg)
        Me.Panel1.Controls.Add(Me.SSPanel7)
        Me.Panel1.Controls.Add(Me.sevCheck2)
        Me.Panel1.Controls.Add(Me.sevCheck1)
        Me.Panel1.Controls.Add(Me.cboKontoHaben_Erstellung)
        Me.Panel1.Controls.Add(Me.cboKontoSoll_Erstellung)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.Option75)
        Me.Panel1.Controls.Add(Me.Option74)
        Me.Panel1.Controls.Add(Me.Option73)
        Me.Panel1.Controls.Add(Me.Option72)
        Me.Panel1.Controls.Add(Me.Option71)
        Me.Panel1.Controls.Add(Me.Option70)
        Me.Panel1.Controls.Add(Me.cboKontoAuftraggeber)
        Me.Panel1.Controls.Add(Me.txtVerwendungszweck1)
        Me.Panel1.Controls.Add(Me.btnEmpfaengerUeberweisung)
        Me.Panel1.Controls.Add(Me.txtBetrag)
        Me.Panel1.Controls.Add(Me.txtKreditinstitut)
        Me.Panel1.Controls.Add(Me.txtEmpfaengerName)
        Me.Panel1.Controls.Add(Me.DTPTerminUeberweisung)
        Me.Panel1.Controls.Add(Me.TxtBLZUeberweisung)
        Me.Panel1.Controls.Add(Me.cboVerfahren)
        Me.Panel1.Controls.Add(Me.cboWaehrungUeberweisungPflegen)
        Me.Panel1.Controls.Add(Me.CboKreditinstitut)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.LblSollAusgleichUeberweisung)
        Me.Panel1.Controls.Add(Me.LblHabenAusgleichUeberweisung)
        Me.Panel1.Controls.Add(Me.LblHabenErstellungUeberweisung)
        Me.Panel1.Controls.Add(Me.panBIC)
        Me.Panel1.Controls.Add(Me.panBLZ)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'ChkNurBuchungsjahrUeberweisung
        '
        resources.ApplyResources(Me.ChkNurBuchungsjahrUeberweisung, "ChkNurBuchungsjahrUeberweisung")
        Me.ChkNurBuchungsjahrUeberweisung.BackColor = System.Drawing.Color.Transparent
        Me.ChkNurBuchungsjahrUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.ChkNurBuchungsjahrUeberweisung.Name = "ChkNurBuchungsjahrUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.ChkNurBuchungsjahrUeberweisung, CType(resources.GetObject("ChkNurBuchungsjahrUeberweisung.ShowHelp"), Boolean))
        Me.ChkNurBuchungsjahrUeberweisung.UseVisualStyleBackColor = False
        '
        'TabAdresseDokument
        '
        Me.TabAdresseDokument.Controls.Add(Me.PagDokument)
        Me.TabAdresseDokument.Controls.Add(Me.PagKostenverteilungUeberweisung)
        Me.TabAdresseDokument.Controls.Add(Me.PagSteuernDU)
        resources.ApplyResources(Me.TabAdresseDokument, "TabAdresseDokument")
        Me.TabAdresseDokument.Name = "TabAdresseDokument"
        Me.TabAdresseDokument.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabAdresseDokument, CType(resources.GetObject("TabAdresseDokument.ShowHelp"), Boolean))
        '
        'PagDokument
        '
        Me.PagDokument.Controls.Add(Me.LblPfadUeberweisung)
        Me.PagDokument.Controls.Add(Me.BtnDokumentAnsehenUeberweisung)
        Me.PagDokument.Controls.Add(Me.BtnLinkUeberweisung)
        Me.PagDokument.Controls.Add(Me.BtnDokumentSaveUeberweisung)
        Me.PagDokument.Controls.Add(Me.TxtBeschreibungUeberweisung)
        Me.PagDokument.Controls.Add(Me.TxtTitelUeberweisung)
        Me.PagDokument.Controls.Add(Me.TxtLinkUeberweisung)
        Me.PagDokument.Controls.Add(Me.Label74)
        Me.PagDokument.Controls.Add(Me.Label72)
        Me.PagDokument.Controls.Add(Me.Label73)
        resources.ApplyResources(Me.PagDokument, "PagDokument")
        Me.PagDokument.Name = "PagDokument"
        Me.HelpProvider1.SetShowHelp(Me.PagDokument, CType(resources.GetObject("PagDokument.ShowHelp"), Boolean))
        '
        'LblPfadUeberweisung
        '
        resources.ApplyResources(Me.LblPfadUeberweisung, "LblPfadUeberweisung")
        Me.LblPfadUeberweisung.BackColor = System.Drawing.Color.Transparent
        Me.LblPfadUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.LblPfadUeberweisung.Name = "LblPfadUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.LblPfadUeberweisung, CType(resources.GetObject("LblPfadUeberweisung.ShowHelp"), Boolean))
        '
        'BtnDokumentAnsehenUeberweisung
        '
        resources.ApplyResources(Me.BtnDokumentAnsehenUeberweisung, "BtnDokumentAnsehenUeberweisung")
        Me.BtnDokumentAnsehenUeberweisung.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentAnsehenUeberweisung.Image = My.Resources.Resources.iaAnalysis
        Me.BtnDokumentAnsehenUeberweisung.Name = "BtnDokumentAnsehenUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentAnsehenUeberweisung, CType(resources.GetObject("BtnDokumentAnsehenUeberweisung.ShowHelp"), Boolean))
        Me.BtnDokumentAnsehenUeberweisung.UseVisualStyleBackColor = False
        '
        'BtnLinkUeberweisung
        '
        Me.BtnLinkUeberweisung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnLinkUeberweisung, "BtnLinkUeberweisung")
        Me.BtnLinkUeberweisung.Name = "BtnLinkUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.BtnLinkUeberweisung, CType(resources.GetObject("BtnLinkUeberweisung.ShowHelp"), Boolean))
        Me.BtnLinkUeberweisung.TabStop = False
        Me.BtnLinkUeberweisung.UseVisualStyleBackColor = False
        '
        'BtnDokumentSaveUeberweisung
        '
        resources.ApplyResources(Me.BtnDokumentSaveUeberweisung, "BtnDokumentSaveUeberweisung")
        Me.BtnDokumentSaveUeberweisung.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentSaveUeberweisung.Image = My.Resources.Resources.Save256
        Me.BtnDokumentSaveUeberweisung.Name = "BtnDokumentSaveUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentSaveUeberweisung, CType(resources.GetObject("BtnDokumentSaveUeberweisung.ShowHelp"), Boolean))
        Me.BtnDokumentSaveUeberweisung.UseVisualStyleBackColor = False
        '
        'TxtBeschreibungUeberweisung
        '
        Me.TxtBeschreibungUeberweisung.BackColor = System.Drawing.Color.White
        Me.TxtBeschreibungUeberweisung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBeschreibungUeberweisung, "TxtBeschreibungUeberweisung")
        Me.TxtBeschreibungUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.TxtBeschreibungUeberweisung.Name = "TxtBeschreibungUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.TxtBeschreibungUeberweisung, CType(resources.GetObject("TxtBeschreibungUeberweisung.ShowHelp"), Boolean))
        '
        'TxtTitelUeberweisung
        '
        Me.TxtTitelUeberweisung.BackColor = System.Drawing.Color.White
        Me.TxtTitelUeberweisung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTitelUeberweisung, "TxtTitelUeberweisung")
        Me.TxtTitelUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.TxtTitelUeberweisung.Name = "TxtTitelUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.TxtTitelUeberweisung, CType(resources.GetObject("TxtTitelUeberweisung.ShowHelp"), Boolean))
        '
        'TxtLinkUeberweisung
        '
        Me.TxtLinkUeberweisung.BackColor = System.Drawing.Color.White
        Me.TxtLinkUeberweisung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtLinkUeberweisung, "TxtLinkUeberweisung")
        Me.TxtLinkUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.TxtLinkUeberweisung.Name = "TxtLinkUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.TxtLinkUeberweisung, CType(resources.GetObject("TxtLinkUeberweisung.ShowHelp"), Boolean))
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Name = "Label74"
        Me.HelpProvider1.SetShowHelp(Me.Label74, CType(resources.GetObject("Label74.ShowHelp"), Boolean))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"), Boolean))
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Name = "Label73"
        Me.HelpProvider1.SetShowHelp(Me.Label73, CType(resources.GetObject("Label73.ShowHelp"), Boolean))
        '
        'PagKostenverteilungUeberweisung
        '
        Me.PagKostenverteilungUeberweisung.Controls.Add(Me.CbAusgabeArtUeberweisung)
        Me.PagKostenverteilungUeberweisung.Controls.Add(Me.CbObjektUeberweisung)
        Me.PagKostenverteilungUeberweisung.Controls.Add(Me.CbKostenartUeberweisung)
        Me.PagKostenverteilungUeberweisung.Controls.Add(Me.Label78)
        Me.PagKostenverteilungUeberweisung.Controls.Add(Me.Label79)
        Me.PagKostenverteilungUeberweisung.Controls.Add(Me.Label80)
        resources.ApplyResources(Me.PagKostenverteilungUeberweisung, "PagKostenverteilungUeberweisung")
        Me.PagKostenverteilungUeberweisung.Name = "PagKostenverteilungUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.PagKostenverteilungUeberweisung, CType(resources.GetObject("PagKostenverteilungUeberweisung.ShowHelp"), Boolean))
        '
        'CbAusgabeArtUeberweisung
        '
        resources.ApplyResources(Me.CbAusgabeArtUeberweisung, "CbAusgabeArtUeberweisung")
        Me.CbAusgabeArtUeberweisung.BackColor = System.Drawing.Color.White
        Me.CbAusgabeArtUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.CbAusgabeArtUeberweisung.FormattingEnabled = True
        Me.CbAusgabeArtUeberweisung.Name = "CbAusgabeArtUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.CbAusgabeArtUeberweisung, CType(resources.GetObject("CbAusgabeArtUeberweisung.ShowHelp"), Boolean))
        '
        'CbObjektUeberweisung
        '
        resources.ApplyResources(Me.CbObjektUeberweisung, "CbObjektUeberweisung")
        Me.CbObjektUeberweisung.BackColor = System.Drawing.Color.White
        Me.CbObjektUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.CbObjektUeberweisung.FormattingEnabled = True
        Me.CbObjektUeberweisung.Name = "CbObjektUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.CbObjektUeberweisung, CType(resources.GetObject("CbObjektUeberweisung.ShowHelp"), Boolean))
        '
        'CbKostenartUeberweisung
        '
        resources.ApplyResources(Me.CbKostenartUeberweisung, "CbKostenartUeberweisung")
        Me.CbKostenartUeberweisung.BackColor = System.Drawing.Color.White
        Me.CbKostenartUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.CbKostenartUeberweisung.FormattingEnabled = True
        Me.CbKostenartUeberweisung.Name = "CbKostenartUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.CbKostenartUeberweisung, CType(resources.GetObject("CbKostenartUeberweisung.ShowHelp"), Boolean))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Name = "Label78"
        Me.HelpProvider1.SetShowHelp(Me.Label78, CType(resources.GetObject("Label78.ShowHelp"), Boolean))
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Name = "Label79"
        Me.HelpProvider1.SetShowHelp(Me.Label79, CType(resources.GetObject("Label79.ShowHelp"), Boolean))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Name = "Label80"
        Me.HelpProvider1.SetShowHelp(Me.Label80, CType(resources.GetObject("Label80.ShowHelp"), Boolean))
        '
        'PagSteuernDU
        '
        Me.PagSteuernDU.BackColor = System.Drawing.SystemColors.Control
        Me.PagSteuernDU.Controls.Add(Me.CboSteuerrelevanzKategorieDU)
        Me.PagSteuernDU.Controls.Add(Me.ChkSteuerrelevanzDU)
        resources.ApplyResources(Me.PagSteuernDU, "PagSteuernDU")
        Me.PagSteuernDU.Name = "PagSteuernDU"
        Me.HelpProvider1.SetShowHelp(Me.PagSteuernDU, CType(resources.GetObject("PagSteuernDU.ShowHelp"), Boolean))
        '
        'CboSteuerrelevanzKategorieDU
        '
        resources.ApplyResources(Me.CboSteuerrelevanzKategorieDU, "CboSteuerrelevanzKategorieDU")
        Me.CboSteuerrelevanzKategorieDU.BackColor = System.Drawing.Color.White
        Me.CboSteuerrelevanzKategorieDU.ForeColor = System.Drawing.Color.Black
        Me.CboSteuerrelevanzKategorieDU.FormattingEnabled = True
        Me.CboSteuerrelevanzKategorieDU.Name = "CboSteuerrelevanzKategorieDU"
        Me.HelpProvider1.SetShowHelp(Me.CboSteuerrelevanzKategorieDU, CType(resources.GetObject("CboSteuerrelevanzKategorieDU.ShowHelp"), Boolean))
        '
        'ChkSteuerrelevanzDU
        '
        resources.ApplyResources(Me.ChkSteuerrelevanzDU, "ChkSteuerrelevanzDU")
        Me.ChkSteuerrelevanzDU.BackColor = System.Drawing.Color.Transparent
        Me.ChkSteuerrelevanzDU.ForeColor = System.Drawing.Color.Black
        Me.ChkSteuerrelevanzDU.Name = "ChkSteuerrelevanzDU"
        Me.HelpProvider1.SetShowHelp(Me.ChkSteuerrelevanzDU, CType(resources.GetObject("ChkSteuerrelevanzDU.ShowHelp"), Boolean))
        Me.ChkSteuerrelevanzDU.UseVisualStyleBackColor = False
        '
        'cboKontoHaben_Ausgleich
        '
        Me.cboKontoHaben_Ausgleich.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cboKontoHaben_Ausgleich, "cboKontoHaben_Ausgleich")
        Me.cboKontoHaben_Ausgleich.FormattingEnabled = True
        Me.cboKontoHaben_Ausgleich.Name = "cboKontoHaben_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben_Ausgleich, CType(resources.GetObject("cboKontoHaben_Ausgleich.ShowHelp"), Boolean))
        '
        'cboKontoSoll_Ausgleich
        '
        Me.cboKontoSoll_Ausgleich.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cboKontoSoll_Ausgleich, "cboKontoSoll_Ausgleich")
        Me.cboKontoSoll_Ausgleich.FormattingEnabled = True
        Me.cboKontoSoll_Ausgleich.Name = "cboKontoSoll_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll_Ausgleich, CType(resources.GetObject("cboKontoSoll_Ausgleich.ShowHelp"), Boolean))
        '
        'btnAdresse
        '
        resources.ApplyResources(Me.btnAdresse, "btnAdresse")
        Me.btnAdresse.BackColor = System.Drawing.Color.Transparent
        Me.btnAdresse.Name = "btnAdresse"
        Me.HelpProvider1.SetShowHelp(Me.btnAdresse, CType(resources.GetObject("btnAdresse.ShowHelp"), Boolean))
        Me.btnAdresse.UseVisualStyleBackColor = False
        '
        'txtEmpfaengerAdresseSchluessel
        '
        resources.ApplyResources(Me.txtEmpfaengerAdresseSchluessel, "txtEmpfaengerAdresseSchluessel")
        Me.txtEmpfaengerAdresseSchluessel.BackColor = System.Drawing.Color.White
        Me.txtEmpfaengerAdresseSchluessel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmpfaengerAdresseSchluessel.Name = "txtEmpfaengerAdresseSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerAdresseSchluessel, CType(resources.GetObject("txtEmpfaengerAdresseSchluessel.ShowHelp"), Boolean))
        '
        'DTPTerminUeberweisungEnde
        '
        resources.ApplyResources(Me.DTPTerminUeberweisungEnde, "DTPTerminUeberweisungEnde")
        Me.DTPTerminUeberweisungEnde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPTerminUeberweisungEnde.Name = "DTPTerminUeberweisungEnde"
        Me.HelpProvider1.SetShowHelp(Me.DTPTerminUeberweisungEnde, CType(resources.GetObject("DTPTerminUeberweisungEnde.ShowHelp"), Boolean))
        Me.DTPTerminUeberweisungEnde.Value = New Date(9998, 12, 31, 0, 0, 0, 0)
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"), Boolean))
        '
        'txtVerwendungszweck2
        '
        Me.txtVerwendungszweck2.BackColor = System.Drawing.Color.White
        Me.txtVerwendungszweck2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVerwendungszweck2, "txtVerwendungszweck2")
        Me.txtVerwendungszweck2.Name = "txtVerwendungszweck2"
        Me.HelpProvider1.SetShowHelp(Me.txtVerwendungszweck2, CType(resources.GetObject("txtVerwendungszweck2.ShowHelp"), Boolean))
        '
        'txtVerwendungszweck3
        '
        Me.txtVerwendungszweck3.BackColor = System.Drawing.Color.White
        Me.txtVerwendungszweck3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVerwendungszweck3, "txtVerwendungszweck3")
        Me.txtVerwendungszweck3.Name = "txtVerwendungszweck3"
        Me.HelpProvider1.SetShowHelp(Me.txtVerwendungszweck3, CType(resources.GetObject("txtVerwendungszweck3.ShowHelp"), Boolean))
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"), Boolean))
        '
        'txtBIC
        '
        Me.txtBIC.BackColor = System.Drawing.Color.White
        Me.txtBIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBIC, "txtBIC")
        Me.txtBIC.Name = "txtBIC"
        Me.HelpProvider1.SetShowHelp(Me.txtBIC, CType(resources.GetObject("txtBIC.ShowHelp"), Boolean))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Name = "Label64"
        Me.HelpProvider1.SetShowHelp(Me.Label64, CType(resources.GetObject("Label64.ShowHelp"), Boolean))
        '
        'txtIBAN
        '
        Me.txtIBAN.BackColor = System.Drawing.Color.White
        Me.txtIBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtIBAN, "txtIBAN")
        Me.txtIBAN.Name = "txtIBAN"
        Me.HelpProvider1.SetShowHelp(Me.txtIBAN, CType(resources.GetObject("txtIBAN.ShowHelp"), Boolean))
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Name = "Label63"
        Me.HelpProvider1.SetShowHelp(Me.Label63, CType(resources.GetObject("Label63.ShowHelp"), Boolean))
        '
        'chkAusfuehrenAuslandsueberweisungDB
        '
        resources.ApplyResources(Me.chkAusfuehrenAuslandsueberweisungDB, "chkAusfuehrenAuslandsueberweisungDB")
        Me.chkAusfuehrenAuslandsueberweisungDB.Name = "chkAusfuehrenAuslandsueberweisungDB"
        Me.HelpProvider1.SetShowHelp(Me.chkAusfuehrenAuslandsueberweisungDB, CType(resources.GetObject("chkAusfuehrenAuslandsueberweisungDB.ShowHelp"), Boolean))
        Me.chkAusfuehrenAuslandsueberweisungDB.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.ForeColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"), Boolean))
        '
        'LStrBeleg
        '
        resources.ApplyResources(Me.LStrBeleg, "LStrBeleg")
        Me.LStrBeleg.Name = "LStrBeleg"
        Me.HelpProvider1.SetShowHelp(Me.LStrBeleg, CType(resources.GetObject("LStrBeleg.ShowHelp"), Boolean))
        '
        'SSPanel7
        '
        resources.ApplyResources(Me.SSPanel7, "SSPanel7")
        Me.SSPanel7.Name = "SSPanel7"
        Me.HelpProvider1.SetShowHelp(Me.SSPanel7, CType(resources.GetObject("SSPanel7.ShowHelp"), Boolean))
        '
        'sevCheck2
        '
        resources.ApplyResources(Me.sevCheck2, "sevCheck2")
        Me.sevCheck2.BackColor = System.Drawing.Color.Transparent
        Me.sevCheck2.ForeColor = System.Drawing.Color.Black
        Me.sevCheck2.Name = "sevCheck2"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck2, CType(resources.GetObject("sevCheck2.ShowHelp"), Boolean))
        Me.sevCheck2.UseVisualStyleBackColor = False
        '
        'sevCheck1
        '
        resources.ApplyResources(Me.sevCheck1, "sevCheck1")
        Me.sevCheck1.BackColor = System.Drawing.Color.Transparent
        Me.sevCheck1.ForeColor = System.Drawing.Color.Black
        Me.sevCheck1.Name = "sevCheck1"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck1, CType(resources.GetObject("sevCheck1.ShowHelp"), Boolean))
        Me.sevCheck1.UseVisualStyleBackColor = False
        '
        'cboKontoHaben_Erstellung
        '
        Me.cboKontoHaben_Erstellung.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cboKontoHaben_Erstellung, "cboKontoHaben_Erstellung")
        Me.cboKontoHaben_Erstellung.FormattingEnabled = True
        Me.cboKontoHaben_Erstellung.Name = "cboKontoHaben_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoHaben_Erstellung, CType(resources.GetObject("cboKontoHaben_Erstellung.ShowHelp"), Boolean))
        '
        'cboKontoSoll_Erstellung
        '
        Me.cboKontoSoll_Erstellung.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cboKontoSoll_Erstellung, "cboKontoSoll_Erstellung")
        Me.cboKontoSoll_Erstellung.FormattingEnabled = True
        Me.cboKontoSoll_Erstellung.Name = "cboKontoSoll_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoSoll_Erstellung, CType(resources.GetObject("cboKontoSoll_Erstellung.ShowHelp"), Boolean))
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"), Boolean))
        '
        'Option75
        '
        resources.ApplyResources(Me.Option75, "Option75")
        Me.Option75.BackColor = System.Drawing.Color.Transparent
        Me.Option75.ForeColor = System.Drawing.Color.Black
        Me.Option75.Name = "Option75"
        Me.HelpProvider1.SetShowHelp(Me.Option75, CType(resources.GetObject("Option75.ShowHelp"), Boolean))
        Me.Option75.TabStop = True
        Me.Option75.UseVisualStyleBackColor = False
        '
        'Option74
        '
        resources.ApplyResources(Me.Option74, "Option74")
        Me.Option74.BackColor = System.Drawing.Color.Transparent
        Me.Option74.ForeColor = System.Drawing.Color.Black
        Me.Option74.Name = "Option74"
        Me.HelpProvider1.SetShowHelp(Me.Option74, CType(resources.GetObject("Option74.ShowHelp"), Boolean))
        Me.Option74.TabStop = True
        Me.Option74.UseVisualStyleBackColor = False
        '
        'Option73
        '
        resources.ApplyResources(Me.Option73, "Option73")
        Me.Option73.BackColor = System.Drawing.Color.Transparent
        Me.Option73.ForeColor = System.Drawing.Color.Black
        Me.Option73.Name = "Option73"
        Me.HelpProvider1.SetShowHelp(Me.Option73, CType(resources.GetObject("Option73.ShowHelp"), Boolean))
        Me.Option73.TabStop = True
        Me.Option73.UseVisualStyleBackColor = False
        '
        'Option72
        '
        resources.ApplyResources(Me.Option72, "Option72")
        Me.Option72.BackColor = System.Drawing.Color.Transparent
        Me.Option72.ForeColor = System.Drawing.Color.Black
        Me.Option72.Name = "Option72"
        Me.HelpProvider1.SetShowHelp(Me.Option72, CType(resources.GetObject("Option72.ShowHelp"), Boolean))
        Me.Option72.TabStop = True
        Me.Option72.UseVisualStyleBackColor = False
        '
        'Option71
        '
        resources.ApplyResources(Me.Option71, "Option71")
        Me.Option71.BackColor = System.Drawing.Color.Transparent
        Me.Option71.ForeColor = System.Drawing.Color.Black
        Me.Option71.Name = "Option71"
        Me.HelpProvider1.SetShowHelp(Me.Option71, CType(resources.GetObject("Option71.ShowHelp"), Boolean))
        Me.Option71.TabStop = True
        Me.Option71.UseVisualStyleBackColor = False
        '
        'Option70
        '
        resources.ApplyResources(Me.Option70, "Option70")
        Me.Option70.BackColor = System.Drawing.Color.Transparent
        Me.Option70.ForeColor = System.Drawing.Color.Black
        Me.Option70.Name = "Option70"
        Me.HelpProvider1.SetShowHelp(Me.Option70, CType(resources.GetObject("Option70.ShowHelp"), Boolean))
        Me.Option70.TabStop = True
        Me.Option70.UseVisualStyleBackColor = False
        '
        'cboKontoAuftraggeber
        '
        Me.cboKontoAuftraggeber.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cboKontoAuftraggeber, "cboKontoAuftraggeber")
        Me.cboKontoAuftraggeber.Name = "cboKontoAuftraggeber"
        Me.HelpProvider1.SetShowHelp(Me.cboKontoAuftraggeber, CType(resources.GetObject("cboKontoAuftraggeber.ShowHelp"), Boolean))
        '
        'txtVerwendungszweck1
        '
        Me.txtVerwendungszweck1.BackColor = System.Drawing.Color.White
        Me.txtVerwendungszweck1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVerwendungszweck1, "txtVerwendungszweck1")
        Me.txtVerwendungszweck1.Name = "txtVerwendungszweck1"
        Me.HelpProvider1.SetShowHelp(Me.txtVerwendungszweck1, CType(resources.GetObject("txtVerwendungszweck1.ShowHelp"), Boolean))
        '
        'btnEmpfaengerUeberweisung
        '
        Me.btnEmpfaengerUeberweisung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnEmpfaengerUeberweisung, "btnEmpfaengerUeberweisung")
        Me.btnEmpfaengerUeberweisung.Name = "btnEmpfaengerUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.btnEmpfaengerUeberweisung, CType(resources.GetObject("btnEmpfaengerUeberweisung.ShowHelp"), Boolean))
        Me.btnEmpfaengerUeberweisung.UseVisualStyleBackColor = False
        '
        'txtBetrag
        '
        Me.txtBetrag.BackColor = System.Drawing.Color.White
        Me.txtBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetrag, "txtBetrag")
        Me.txtBetrag.Name = "txtBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtBetrag, CType(resources.GetObject("txtBetrag.ShowHelp"), Boolean))
        '
        'txtKreditinstitut
        '
        Me.txtKreditinstitut.BackColor = System.Drawing.Color.White
        Me.txtKreditinstitut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKreditinstitut, "txtKreditinstitut")
        Me.txtKreditinstitut.Name = "txtKreditinstitut"
        Me.HelpProvider1.SetShowHelp(Me.txtKreditinstitut, CType(resources.GetObject("txtKreditinstitut.ShowHelp"), Boolean))
        '
        'txtEmpfaengerName
        '
        Me.txtEmpfaengerName.BackColor = System.Drawing.Color.White
        Me.txtEmpfaengerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmpfaengerName, "txtEmpfaengerName")
        Me.txtEmpfaengerName.Name = "txtEmpfaengerName"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerName, CType(resources.GetObject("txtEmpfaengerName.ShowHelp"), Boolean))
        '
        'DTPTerminUeberweisung
        '
        resources.ApplyResources(Me.DTPTerminUeberweisung, "DTPTerminUeberweisung")
        Me.DTPTerminUeberweisung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPTerminUeberweisung.Name = "DTPTerminUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.DTPTerminUeberweisung, CType(resources.GetObject("DTPTerminUeberweisung.ShowHelp"), Boolean))
        '
        'TxtBLZUeberweisung
        '
        Me.TxtBLZUeberweisung.BackColor = System.Drawing.Color.White
        Me.TxtBLZUeberweisung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBLZUeberweisung, "TxtBLZUeberweisung")
        Me.TxtBLZUeberweisung.Name = "TxtBLZUeberweisung"
        Me.HelpProvider1.SetShowHelp(Me.TxtBLZUeberweisung, CType(resources.GetObject("TxtBLZUeberweisung.ShowHelp"), Boolean))
        '
        'cboVerfahren
        '
        resources.ApplyResources(Me.cboVerfahren, "cboVerfahren")
        Me.cboVerfahren.FormattingEnabled = True
        Me.cboVerfahren.Name = "cboVerfahren"
        Me.HelpProvider1.SetShowHelp(Me.cboVerfahren, CType(resources.GetObject("cboVerfahren.ShowHelp"), Boolean))
        '
        'cboWaehrungUeberweisungPflegen
        '
        resources.ApplyResources(Me.cboWaehrungUeberweisungPflegen, "cboWaehrungUeberweisungPflegen")
        Me.cboWaehrungUeberweisungPflegen.FormattingEnabled = True
        Me.cboWaehrungUeberweisungPflegen.Name = "cboWaehrungUeberweisungPflegen"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungUeberweisungPflegen, CType(resources.GetObject("cboWaehrungUeberweisungPflegen.ShowHelp"), Boolean))
        '
        'CboKreditinstitut
        '
        Me.CboKreditinstitut.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CboKreditinstitut, "CboKreditinstitut")
        Me.CboKreditinstitut.FormattingEnabled = True
        Me.CboKreditinstitut.Name = "CboKreditinstitut"
        Me.HelpProvider1.SetShowHelp(Me.CboKreditinstitut, CType(resources.GetObject("CboKreditinstitut.ShowHelp"), Boolean))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"), Boolean))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"), Boolean))
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"), Boolean))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'LblSollAusgleichUeberweisung
        '
        resources.ApplyResources(Me.LblSollAusgleichUeberweisung, "LblSollAusgleichUeberweisung")
        Me.LblSollAusgleichUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.LblSollAusgleichUeberweisung.Name = "LblSollAusgleichUeberweisung"
        '
        'LblHabenAusgleichUeberweisung
        '
        resources.ApplyResources(Me.LblHabenAusgleichUeberweisung, "LblHabenAusgleichUeberweisung")
        Me.LblHabenAusgleichUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.LblHabenAusgleichUeberweisung.Name = "LblHabenAusgleichUeberweisung"
        '
        'LblHabenErstellungUeberweisung
        '
        resources.ApplyResources(Me.LblHabenErstellungUeberweisung, "LblHabenErstellungUeberweisung")
        Me.LblHabenErstellungUeberweisung.ForeColor = System.Drawing.Color.Black
        Me.LblHabenErstellungUeberweisung.Name = "LblHabenErstellungUeberweisung"
        '
        'panBIC
        '
        Me.panBIC.Controls.Add(Me.btnBankBIC)
        Me.panBIC.Controls.Add(Me.Label61)
        Me.panBIC.Controls.Add(Me.Label62)
        Me.panBIC.Controls.Add(Me.txtEmpfaengerBICDB)
        Me.panBIC.Controls.Add(Me.txtEmpfaengerIBANDB)
        resources.ApplyResources(Me.panBIC, "panBIC")
        Me.panBIC.Name = "panBIC"
        Me.HelpProvider1.SetShowHelp(Me.panBIC, CType(resources.GetObject("panBIC.ShowHelp"), Boolean))
        '
        'btnBankBIC
        '
        Me.btnBankBIC.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnBankBIC, "btnBankBIC")
        Me.btnBankBIC.Name = "btnBankBIC"
        Me.HelpProvider1.SetShowHelp(Me.btnBankBIC, CType(resources.GetObject("btnBankBIC.ShowHelp"), Boolean))
        Me.btnBankBIC.UseVisualStyleBackColor = False
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"), Boolean))
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"), Boolean))
        '
        'txtEmpfaengerBICDB
        '
        Me.txtEmpfaengerBICDB.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtEmpfaengerBICDB, "txtEmpfaengerBICDB")
        Me.txtEmpfaengerBICDB.ForeColor = System.Drawing.Color.Black
        Me.txtEmpfaengerBICDB.Name = "txtEmpfaengerBICDB"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerBICDB, CType(resources.GetObject("txtEmpfaengerBICDB.ShowHelp"), Boolean))
        '
        'txtEmpfaengerIBANDB
        '
        Me.txtEmpfaengerIBANDB.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtEmpfaengerIBANDB, "txtEmpfaengerIBANDB")
        Me.txtEmpfaengerIBANDB.ForeColor = System.Drawing.Color.Black
        Me.txtEmpfaengerIBANDB.Name = "txtEmpfaengerIBANDB"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerIBANDB, CType(resources.GetObject("txtEmpfaengerIBANDB.ShowHelp"), Boolean))
        '
        'panBLZ
        '
        Me.panBLZ.Controls.Add(Me.Label45)
        Me.panBLZ.Controls.Add(Me.Label47)
        Me.panBLZ.Controls.Add(Me.txtKontoNrEmpfaenger)
        Me.panBLZ.Controls.Add(Me.txtBLZ)
        Me.panBLZ.Controls.Add(Me.roCommand2)
        resources.ApplyResources(Me.panBLZ, "panBLZ")
        Me.panBLZ.Name = "panBLZ"
        Me.HelpProvider1.SetShowHelp(Me.panBLZ, CType(resources.GetObject("panBLZ.ShowHelp"), Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        '
        'txtKontoNrEmpfaenger
        '
        Me.txtKontoNrEmpfaenger.BackColor = System.Drawing.Color.White
        Me.txtKontoNrEmpfaenger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKontoNrEmpfaenger, "txtKontoNrEmpfaenger")
        Me.txtKontoNrEmpfaenger.Name = "txtKontoNrEmpfaenger"
        Me.HelpProvider1.SetShowHelp(Me.txtKontoNrEmpfaenger, CType(resources.GetObject("txtKontoNrEmpfaenger.ShowHelp"), Boolean))
        '
        'txtBLZ
        '
        Me.txtBLZ.BackColor = System.Drawing.Color.White
        Me.txtBLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBLZ, "txtBLZ")
        Me.txtBLZ.Name = "txtBLZ"
        Me.HelpProvider1.SetShowHelp(Me.txtBLZ, CType(resources.GetObject("txtBLZ.ShowHelp"), Boolean))
        '
        'roCommand2
        '
        Me.roCommand2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.roCommand2, "roCommand2")
        Me.roCommand2.Name = "roCommand2"
        Me.HelpProvider1.SetShowHelp(Me.roCommand2, CType(resources.GetObject("roCommand2.ShowHelp"), Boolean))
        Me.roCommand2.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        Me.HelpProvider1.SetShowHelp(Me.lbFehler, CType(resources.GetObject("lbFehler.ShowHelp"), Boolean))
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RtModul)
        Me.Ribbon1.Tabs.Add(Me.RtFaelligkeiten)
        Me.Ribbon1.Tabs.Add(Me.RtHilfe)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RtModul
        '
        Me.RtModul.Panels.Add(Me.PanModul)
        Me.RtModul.Panels.Add(Me.PanEditieren)
        Me.RtModul.Panels.Add(Me.RibbonPanel1)
        Me.RtModul.Panels.Add(Me.RibbonPanel6)
        resources.ApplyResources(Me.RtModul, "RtModul")
        '
        'PanModul
        '
        Me.PanModul.Items.Add(Me.BtnBeenden)
        Me.PanModul.Tag = ""
        resources.ApplyResources(Me.PanModul, "PanModul")
        '
        'BtnBeenden
        '
        Me.BtnBeenden.Image = My.Resources.Resources.btnZurueck48
        Me.BtnBeenden.SmallImage = My.Resources.Resources.btnZurueck32
        resources.ApplyResources(Me.BtnBeenden, "BtnBeenden")
        '
        'PanEditieren
        '
        Me.PanEditieren.Items.Add(Me.BtnNeu)
        Me.PanEditieren.Items.Add(Me.BtnHinzufuegen)
        Me.PanEditieren.Items.Add(Me.BtnAendern)
        Me.PanEditieren.Items.Add(Me.BtnLoeschen)
        resources.ApplyResources(Me.PanEditieren, "PanEditieren")
        '
        'BtnNeu
        '
        Me.BtnNeu.Image = My.Resources.Resources.btnNeu48
        Me.BtnNeu.SmallImage = CType(resources.GetObject("BtnNeu.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnNeu, "BtnNeu")
        '
        'BtnHinzufuegen
        '
        Me.BtnHinzufuegen.Image = My.Resources.Resources.btnHinzufuegen48
        Me.BtnHinzufuegen.SmallImage = CType(resources.GetObject("BtnHinzufuegen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnHinzufuegen, "BtnHinzufuegen")
        '
        'BtnAendern
        '
        Me.BtnAendern.Image = My.Resources.Resources.btnAendern48
        Me.BtnAendern.SmallImage = CType(resources.GetObject("BtnAendern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnAendern, "BtnAendern")
        '
        'BtnLoeschen
        '
        Me.BtnLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.BtnLoeschen.SmallImage = My.Resources.Resources.btnLoeschen321
        resources.ApplyResources(Me.BtnLoeschen, "BtnLoeschen")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnDauerBuchungenPflegen)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnDauerBuchungenPflegen
        '
        Me.BtnDauerBuchungenPflegen.Image = My.Resources.Resources.grTastatur
        Me.BtnDauerBuchungenPflegen.SmallImage = CType(resources.GetObject("BtnDauerBuchungenPflegen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnDauerBuchungenPflegen, "BtnDauerBuchungenPflegen")
        '
        'RibbonPanel6
        '
        Me.RibbonPanel6.Items.Add(Me.BtnDauerUeberweisungen)
        resources.ApplyResources(Me.RibbonPanel6, "RibbonPanel6")
        '
        'BtnDauerUeberweisungen
        '
        Me.BtnDauerUeberweisungen.Image = My.Resources.Resources.btnUeberweisung48
        Me.BtnDauerUeberweisungen.SmallImage = CType(resources.GetObject("BtnDauerUeberweisungen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnDauerUeberweisungen, "BtnDauerUeberweisungen")
        '
        'RtFaelligkeiten
        '
        Me.RtFaelligkeiten.Panels.Add(Me.RibbonPanel4)
        Me.RtFaelligkeiten.Panels.Add(Me.RpBuchen)
        resources.ApplyResources(Me.RtFaelligkeiten, "RtFaelligkeiten")
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Items.Add(Me.BtnFaelligkeitenMonat)
        Me.RibbonPanel4.Items.Add(Me.BtnFaelligkeitenJahr)
        Me.RibbonPanel4.Items.Add(Me.BtnOffeneBuchen)
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        '
        'BtnFaelligkeitenMonat
        '
        Me.BtnFaelligkeitenMonat.Image = My.Resources.Resources.iaCalendar
        Me.BtnFaelligkeitenMonat.SmallImage = CType(resources.GetObject("BtnFaelligkeitenMonat.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnFaelligkeitenMonat, "BtnFaelligkeitenMonat")
        '
        'BtnFaelligkeitenJahr
        '
        Me.BtnFaelligkeitenJahr.Image = My.Resources.Resources.iaSchedule
        Me.BtnFaelligkeitenJahr.SmallImage = CType(resources.GetObject("BtnFaelligkeitenJahr.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnFaelligkeitenJahr, "BtnFaelligkeitenJahr")
        '
        'BtnOffeneBuchen
        '
        Me.BtnOffeneBuchen.Image = My.Resources.Resources.btnAendern48
        Me.BtnOffeneBuchen.SmallImage = CType(resources.GetObject("BtnOffeneBuchen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnOffeneBuchen, "BtnOffeneBuchen")
        '
        'RpBuchen
        '
        Me.RpBuchen.Items.Add(Me.RbBuchenFaelligkeiten)
        resources.ApplyResources(Me.RpBuchen, "RpBuchen")
        '
        'RbBuchenFaelligkeiten
        '
        Me.RbBuchenFaelligkeiten.Image = My.Resources.Resources.grTastatur
        Me.RbBuchenFaelligkeiten.SmallImage = CType(resources.GetObject("RbBuchenFaelligkeiten.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbBuchenFaelligkeiten, "RbBuchenFaelligkeiten")
        '
        'RtHilfe
        '
        Me.RtHilfe.Panels.Add(Me.RibbonPanel5)
        resources.ApplyResources(Me.RtHilfe, "RtHilfe")
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.Items.Add(Me.BtnHilfe)
        Me.RibbonPanel5.Items.Add(Me.BtnHilfeAssistent)
        resources.ApplyResources(Me.RibbonPanel5, "RibbonPanel5")
        '
        'BtnHilfe
        '
        Me.BtnHilfe.Image = My.Resources.Resources.grHilfe1
        Me.BtnHilfe.SmallImage = CType(resources.GetObject("BtnHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnHilfe, "BtnHilfe")
        '
        'BtnHilfeAssistent
        '
        Me.BtnHilfeAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.BtnHilfeAssistent.SmallImage = CType(resources.GetObject("BtnHilfeAssistent.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnHilfeAssistent, "BtnHilfeAssistent")
        '
        'BtnDauerbuchungen
        '
        Me.BtnDauerbuchungen.Image = My.Resources.Resources.grTastatur
        Me.BtnDauerbuchungen.SmallImage = CType(resources.GetObject("BtnDauerbuchungen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnDauerbuchungen, "BtnDauerbuchungen")
        '
        'Dauer_Buchungen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Modul_offeneBuchen)
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.lbFehler)
        Me.Controls.Add(Me.Modul_DauerbuchungPflegen)
        Me.Controls.Add(Me.Modul_offeneDauerbuchungenJahr)
        Me.Controls.Add(Me.Modul_UeberweisungPflegen)
        Me.Controls.Add(Me.Modul_offeneDauerbuchungenMonat)
        Me.Name = "Dauer_Buchungen"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TopMost = True
        Me.Modul_offeneBuchen.ResumeLayout(False)
        Me.Modul_offeneBuchen.PerformLayout()
        Me.panUeberweisungBuchen.ResumeLayout(False)
        Me.panUeberweisungBuchen.PerformLayout()
        Me.panBuchungssatz.ResumeLayout(False)
        Me.panBuchungssatz.PerformLayout()
        Me.Modul_offeneDauerbuchungenJahr.ResumeLayout(False)
        Me.Modul_offeneDauerbuchungenJahr.PerformLayout()
        Me.Modul_offeneDauerbuchungenMonat.ResumeLayout(False)
        Me.Modul_offeneDauerbuchungenMonat.PerformLayout()
        Me.Modul_DauerbuchungPflegen.ResumeLayout(False)
        Me.PanDauerbuchung.ResumeLayout(False)
        Me.PanDauerbuchung.PerformLayout()
        Me.QTabDokumenteDauerbuchung.ResumeLayout(False)
        Me.PageDokumenteDauerbuchung.ResumeLayout(False)
        Me.PageDokumenteDauerbuchung.PerformLayout()
        Me.PagKostenverteilung.ResumeLayout(False)
        Me.PagKostenverteilung.PerformLayout()
        Me.PagSteuern.ResumeLayout(False)
        Me.PagSteuern.PerformLayout()
        Me.Modul_UeberweisungPflegen.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabAdresseDokument.ResumeLayout(False)
        Me.PagDokument.ResumeLayout(False)
        Me.PagDokument.PerformLayout()
        Me.PagKostenverteilungUeberweisung.ResumeLayout(False)
        Me.PagKostenverteilungUeberweisung.PerformLayout()
        Me.PagSteuernDU.ResumeLayout(False)
        Me.PagSteuernDU.PerformLayout()
        Me.panBIC.ResumeLayout(False)
        Me.panBIC.PerformLayout()
        Me.panBLZ.ResumeLayout(False)
        Me.panBLZ.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
