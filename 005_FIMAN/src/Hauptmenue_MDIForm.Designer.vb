Partial Class Hauptmenue_MDIForm
    Inherits System.Windows.Forms.RibbonForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hauptmenue_MDIForm))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.panLeiste = New System.Windows.Forms.Panel
        Me.lbProtokoll = New System.Windows.Forms.ListBox
        Me.panVerlaufsanzeige = New System.Windows.Forms.Panel
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerStatusLeiste = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTermine = New System.Windows.Forms.Timer(Me.components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.BtnAbbrechen = New System.Windows.Forms.Button
        Me.LvProtokoll = New System.Windows.Forms.ListView
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TimerDemoUndKurse = New System.Windows.Forms.Timer(Me.components)
        Me.ribbon1 = New System.Windows.Forms.Ribbon
        Me.roSystemsteuerung = New System.Windows.Forms.RibbonOrbMenuItem
        Me.roEnde = New System.Windows.Forms.RibbonOrbOptionButton
        Me.rbSpeichern = New System.Windows.Forms.RibbonButton
        Me.rbKurzKontenplan = New System.Windows.Forms.RibbonButton
        Me.rbHilfeRibbon = New System.Windows.Forms.RibbonButton
        Me.rtStart = New System.Windows.Forms.RibbonTab
        Me.rpModul = New System.Windows.Forms.RibbonPanel
        Me.BtnExit = New System.Windows.Forms.RibbonButton
        Me.rpEditieren = New System.Windows.Forms.RibbonPanel
        Me.rbNeu = New System.Windows.Forms.RibbonButton
        Me.rbHinzufuegen = New System.Windows.Forms.RibbonButton
        Me.rbAendern = New System.Windows.Forms.RibbonButton
        Me.rbLoeschen = New System.Windows.Forms.RibbonButton
        Me.rpAktualisieren = New System.Windows.Forms.RibbonPanel
        Me.rbAktualisieren = New System.Windows.Forms.RibbonButton
        Me.RpGrafik = New System.Windows.Forms.RibbonPanel
        Me.RbGrafik = New System.Windows.Forms.RibbonButton
        Me.rpAusgabe = New System.Windows.Forms.RibbonPanel
        Me.rbDrucken = New System.Windows.Forms.RibbonButton
        Me.rpAktionen = New System.Windows.Forms.RibbonPanel
        Me.rbAktion1 = New System.Windows.Forms.RibbonButton
        Me.rbAktion2 = New System.Windows.Forms.RibbonButton
        Me.rsAktionen1 = New System.Windows.Forms.RibbonSeparator
        Me.rbAktion3 = New System.Windows.Forms.RibbonButton
        Me.rbAktion4 = New System.Windows.Forms.RibbonButton
        Me.rsAktionen2 = New System.Windows.Forms.RibbonSeparator
        Me.rbAktion5 = New System.Windows.Forms.RibbonButton
        Me.rbAktion6 = New System.Windows.Forms.RibbonButton
        Me.rsAktionen3 = New System.Windows.Forms.RibbonSeparator
        Me.rbAktion7 = New System.Windows.Forms.RibbonButton
        Me.rbAktion8 = New System.Windows.Forms.RibbonButton
        Me.rsAktionen4 = New System.Windows.Forms.RibbonSeparator
        Me.rbAktion9 = New System.Windows.Forms.RibbonButton
        Me.rbAktion10 = New System.Windows.Forms.RibbonButton
        Me.rsAktionen5 = New System.Windows.Forms.RibbonSeparator
        Me.rbAktion11 = New System.Windows.Forms.RibbonButton
        Me.rbAktion12 = New System.Windows.Forms.RibbonButton
        Me.rpEinstellungen = New System.Windows.Forms.RibbonPanel
        Me.rbEinstellungen = New System.Windows.Forms.RibbonButton
        Me.rpHilfe = New System.Windows.Forms.RibbonPanel
        Me.rbHilfe = New System.Windows.Forms.RibbonButton
        Me.rbAssistent = New System.Windows.Forms.RibbonButton
        Me.rtHaushaltsbuch = New System.Windows.Forms.RibbonTab
        Me.rpEingabe = New System.Windows.Forms.RibbonPanel
        Me.rbBuchen = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator
        Me.rbVorbuchungen = New System.Windows.Forms.RibbonButton
        Me.rbDauerbuchungen = New System.Windows.Forms.RibbonButton
        Me.rpBuchhaltung = New System.Windows.Forms.RibbonPanel
        Me.rbVermoegensspiegel = New System.Windows.Forms.RibbonButton
        Me.rbSaldenliste = New System.Windows.Forms.RibbonButton
        Me.rbJournal = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator3 = New System.Windows.Forms.RibbonSeparator
        Me.rbKassenbuch = New System.Windows.Forms.RibbonButton
        Me.rbKontenplan = New System.Windows.Forms.RibbonButton
        Me.rpOffenePosten = New System.Windows.Forms.RibbonPanel
        Me.rbOPK = New System.Windows.Forms.RibbonButton
        Me.rbOPD = New System.Windows.Forms.RibbonButton
        Me.rpAuswertungen = New System.Windows.Forms.RibbonPanel
        Me.rbAfa = New System.Windows.Forms.RibbonButton
        Me.rbBudget = New System.Windows.Forms.RibbonButton
        Me.rbKontenvergleich = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator2 = New System.Windows.Forms.RibbonSeparator
        Me.rbGrafischeDarstellung = New System.Windows.Forms.RibbonButton
        Me.rbErfolgskonten = New System.Windows.Forms.RibbonButton
        Me.rpSteuer = New System.Windows.Forms.RibbonPanel
        Me.rbSteuersaetze = New System.Windows.Forms.RibbonButton
        Me.rpAbschluss = New System.Windows.Forms.RibbonPanel
        Me.rbMonatsabschluss = New System.Windows.Forms.RibbonButton
        Me.rbSystemkonten = New System.Windows.Forms.RibbonButton
        Me.rbBilanzkennzahlen = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator4 = New System.Windows.Forms.RibbonSeparator
        Me.rbBilanzgliederung = New System.Windows.Forms.RibbonButton
        Me.rbZwischenbilanz = New System.Windows.Forms.RibbonButton
        Me.rbJahresabschluss = New System.Windows.Forms.RibbonButton
        Me.rtBoerse = New System.Windows.Forms.RibbonTab
        Me.rpHeute = New System.Windows.Forms.RibbonPanel
        Me.rbBoerseHeute = New System.Windows.Forms.RibbonButton
        Me.rpOnline = New System.Windows.Forms.RibbonPanel
        Me.rbOnlineKurse = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator5 = New System.Windows.Forms.RibbonSeparator
        Me.rbSchnellUpdate = New System.Windows.Forms.RibbonButton
        Me.rbBoersenGlobus = New System.Windows.Forms.RibbonButton
        Me.rbKursliste = New System.Windows.Forms.RibbonButton
        Me.rpDatenbank = New System.Windows.Forms.RibbonPanel
        Me.rbKursverwaltung = New System.Windows.Forms.RibbonButton
        Me.rbDepotverwaltung = New System.Windows.Forms.RibbonButton
        Me.rbKursFavoriten = New System.Windows.Forms.RibbonButton
        Me.rbManuellImport = New System.Windows.Forms.RibbonButton
        Me.rpNachrichten = New System.Windows.Forms.RibbonPanel
        Me.rbNewsVerwalten = New System.Windows.Forms.RibbonButton
        Me.rbNewsMelden = New System.Windows.Forms.RibbonButton
        Me.RbRSSFeedsVerwalten = New System.Windows.Forms.RibbonButton
        Me.rpAnalyse = New System.Windows.Forms.RibbonPanel
        Me.rbKursvergleich = New System.Windows.Forms.RibbonButton
        Me.rbWachstumswerte = New System.Windows.Forms.RibbonButton
        Me.rtOnlineBanking = New System.Windows.Forms.RibbonTab
        Me.rpBank = New System.Windows.Forms.RibbonPanel
        Me.rbOnlineBanking = New System.Windows.Forms.RibbonButton
        Me.rpBankDatenbank = New System.Windows.Forms.RibbonPanel
        Me.rbBankDatenbank = New System.Windows.Forms.RibbonButton
        Me.rbBankkontenVerwalten = New System.Windows.Forms.RibbonButton
        Me.rbHomebankingKontakte = New System.Windows.Forms.RibbonButton
        Me.rtAnlagenverwaltung = New System.Windows.Forms.RibbonTab
        Me.rpImmobilien = New System.Windows.Forms.RibbonPanel
        Me.rbImmobilienVerwalten = New System.Windows.Forms.RibbonButton
        Me.rpFuhrpark = New System.Windows.Forms.RibbonPanel
        Me.rbFuhrparkVerwalten = New System.Windows.Forms.RibbonButton
        Me.rpLagerVerwalten = New System.Windows.Forms.RibbonPanel
        Me.rbLagerVerwalten = New System.Windows.Forms.RibbonButton
        Me.rtExtras = New System.Windows.Forms.RibbonTab
        Me.rpExtrasBWL = New System.Windows.Forms.RibbonPanel
        Me.rbWirtschaftsdatenbank = New System.Windows.Forms.RibbonButton
        Me.rpExtrasOnline = New System.Windows.Forms.RibbonPanel
        Me.rbInternet = New System.Windows.Forms.RibbonButton
        Me.rbProgrammUpdates = New System.Windows.Forms.RibbonButton
        Me.rpExtrasDatenbanken = New System.Windows.Forms.RibbonPanel
        Me.rbStammdaten = New System.Windows.Forms.RibbonButton
        Me.rbWiki = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator6 = New System.Windows.Forms.RibbonSeparator
        Me.rbAdressen = New System.Windows.Forms.RibbonButton
        Me.rbTermine = New System.Windows.Forms.RibbonButton
        Me.rpExtrasRente = New System.Windows.Forms.RibbonPanel
        Me.rbRente = New System.Windows.Forms.RibbonButton
        Me.RbRentensimulator = New System.Windows.Forms.RibbonButton
        Me.rbSteuerZinsen = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator7 = New System.Windows.Forms.RibbonSeparator
        Me.rbEinkommenssteuer = New System.Windows.Forms.RibbonButton
        Me.rbSkontoVergleich = New System.Windows.Forms.RibbonButton
        Me.rbKontokorrent = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator11 = New System.Windows.Forms.RibbonSeparator
        Me.rbDarlehensentwicklung = New System.Windows.Forms.RibbonButton
        Me.rpExtrasSonstiges = New System.Windows.Forms.RibbonPanel
        Me.rbScriptEditor = New System.Windows.Forms.RibbonButton
        Me.rbZugriffscode = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator10 = New System.Windows.Forms.RibbonSeparator
        Me.rbTaschenrechner = New System.Windows.Forms.RibbonButton
        Me.rbNummernkreise = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator12 = New System.Windows.Forms.RibbonSeparator
        Me.rbKI = New System.Windows.Forms.RibbonButton
        Me.rpExtrasEinstellungen = New System.Windows.Forms.RibbonPanel
        Me.rbProgrammeinstellungen = New System.Windows.Forms.RibbonButton
        Me.rtHilfe = New System.Windows.Forms.RibbonTab
        Me.rpProgramm = New System.Windows.Forms.RibbonPanel
        Me.rbLizenz = New System.Windows.Forms.RibbonButton
        Me.rbFIMANbestellen = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator8 = New System.Windows.Forms.RibbonSeparator
        Me.rbInfo = New System.Windows.Forms.RibbonButton
        Me.rbReport = New System.Windows.Forms.RibbonButton
        Me.rbRefreshAllgemein = New System.Windows.Forms.RibbonButton
        Me.rpHilfeHilfe = New System.Windows.Forms.RibbonPanel
        Me.rbInhaltsverzeichnis = New System.Windows.Forms.RibbonButton
        Me.rbWieBeginneIch = New System.Windows.Forms.RibbonButton
        Me.rbTippDesTages = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator9 = New System.Windows.Forms.RibbonSeparator
        Me.rbSupport = New System.Windows.Forms.RibbonButton
        Me.rbLogging = New System.Windows.Forms.RibbonButton
        Me.rbDatenbank = New System.Windows.Forms.RibbonButton
        Me.RibbonOrbMenuItem1 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.panUnsichtbar = New System.Windows.Forms.Panel
        Me.LvImportListe = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.qlblStatusBarInfos = New System.Windows.Forms.ToolStripStatusLabel
        Me.qlblStatusBarHBCI = New System.Windows.Forms.ToolStripStatusLabel
        Me.qicoStatusBarNetzwerk2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.qicoStatusBarNetzwerk1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.qlblStatusBarStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.qicoStatusBarSprache = New System.Windows.Forms.ToolStripStatusLabel
        Me.qlblStatusBarWaehrung = New System.Windows.Forms.ToolStripStatusLabel
        Me.qlblStatusBarJahr = New System.Windows.Forms.ToolStripStatusLabel
        Me.qlblStatusBarMandant = New System.Windows.Forms.ToolStripStatusLabel
        Me.qlblStatusBarZeit = New System.Windows.Forms.ToolStripStatusLabel
        Me.qlblStatusBarDatum = New System.Windows.Forms.ToolStripStatusLabel
        Me.qlblStatusBarStatusBereit = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tssStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.tssHost = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssStatusWarten = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssMandant = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssJahr = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssWaehrung = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssSprache = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssTextbox = New System.Windows.Forms.ToolStripTextBox
        Me.tssMicro = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TimerHost = New System.Windows.Forms.Timer(Me.components)
        Me.panEntwicklungsumgebung = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.panLeiste.SuspendLayout()
        Me.panUnsichtbar.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.panEntwicklungsumgebung.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ShowAlways = True
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip.ToolTipTitle = "FIMAN Hauptmenue"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        Me.ToolTip.SetToolTip(Me.TabControl1, resources.GetString("TabControl1.ToolTip"))
        '
        'panLeiste
        '
        Me.panLeiste.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panLeiste.Controls.Add(Me.TabControl1)
        resources.ApplyResources(Me.panLeiste, "panLeiste")
        Me.panLeiste.Name = "panLeiste"
        Me.HelpProvider1.SetShowHelp(Me.panLeiste, CType(resources.GetObject("panLeiste.ShowHelp"), Boolean))
        '
        'lbProtokoll
        '
        Me.lbProtokoll.FormattingEnabled = True
        resources.ApplyResources(Me.lbProtokoll, "lbProtokoll")
        Me.lbProtokoll.Name = "lbProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.lbProtokoll, CType(resources.GetObject("lbProtokoll.ShowHelp"), Boolean))
        '
        'panVerlaufsanzeige
        '
        resources.ApplyResources(Me.panVerlaufsanzeige, "panVerlaufsanzeige")
        Me.panVerlaufsanzeige.Name = "panVerlaufsanzeige"
        Me.HelpProvider1.SetShowHelp(Me.panVerlaufsanzeige, CType(resources.GetObject("panVerlaufsanzeige.ShowHelp"), Boolean))
        '
        'WebBrowser1
        '
        resources.ApplyResources(Me.WebBrowser1, "WebBrowser1")
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.HelpProvider1.SetShowHelp(Me.WebBrowser1, CType(resources.GetObject("WebBrowser1.ShowHelp"), Boolean))
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        resources.ApplyResources(Me.ImageList1, "ImageList1")
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TimerStatusLeiste
        '
        Me.TimerStatusLeiste.Enabled = True
        Me.TimerStatusLeiste.Interval = 60000
        '
        'TimerTermine
        '
        Me.TimerTermine.Enabled = True
        Me.TimerTermine.Interval = 65535
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        Me.HelpProvider1.Tag = "03100"
        '
        'BtnAbbrechen
        '
        resources.ApplyResources(Me.BtnAbbrechen, "BtnAbbrechen")
        Me.BtnAbbrechen.BackColor = System.Drawing.Color.Transparent
        Me.BtnAbbrechen.Image = Global.FIMAN.My.Resources.Resources.btnAbbrechen48
        Me.BtnAbbrechen.Name = "BtnAbbrechen"
        Me.HelpProvider1.SetShowHelp(Me.BtnAbbrechen, CType(resources.GetObject("BtnAbbrechen.ShowHelp"), Boolean))
        Me.BtnAbbrechen.UseVisualStyleBackColor = False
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
        'TimerDemoUndKurse
        '
        Me.TimerDemoUndKurse.Enabled = True
        Me.TimerDemoUndKurse.Interval = 65535
        '
        'ribbon1
        '
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.Minimized = False
        Me.ribbon1.Name = "ribbon1"
        '
        '
        '
        Me.ribbon1.OrbDropDown.BorderRoundness = 8
        Me.ribbon1.OrbDropDown.Location = CType(resources.GetObject("ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.ribbon1.OrbDropDown.MenuItems.Add(Me.roSystemsteuerung)
        Me.ribbon1.OrbDropDown.Name = ""
        Me.ribbon1.OrbDropDown.OptionItems.Add(Me.roEnde)
        Me.ribbon1.OrbDropDown.Size = CType(resources.GetObject("ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.ribbon1.OrbImage = Nothing
        Me.ribbon1.OrbStyle = CType(2, System.Windows.Forms.RibbonOrbStyle)
        Me.ribbon1.OrbText = "Programm"
        '
        '
        '
        Me.ribbon1.QuickAcessToolbar.DropDownButtonVisible = False
        Me.ribbon1.QuickAcessToolbar.Items.Add(Me.rbSpeichern)
        Me.ribbon1.QuickAcessToolbar.Items.Add(Me.rbKurzKontenplan)
        Me.ribbon1.QuickAcessToolbar.Items.Add(Me.rbHilfeRibbon)
        Me.ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.ribbon1.Tabs.Add(Me.rtStart)
        Me.ribbon1.Tabs.Add(Me.rtHaushaltsbuch)
        Me.ribbon1.Tabs.Add(Me.rtBoerse)
        Me.ribbon1.Tabs.Add(Me.rtOnlineBanking)
        Me.ribbon1.Tabs.Add(Me.rtAnlagenverwaltung)
        Me.ribbon1.Tabs.Add(Me.rtExtras)
        Me.ribbon1.Tabs.Add(Me.rtHilfe)
        Me.ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.ribbon1.ThemeColor = CType(2, System.Windows.Forms.RibbonTheme)
        '
        'roSystemsteuerung
        '
        Me.roSystemsteuerung.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.roSystemsteuerung.Image = Global.FIMAN.My.Resources.Resources.Vista_Einstellungen_Zahnrad
        Me.roSystemsteuerung.SmallImage = Global.FIMAN.My.Resources.Resources.Vista_Einstellungen_Zahnrad
        resources.ApplyResources(Me.roSystemsteuerung, "roSystemsteuerung")
        '
        'roEnde
        '
        Me.roEnde.Image = Global.FIMAN.My.Resources.Resources._16exit
        Me.roEnde.SmallImage = Global.FIMAN.My.Resources.Resources._16exit
        resources.ApplyResources(Me.roEnde, "roEnde")
        '
        'rbSpeichern
        '
        Me.rbSpeichern.Image = Global.FIMAN.My.Resources.Resources.btnSpeichern32
        Me.rbSpeichern.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.DropDown
        Me.rbSpeichern.SmallImage = Global.FIMAN.My.Resources.Resources._16Save
        resources.ApplyResources(Me.rbSpeichern, "rbSpeichern")
        '
        'rbKurzKontenplan
        '
        Me.rbKurzKontenplan.Image = Global.FIMAN.My.Resources.Resources.grKontenplan
        Me.rbKurzKontenplan.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.DropDown
        Me.rbKurzKontenplan.SmallImage = Global.FIMAN.My.Resources.Resources._16kontenpl
        resources.ApplyResources(Me.rbKurzKontenplan, "rbKurzKontenplan")
        '
        'rbHilfeRibbon
        '
        Me.rbHilfeRibbon.Image = Global.FIMAN.My.Resources.Resources.btnHilfe32
        Me.rbHilfeRibbon.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.DropDown
        Me.rbHilfeRibbon.SmallImage = Global.FIMAN.My.Resources.Resources._16hilfe3
        resources.ApplyResources(Me.rbHilfeRibbon, "rbHilfeRibbon")
        '
        'rtStart
        '
        Me.rtStart.Panels.Add(Me.rpModul)
        Me.rtStart.Panels.Add(Me.rpEditieren)
        Me.rtStart.Panels.Add(Me.rpAktualisieren)
        Me.rtStart.Panels.Add(Me.RpGrafik)
        Me.rtStart.Panels.Add(Me.rpAusgabe)
        Me.rtStart.Panels.Add(Me.rpAktionen)
        Me.rtStart.Panels.Add(Me.rpEinstellungen)
        Me.rtStart.Panels.Add(Me.rpHilfe)
        resources.ApplyResources(Me.rtStart, "rtStart")
        '
        'rpModul
        '
        Me.rpModul.ButtonMoreVisible = False
        Me.rpModul.Image = Global.FIMAN.My.Resources.Resources.btnZurueck32
        Me.rpModul.Items.Add(Me.BtnExit)
        resources.ApplyResources(Me.rpModul, "rpModul")
        '
        'BtnExit
        '
        Me.BtnExit.Image = Global.FIMAN.My.Resources.Resources.btnZurueck48
        Me.BtnExit.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.BtnExit.SmallImage = Global.FIMAN.My.Resources.Resources.btnZurueck32
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.ToolTipTitle = "schließen"
        '
        'rpEditieren
        '
        Me.rpEditieren.ButtonMoreVisible = False
        Me.rpEditieren.Image = Global.FIMAN.My.Resources.Resources.btnEditieren32
        Me.rpEditieren.Items.Add(Me.rbNeu)
        Me.rpEditieren.Items.Add(Me.rbHinzufuegen)
        Me.rpEditieren.Items.Add(Me.rbAendern)
        Me.rpEditieren.Items.Add(Me.rbLoeschen)
        resources.ApplyResources(Me.rpEditieren, "rpEditieren")
        '
        'rbNeu
        '
        Me.rbNeu.Image = CType(resources.GetObject("rbNeu.Image"), System.Drawing.Image)
        Me.rbNeu.SmallImage = CType(resources.GetObject("rbNeu.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbNeu, "rbNeu")
        Me.rbNeu.ToolTipTitle = "neu"
        '
        'rbHinzufuegen
        '
        Me.rbHinzufuegen.Image = CType(resources.GetObject("rbHinzufuegen.Image"), System.Drawing.Image)
        Me.rbHinzufuegen.SmallImage = CType(resources.GetObject("rbHinzufuegen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbHinzufuegen, "rbHinzufuegen")
        Me.rbHinzufuegen.ToolTipTitle = "hinzufügen"
        '
        'rbAendern
        '
        Me.rbAendern.Image = CType(resources.GetObject("rbAendern.Image"), System.Drawing.Image)
        Me.rbAendern.SmallImage = CType(resources.GetObject("rbAendern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAendern, "rbAendern")
        Me.rbAendern.ToolTipTitle = "ändern"
        '
        'rbLoeschen
        '
        Me.rbLoeschen.Image = Global.FIMAN.My.Resources.Resources.btnLoeschen481
        Me.rbLoeschen.SmallImage = Global.FIMAN.My.Resources.Resources.btnLoeschen321
        resources.ApplyResources(Me.rbLoeschen, "rbLoeschen")
        Me.rbLoeschen.ToolTipTitle = "löschen"
        '
        'rpAktualisieren
        '
        Me.rpAktualisieren.ButtonMoreVisible = False
        Me.rpAktualisieren.Image = Global.FIMAN.My.Resources.Resources.btnRefresh32
        Me.rpAktualisieren.Items.Add(Me.rbAktualisieren)
        resources.ApplyResources(Me.rpAktualisieren, "rpAktualisieren")
        '
        'rbAktualisieren
        '
        Me.rbAktualisieren.Image = Global.FIMAN.My.Resources.Resources.btnRefresh481
        Me.rbAktualisieren.SmallImage = Global.FIMAN.My.Resources.Resources._16refresh
        Me.rbAktualisieren.ToolTipTitle = "aktualisieren"
        '
        'RpGrafik
        '
        Me.RpGrafik.Items.Add(Me.RbGrafik)
        resources.ApplyResources(Me.RpGrafik, "RpGrafik")
        '
        'RbGrafik
        '
        Me.RbGrafik.Image = Global.FIMAN.My.Resources.Resources.BtnChart
        Me.RbGrafik.SmallImage = CType(resources.GetObject("RbGrafik.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbGrafik, "RbGrafik")
        '
        'rpAusgabe
        '
        Me.rpAusgabe.ButtonMoreVisible = False
        Me.rpAusgabe.Image = Global.FIMAN.My.Resources.Resources.btnDrucken32
        Me.rpAusgabe.Items.Add(Me.rbDrucken)
        resources.ApplyResources(Me.rpAusgabe, "rpAusgabe")
        '
        'rbDrucken
        '
        Me.rbDrucken.Image = CType(resources.GetObject("rbDrucken.Image"), System.Drawing.Image)
        Me.rbDrucken.SmallImage = Global.FIMAN.My.Resources.Resources._16drucken
        resources.ApplyResources(Me.rbDrucken, "rbDrucken")
        Me.rbDrucken.ToolTipTitle = "drucken"
        '
        'rpAktionen
        '
        Me.rpAktionen.ButtonMoreVisible = False
        Me.rpAktionen.Items.Add(Me.rbAktion1)
        Me.rpAktionen.Items.Add(Me.rbAktion2)
        Me.rpAktionen.Items.Add(Me.rsAktionen1)
        Me.rpAktionen.Items.Add(Me.rbAktion3)
        Me.rpAktionen.Items.Add(Me.rbAktion4)
        Me.rpAktionen.Items.Add(Me.rsAktionen2)
        Me.rpAktionen.Items.Add(Me.rbAktion5)
        Me.rpAktionen.Items.Add(Me.rbAktion6)
        Me.rpAktionen.Items.Add(Me.rsAktionen3)
        Me.rpAktionen.Items.Add(Me.rbAktion7)
        Me.rpAktionen.Items.Add(Me.rbAktion8)
        Me.rpAktionen.Items.Add(Me.rsAktionen4)
        Me.rpAktionen.Items.Add(Me.rbAktion9)
        Me.rpAktionen.Items.Add(Me.rbAktion10)
        Me.rpAktionen.Items.Add(Me.rsAktionen5)
        Me.rpAktionen.Items.Add(Me.rbAktion11)
        Me.rpAktionen.Items.Add(Me.rbAktion12)
        resources.ApplyResources(Me.rpAktionen, "rpAktionen")
        '
        'rbAktion1
        '
        Me.rbAktion1.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion1.SmallImage = CType(resources.GetObject("rbAktion1.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion1, "rbAktion1")
        '
        'rbAktion2
        '
        Me.rbAktion2.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion2.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion2.SmallImage = CType(resources.GetObject("rbAktion2.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion2, "rbAktion2")
        '
        'rbAktion3
        '
        Me.rbAktion3.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion3.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion3.SmallImage = CType(resources.GetObject("rbAktion3.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion3, "rbAktion3")
        '
        'rbAktion4
        '
        Me.rbAktion4.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion4.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion4.SmallImage = CType(resources.GetObject("rbAktion4.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion4, "rbAktion4")
        '
        'rbAktion5
        '
        Me.rbAktion5.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion5.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion5.SmallImage = CType(resources.GetObject("rbAktion5.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion5, "rbAktion5")
        '
        'rbAktion6
        '
        Me.rbAktion6.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion6.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion6.SmallImage = CType(resources.GetObject("rbAktion6.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion6, "rbAktion6")
        '
        'rbAktion7
        '
        Me.rbAktion7.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion7.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion7.SmallImage = CType(resources.GetObject("rbAktion7.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion7, "rbAktion7")
        '
        'rbAktion8
        '
        Me.rbAktion8.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion8.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion8.SmallImage = CType(resources.GetObject("rbAktion8.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion8, "rbAktion8")
        '
        'rbAktion9
        '
        Me.rbAktion9.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion9.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion9.SmallImage = CType(resources.GetObject("rbAktion9.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion9, "rbAktion9")
        '
        'rbAktion10
        '
        Me.rbAktion10.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion10.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion10.SmallImage = CType(resources.GetObject("rbAktion10.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion10, "rbAktion10")
        '
        'rbAktion11
        '
        Me.rbAktion11.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion11.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion11.SmallImage = CType(resources.GetObject("rbAktion11.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion11, "rbAktion11")
        '
        'rbAktion12
        '
        Me.rbAktion12.Image = Global.FIMAN.My.Resources.Resources._16karrow_forward
        Me.rbAktion12.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAktion12.SmallImage = CType(resources.GetObject("rbAktion12.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbAktion12, "rbAktion12")
        '
        'rpEinstellungen
        '
        Me.rpEinstellungen.ButtonMoreVisible = False
        Me.rpEinstellungen.Image = Global.FIMAN.My.Resources.Resources.btnEinstellungen32
        Me.rpEinstellungen.Items.Add(Me.rbEinstellungen)
        resources.ApplyResources(Me.rpEinstellungen, "rpEinstellungen")
        '
        'rbEinstellungen
        '
        Me.rbEinstellungen.Image = Global.FIMAN.My.Resources.Resources.btnEinstellungen481
        Me.rbEinstellungen.SmallImage = Global.FIMAN.My.Resources.Resources.btnEinstellungen32
        Me.rbEinstellungen.ToolTipTitle = "Einstellungen"
        '
        'rpHilfe
        '
        Me.rpHilfe.ButtonMoreVisible = False
        Me.rpHilfe.Image = Global.FIMAN.My.Resources.Resources.btnHilfe32
        Me.rpHilfe.Items.Add(Me.rbHilfe)
        Me.rpHilfe.Items.Add(Me.rbAssistent)
        resources.ApplyResources(Me.rpHilfe, "rpHilfe")
        '
        'rbHilfe
        '
        Me.rbHilfe.Image = Global.FIMAN.My.Resources.Resources.btnHilfe48
        Me.rbHilfe.SmallImage = Global.FIMAN.My.Resources.Resources.btnHilfe32
        resources.ApplyResources(Me.rbHilfe, "rbHilfe")
        Me.rbHilfe.ToolTipTitle = "Hilfe"
        '
        'rbAssistent
        '
        Me.rbAssistent.Image = Global.FIMAN.My.Resources.Resources.i_Assistent48
        Me.rbAssistent.SmallImage = Global.FIMAN.My.Resources.Resources.i_Assistent32
        resources.ApplyResources(Me.rbAssistent, "rbAssistent")
        Me.rbAssistent.ToolTipTitle = "Assistent"
        '
        'rtHaushaltsbuch
        '
        Me.rtHaushaltsbuch.Panels.Add(Me.rpEingabe)
        Me.rtHaushaltsbuch.Panels.Add(Me.rpBuchhaltung)
        Me.rtHaushaltsbuch.Panels.Add(Me.rpOffenePosten)
        Me.rtHaushaltsbuch.Panels.Add(Me.rpAuswertungen)
        Me.rtHaushaltsbuch.Panels.Add(Me.rpSteuer)
        Me.rtHaushaltsbuch.Panels.Add(Me.rpAbschluss)
        resources.ApplyResources(Me.rtHaushaltsbuch, "rtHaushaltsbuch")
        '
        'rpEingabe
        '
        Me.rpEingabe.ButtonMoreVisible = False
        Me.rpEingabe.Image = Global.FIMAN.My.Resources.Resources.btnEditieren32
        Me.rpEingabe.Items.Add(Me.rbBuchen)
        Me.rpEingabe.Items.Add(Me.RibbonSeparator1)
        Me.rpEingabe.Items.Add(Me.rbVorbuchungen)
        Me.rpEingabe.Items.Add(Me.rbDauerbuchungen)
        resources.ApplyResources(Me.rpEingabe, "rpEingabe")
        '
        'rbBuchen
        '
        Me.rbBuchen.Image = Global.FIMAN.My.Resources.Resources.grTastatur
        Me.rbBuchen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.rbBuchen.SmallImage = Global.FIMAN.My.Resources.Resources._16buchen
        resources.ApplyResources(Me.rbBuchen, "rbBuchen")
        '
        'rbVorbuchungen
        '
        Me.rbVorbuchungen.Image = Global.FIMAN.My.Resources.Resources.btnVorbuchen48
        Me.rbVorbuchungen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbVorbuchungen.SmallImage = Global.FIMAN.My.Resources.Resources._16Vorbuchen
        resources.ApplyResources(Me.rbVorbuchungen, "rbVorbuchungen")
        '
        'rbDauerbuchungen
        '
        Me.rbDauerbuchungen.Image = Global.FIMAN.My.Resources.Resources.btnDauerbuchen48
        Me.rbDauerbuchungen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbDauerbuchungen.SmallImage = Global.FIMAN.My.Resources.Resources._16Dauerbuchen
        resources.ApplyResources(Me.rbDauerbuchungen, "rbDauerbuchungen")
        '
        'rpBuchhaltung
        '
        Me.rpBuchhaltung.ButtonMoreVisible = False
        Me.rpBuchhaltung.Items.Add(Me.rbVermoegensspiegel)
        Me.rpBuchhaltung.Items.Add(Me.rbSaldenliste)
        Me.rpBuchhaltung.Items.Add(Me.rbJournal)
        Me.rpBuchhaltung.Items.Add(Me.RibbonSeparator3)
        Me.rpBuchhaltung.Items.Add(Me.rbKassenbuch)
        Me.rpBuchhaltung.Items.Add(Me.rbKontenplan)
        resources.ApplyResources(Me.rpBuchhaltung, "rpBuchhaltung")
        '
        'rbVermoegensspiegel
        '
        Me.rbVermoegensspiegel.Image = CType(resources.GetObject("rbVermoegensspiegel.Image"), System.Drawing.Image)
        Me.rbVermoegensspiegel.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbVermoegensspiegel.SmallImage = Global.FIMAN.My.Resources.Resources._16vermoege
        resources.ApplyResources(Me.rbVermoegensspiegel, "rbVermoegensspiegel")
        Me.rbVermoegensspiegel.ToolTipTitle = "Vermögensspiegel"
        '
        'rbSaldenliste
        '
        Me.rbSaldenliste.Image = Global.FIMAN.My.Resources.Resources.grSaldenliste
        Me.rbSaldenliste.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbSaldenliste.SmallImage = Global.FIMAN.My.Resources.Resources._16saldenli
        resources.ApplyResources(Me.rbSaldenliste, "rbSaldenliste")
        Me.rbSaldenliste.ToolTipTitle = "Saldenliste"
        '
        'rbJournal
        '
        Me.rbJournal.Image = Global.FIMAN.My.Resources.Resources.grJournal
        Me.rbJournal.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbJournal.SmallImage = Global.FIMAN.My.Resources.Resources._16journal
        resources.ApplyResources(Me.rbJournal, "rbJournal")
        Me.rbJournal.ToolTipTitle = "Journal"
        '
        'rbKassenbuch
        '
        Me.rbKassenbuch.Image = Global.FIMAN.My.Resources.Resources.grKasse
        Me.rbKassenbuch.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbKassenbuch.SmallImage = Global.FIMAN.My.Resources.Resources._16geldsack
        resources.ApplyResources(Me.rbKassenbuch, "rbKassenbuch")
        Me.rbKassenbuch.ToolTipTitle = "Kassenbuch"
        '
        'rbKontenplan
        '
        Me.rbKontenplan.Image = Global.FIMAN.My.Resources.Resources.grKontenplan
        Me.rbKontenplan.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbKontenplan.SmallImage = Global.FIMAN.My.Resources.Resources._16kontenpl
        resources.ApplyResources(Me.rbKontenplan, "rbKontenplan")
        Me.rbKontenplan.ToolTipTitle = "Kontenplan"
        '
        'rpOffenePosten
        '
        Me.rpOffenePosten.ButtonMoreVisible = False
        Me.rpOffenePosten.Items.Add(Me.rbOPK)
        Me.rpOffenePosten.Items.Add(Me.rbOPD)
        resources.ApplyResources(Me.rpOffenePosten, "rpOffenePosten")
        '
        'rbOPK
        '
        Me.rbOPK.Image = CType(resources.GetObject("rbOPK.Image"), System.Drawing.Image)
        Me.rbOPK.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbOPK.SmallImage = Global.FIMAN.My.Resources.Resources._16opk
        resources.ApplyResources(Me.rbOPK, "rbOPK")
        Me.rbOPK.ToolTipTitle = "Kreditoren"
        '
        'rbOPD
        '
        Me.rbOPD.Image = CType(resources.GetObject("rbOPD.Image"), System.Drawing.Image)
        Me.rbOPD.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbOPD.SmallImage = Global.FIMAN.My.Resources.Resources._16opd
        resources.ApplyResources(Me.rbOPD, "rbOPD")
        Me.rbOPD.ToolTipTitle = "Debitoren"
        '
        'rpAuswertungen
        '
        Me.rpAuswertungen.ButtonMoreVisible = False
        Me.rpAuswertungen.Items.Add(Me.rbAfa)
        Me.rpAuswertungen.Items.Add(Me.rbBudget)
        Me.rpAuswertungen.Items.Add(Me.rbKontenvergleich)
        Me.rpAuswertungen.Items.Add(Me.RibbonSeparator2)
        Me.rpAuswertungen.Items.Add(Me.rbGrafischeDarstellung)
        Me.rpAuswertungen.Items.Add(Me.rbErfolgskonten)
        resources.ApplyResources(Me.rpAuswertungen, "rpAuswertungen")
        '
        'rbAfa
        '
        Me.rbAfa.Image = CType(resources.GetObject("rbAfa.Image"), System.Drawing.Image)
        Me.rbAfa.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAfa.SmallImage = Global.FIMAN.My.Resources.Resources._16afa
        resources.ApplyResources(Me.rbAfa, "rbAfa")
        Me.rbAfa.ToolTipTitle = "Abschreibung"
        '
        'rbBudget
        '
        Me.rbBudget.Image = CType(resources.GetObject("rbBudget.Image"), System.Drawing.Image)
        Me.rbBudget.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbBudget.SmallImage = Global.FIMAN.My.Resources.Resources._16budget
        resources.ApplyResources(Me.rbBudget, "rbBudget")
        Me.rbBudget.ToolTipTitle = "Budgetplanung"
        '
        'rbKontenvergleich
        '
        Me.rbKontenvergleich.Image = CType(resources.GetObject("rbKontenvergleich.Image"), System.Drawing.Image)
        Me.rbKontenvergleich.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbKontenvergleich.SmallImage = Global.FIMAN.My.Resources.Resources._16columns
        resources.ApplyResources(Me.rbKontenvergleich, "rbKontenvergleich")
        Me.rbKontenvergleich.ToolTipTitle = "Kontenvergleich"
        '
        'rbGrafischeDarstellung
        '
        Me.rbGrafischeDarstellung.Image = CType(resources.GetObject("rbGrafischeDarstellung.Image"), System.Drawing.Image)
        Me.rbGrafischeDarstellung.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbGrafischeDarstellung.SmallImage = Global.FIMAN.My.Resources.Resources._16charts1
        resources.ApplyResources(Me.rbGrafischeDarstellung, "rbGrafischeDarstellung")
        Me.rbGrafischeDarstellung.ToolTipTitle = "Graf.Einzel-Darstellung"
        '
        'rbErfolgskonten
        '
        Me.rbErfolgskonten.Image = CType(resources.GetObject("rbErfolgskonten.Image"), System.Drawing.Image)
        Me.rbErfolgskonten.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbErfolgskonten.SmallImage = Global.FIMAN.My.Resources.Resources._16cascade
        resources.ApplyResources(Me.rbErfolgskonten, "rbErfolgskonten")
        Me.rbErfolgskonten.ToolTipTitle = "Erfolgskonten"
        '
        'rpSteuer
        '
        Me.rpSteuer.ButtonMoreVisible = False
        Me.rpSteuer.Image = Global.FIMAN.My.Resources.Resources.btnSteuern32
        Me.rpSteuer.Items.Add(Me.rbSteuersaetze)
        resources.ApplyResources(Me.rpSteuer, "rpSteuer")
        '
        'rbSteuersaetze
        '
        Me.rbSteuersaetze.Image = Global.FIMAN.My.Resources.Resources.I_ELSTER
        Me.rbSteuersaetze.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.rbSteuersaetze.SmallImage = CType(resources.GetObject("rbSteuersaetze.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbSteuersaetze, "rbSteuersaetze")
        Me.rbSteuersaetze.ToolTipTitle = "Steuersätze"
        '
        'rpAbschluss
        '
        Me.rpAbschluss.ButtonMoreVisible = False
        Me.rpAbschluss.Items.Add(Me.rbMonatsabschluss)
        Me.rpAbschluss.Items.Add(Me.rbSystemkonten)
        Me.rpAbschluss.Items.Add(Me.rbBilanzkennzahlen)
        Me.rpAbschluss.Items.Add(Me.RibbonSeparator4)
        Me.rpAbschluss.Items.Add(Me.rbBilanzgliederung)
        Me.rpAbschluss.Items.Add(Me.rbZwischenbilanz)
        Me.rpAbschluss.Items.Add(Me.rbJahresabschluss)
        resources.ApplyResources(Me.rpAbschluss, "rpAbschluss")
        '
        'rbMonatsabschluss
        '
        Me.rbMonatsabschluss.Image = CType(resources.GetObject("rbMonatsabschluss.Image"), System.Drawing.Image)
        Me.rbMonatsabschluss.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbMonatsabschluss.SmallImage = Global.FIMAN.My.Resources.Resources._16monatsab
        resources.ApplyResources(Me.rbMonatsabschluss, "rbMonatsabschluss")
        Me.rbMonatsabschluss.ToolTipTitle = "Monatsabschluß"
        '
        'rbSystemkonten
        '
        Me.rbSystemkonten.Image = CType(resources.GetObject("rbSystemkonten.Image"), System.Drawing.Image)
        Me.rbSystemkonten.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbSystemkonten.SmallImage = Global.FIMAN.My.Resources.Resources._16SvrWorld
        resources.ApplyResources(Me.rbSystemkonten, "rbSystemkonten")
        Me.rbSystemkonten.ToolTipTitle = "Systemkonten"
        '
        'rbBilanzkennzahlen
        '
        Me.rbBilanzkennzahlen.Image = CType(resources.GetObject("rbBilanzkennzahlen.Image"), System.Drawing.Image)
        Me.rbBilanzkennzahlen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbBilanzkennzahlen.SmallImage = Global.FIMAN.My.Resources.Resources._16BreakPoints
        resources.ApplyResources(Me.rbBilanzkennzahlen, "rbBilanzkennzahlen")
        Me.rbBilanzkennzahlen.ToolTipTitle = "Bilanzkennzahlen"
        '
        'rbBilanzgliederung
        '
        Me.rbBilanzgliederung.Image = CType(resources.GetObject("rbBilanzgliederung.Image"), System.Drawing.Image)
        Me.rbBilanzgliederung.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbBilanzgliederung.SmallImage = Global.FIMAN.My.Resources.Resources._16Code
        resources.ApplyResources(Me.rbBilanzgliederung, "rbBilanzgliederung")
        Me.rbBilanzgliederung.ToolTipTitle = "Bilanzgliederung"
        '
        'rbZwischenbilanz
        '
        Me.rbZwischenbilanz.Image = CType(resources.GetObject("rbZwischenbilanz.Image"), System.Drawing.Image)
        Me.rbZwischenbilanz.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbZwischenbilanz.SmallImage = Global.FIMAN.My.Resources.Resources._16date
        resources.ApplyResources(Me.rbZwischenbilanz, "rbZwischenbilanz")
        Me.rbZwischenbilanz.ToolTipTitle = "Zwischenbilanz"
        '
        'rbJahresabschluss
        '
        Me.rbJahresabschluss.Image = CType(resources.GetObject("rbJahresabschluss.Image"), System.Drawing.Image)
        Me.rbJahresabschluss.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbJahresabschluss.SmallImage = Global.FIMAN.My.Resources.Resources._16abschluss
        resources.ApplyResources(Me.rbJahresabschluss, "rbJahresabschluss")
        Me.rbJahresabschluss.ToolTipTitle = "Jahresabschluss"
        '
        'rtBoerse
        '
        Me.rtBoerse.Panels.Add(Me.rpHeute)
        Me.rtBoerse.Panels.Add(Me.rpOnline)
        Me.rtBoerse.Panels.Add(Me.rpDatenbank)
        Me.rtBoerse.Panels.Add(Me.rpNachrichten)
        Me.rtBoerse.Panels.Add(Me.rpAnalyse)
        resources.ApplyResources(Me.rtBoerse, "rtBoerse")
        '
        'rpHeute
        '
        Me.rpHeute.ButtonMoreVisible = False
        Me.rpHeute.Items.Add(Me.rbBoerseHeute)
        resources.ApplyResources(Me.rpHeute, "rpHeute")
        '
        'rbBoerseHeute
        '
        Me.rbBoerseHeute.Image = Global.FIMAN.My.Resources.Resources.i_boers5
        Me.rbBoerseHeute.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.rbBoerseHeute.SmallImage = Global.FIMAN.My.Resources.Resources.i_boers5
        resources.ApplyResources(Me.rbBoerseHeute, "rbBoerseHeute")
        Me.rbBoerseHeute.ToolTipTitle = "Börse-heute"
        '
        'rpOnline
        '
        Me.rpOnline.ButtonMoreVisible = False
        Me.rpOnline.Items.Add(Me.rbOnlineKurse)
        Me.rpOnline.Items.Add(Me.RibbonSeparator5)
        Me.rpOnline.Items.Add(Me.rbSchnellUpdate)
        Me.rpOnline.Items.Add(Me.rbBoersenGlobus)
        Me.rpOnline.Items.Add(Me.rbKursliste)
        resources.ApplyResources(Me.rpOnline, "rpOnline")
        '
        'rbOnlineKurse
        '
        Me.rbOnlineKurse.Image = Global.FIMAN.My.Resources.Resources.i_satelit1
        Me.rbOnlineKurse.SmallImage = Global.FIMAN.My.Resources.Resources.i_satelit1
        resources.ApplyResources(Me.rbOnlineKurse, "rbOnlineKurse")
        Me.rbOnlineKurse.ToolTipTitle = "Online-Kurse/Updates"
        '
        'rbSchnellUpdate
        '
        Me.rbSchnellUpdate.Image = CType(resources.GetObject("rbSchnellUpdate.Image"), System.Drawing.Image)
        Me.rbSchnellUpdate.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbSchnellUpdate.SmallImage = Global.FIMAN.My.Resources.Resources._16online
        resources.ApplyResources(Me.rbSchnellUpdate, "rbSchnellUpdate")
        Me.rbSchnellUpdate.ToolTipTitle = "Schnell-Update"
        '
        'rbBoersenGlobus
        '
        Me.rbBoersenGlobus.Image = CType(resources.GetObject("rbBoersenGlobus.Image"), System.Drawing.Image)
        Me.rbBoersenGlobus.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbBoersenGlobus.SmallImage = Global.FIMAN.My.Resources.Resources._16websrch
        resources.ApplyResources(Me.rbBoersenGlobus, "rbBoersenGlobus")
        Me.rbBoersenGlobus.ToolTipTitle = "Börsen-Globus"
        '
        'rbKursliste
        '
        Me.rbKursliste.Image = CType(resources.GetObject("rbKursliste.Image"), System.Drawing.Image)
        Me.rbKursliste.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbKursliste.SmallImage = Global.FIMAN.My.Resources.Resources._16detlicon
        resources.ApplyResources(Me.rbKursliste, "rbKursliste")
        Me.rbKursliste.ToolTipTitle = "Kursliste"
        '
        'rpDatenbank
        '
        Me.rpDatenbank.ButtonMoreVisible = False
        Me.rpDatenbank.Items.Add(Me.rbKursverwaltung)
        Me.rpDatenbank.Items.Add(Me.rbDepotverwaltung)
        Me.rpDatenbank.Items.Add(Me.rbKursFavoriten)
        Me.rpDatenbank.Items.Add(Me.rbManuellImport)
        resources.ApplyResources(Me.rpDatenbank, "rpDatenbank")
        '
        'rbKursverwaltung
        '
        Me.rbKursverwaltung.Image = Global.FIMAN.My.Resources.Resources.grKurse
        Me.rbKursverwaltung.SmallImage = Global.FIMAN.My.Resources.Resources._16grafik
        resources.ApplyResources(Me.rbKursverwaltung, "rbKursverwaltung")
        Me.rbKursverwaltung.ToolTipTitle = "Kursverwaltung"
        '
        'rbDepotverwaltung
        '
        Me.rbDepotverwaltung.Image = CType(resources.GetObject("rbDepotverwaltung.Image"), System.Drawing.Image)
        Me.rbDepotverwaltung.SmallImage = Global.FIMAN.My.Resources.Resources._16depot
        resources.ApplyResources(Me.rbDepotverwaltung, "rbDepotverwaltung")
        Me.rbDepotverwaltung.ToolTipTitle = "Depotverwaltung"
        '
        'rbKursFavoriten
        '
        Me.rbKursFavoriten.Image = CType(resources.GetObject("rbKursFavoriten.Image"), System.Drawing.Image)
        Me.rbKursFavoriten.SmallImage = Global.FIMAN.My.Resources.Resources._16fave
        resources.ApplyResources(Me.rbKursFavoriten, "rbKursFavoriten")
        Me.rbKursFavoriten.ToolTipTitle = "Kurs-Favoriten"
        '
        'rbManuellImport
        '
        Me.rbManuellImport.Image = CType(resources.GetObject("rbManuellImport.Image"), System.Drawing.Image)
        Me.rbManuellImport.SmallImage = Global.FIMAN.My.Resources.Resources._16OpenFile
        resources.ApplyResources(Me.rbManuellImport, "rbManuellImport")
        Me.rbManuellImport.ToolTipTitle = "manuell-importieren"
        '
        'rpNachrichten
        '
        Me.rpNachrichten.ButtonMoreVisible = False
        Me.rpNachrichten.Items.Add(Me.rbNewsVerwalten)
        Me.rpNachrichten.Items.Add(Me.rbNewsMelden)
        Me.rpNachrichten.Items.Add(Me.RbRSSFeedsVerwalten)
        resources.ApplyResources(Me.rpNachrichten, "rpNachrichten")
        '
        'rbNewsVerwalten
        '
        Me.rbNewsVerwalten.Image = CType(resources.GetObject("rbNewsVerwalten.Image"), System.Drawing.Image)
        Me.rbNewsVerwalten.SmallImage = Global.FIMAN.My.Resources.Resources._16Inmediate
        resources.ApplyResources(Me.rbNewsVerwalten, "rbNewsVerwalten")
        Me.rbNewsVerwalten.ToolTipTitle = "verwalten"
        '
        'rbNewsMelden
        '
        Me.rbNewsMelden.Image = Global.FIMAN.My.Resources.Resources.grBuchen
        Me.rbNewsMelden.SmallImage = Global.FIMAN.My.Resources.Resources._16buchen
        resources.ApplyResources(Me.rbNewsMelden, "rbNewsMelden")
        Me.rbNewsMelden.ToolTipTitle = "melden"
        '
        'RbRSSFeedsVerwalten
        '
        Me.RbRSSFeedsVerwalten.Image = Global.FIMAN.My.Resources.Resources.btnRSS48
        Me.RbRSSFeedsVerwalten.SmallImage = Global.FIMAN.My.Resources.Resources.btnRSS32
        resources.ApplyResources(Me.RbRSSFeedsVerwalten, "RbRSSFeedsVerwalten")
        Me.RbRSSFeedsVerwalten.ToolTipTitle = "RSS-Feeds verwalten"
        '
        'rpAnalyse
        '
        Me.rpAnalyse.ButtonMoreVisible = False
        Me.rpAnalyse.Items.Add(Me.rbKursvergleich)
        Me.rpAnalyse.Items.Add(Me.rbWachstumswerte)
        resources.ApplyResources(Me.rpAnalyse, "rpAnalyse")
        '
        'rbKursvergleich
        '
        Me.rbKursvergleich.Image = Global.FIMAN.My.Resources.Resources.grGrafik1
        Me.rbKursvergleich.SmallImage = CType(resources.GetObject("rbKursvergleich.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbKursvergleich, "rbKursvergleich")
        Me.rbKursvergleich.ToolTipTitle = "Kursvergleich"
        '
        'rbWachstumswerte
        '
        Me.rbWachstumswerte.Image = CType(resources.GetObject("rbWachstumswerte.Image"), System.Drawing.Image)
        Me.rbWachstumswerte.SmallImage = CType(resources.GetObject("rbWachstumswerte.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbWachstumswerte, "rbWachstumswerte")
        Me.rbWachstumswerte.ToolTipTitle = "Wachstumswerte"
        '
        'rtOnlineBanking
        '
        Me.rtOnlineBanking.Panels.Add(Me.rpBank)
        Me.rtOnlineBanking.Panels.Add(Me.rpBankDatenbank)
        resources.ApplyResources(Me.rtOnlineBanking, "rtOnlineBanking")
        '
        'rpBank
        '
        Me.rpBank.ButtonMoreVisible = False
        Me.rpBank.Image = Global.FIMAN.My.Resources.Resources.btnUeberweisung
        Me.rpBank.Items.Add(Me.rbOnlineBanking)
        resources.ApplyResources(Me.rpBank, "rpBank")
        '
        'rbOnlineBanking
        '
        Me.rbOnlineBanking.Image = Global.FIMAN.My.Resources.Resources.btnUeberweisung
        Me.rbOnlineBanking.SmallImage = CType(resources.GetObject("rbOnlineBanking.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbOnlineBanking, "rbOnlineBanking")
        Me.rbOnlineBanking.ToolTipTitle = "Online-Banking"
        '
        'rpBankDatenbank
        '
        Me.rpBankDatenbank.ButtonMoreVisible = False
        Me.rpBankDatenbank.Image = Global.FIMAN.My.Resources.Resources.btnBank
        Me.rpBankDatenbank.Items.Add(Me.rbBankDatenbank)
        Me.rpBankDatenbank.Items.Add(Me.rbBankkontenVerwalten)
        Me.rpBankDatenbank.Items.Add(Me.rbHomebankingKontakte)
        resources.ApplyResources(Me.rpBankDatenbank, "rpBankDatenbank")
        '
        'rbBankDatenbank
        '
        Me.rbBankDatenbank.Image = Global.FIMAN.My.Resources.Resources.btnArchiv48
        Me.rbBankDatenbank.SmallImage = Global.FIMAN.My.Resources.Resources.btnArchiv32
        resources.ApplyResources(Me.rbBankDatenbank, "rbBankDatenbank")
        Me.rbBankDatenbank.ToolTipTitle = "Datenbank aufrufen"
        '
        'rbBankkontenVerwalten
        '
        Me.rbBankkontenVerwalten.Image = Global.FIMAN.My.Resources.Resources.btnBank
        Me.rbBankkontenVerwalten.SmallImage = CType(resources.GetObject("rbBankkontenVerwalten.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbBankkontenVerwalten, "rbBankkontenVerwalten")
        Me.rbBankkontenVerwalten.ToolTipTitle = "Bankkonten verwalten"
        '
        'rbHomebankingKontakte
        '
        Me.rbHomebankingKontakte.Image = Global.FIMAN.My.Resources.Resources.windows_systemsteuerung_homebanking_kontakte_ddbac
        Me.rbHomebankingKontakte.SmallImage = CType(resources.GetObject("rbHomebankingKontakte.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbHomebankingKontakte, "rbHomebankingKontakte")
        '
        'rtAnlagenverwaltung
        '
        Me.rtAnlagenverwaltung.Panels.Add(Me.rpImmobilien)
        Me.rtAnlagenverwaltung.Panels.Add(Me.rpFuhrpark)
        Me.rtAnlagenverwaltung.Panels.Add(Me.rpLagerVerwalten)
        resources.ApplyResources(Me.rtAnlagenverwaltung, "rtAnlagenverwaltung")
        '
        'rpImmobilien
        '
        Me.rpImmobilien.ButtonMoreVisible = False
        Me.rpImmobilien.Image = Global.FIMAN.My.Resources.Resources.btnHaus
        Me.rpImmobilien.Items.Add(Me.rbImmobilienVerwalten)
        resources.ApplyResources(Me.rpImmobilien, "rpImmobilien")
        '
        'rbImmobilienVerwalten
        '
        Me.rbImmobilienVerwalten.Image = Global.FIMAN.My.Resources.Resources.btnHaus
        Me.rbImmobilienVerwalten.SmallImage = Global.FIMAN.My.Resources.Resources._16Haus
        resources.ApplyResources(Me.rbImmobilienVerwalten, "rbImmobilienVerwalten")
        Me.rbImmobilienVerwalten.ToolTipTitle = "Immobilien verwalten"
        '
        'rpFuhrpark
        '
        Me.rpFuhrpark.ButtonMoreVisible = False
        Me.rpFuhrpark.Image = Global.FIMAN.My.Resources.Resources.btnLKW
        Me.rpFuhrpark.Items.Add(Me.rbFuhrparkVerwalten)
        resources.ApplyResources(Me.rpFuhrpark, "rpFuhrpark")
        '
        'rbFuhrparkVerwalten
        '
        Me.rbFuhrparkVerwalten.Image = Global.FIMAN.My.Resources.Resources.btnLKW
        Me.rbFuhrparkVerwalten.SmallImage = Global.FIMAN.My.Resources.Resources._16car5
        resources.ApplyResources(Me.rbFuhrparkVerwalten, "rbFuhrparkVerwalten")
        Me.rbFuhrparkVerwalten.ToolTipTitle = "Fuhrpark verwalten"
        '
        'rpLagerVerwalten
        '
        Me.rpLagerVerwalten.ButtonMoreVisible = False
        Me.rpLagerVerwalten.Image = Global.FIMAN.My.Resources.Resources.btnLager
        Me.rpLagerVerwalten.Items.Add(Me.rbLagerVerwalten)
        resources.ApplyResources(Me.rpLagerVerwalten, "rpLagerVerwalten")
        '
        'rbLagerVerwalten
        '
        Me.rbLagerVerwalten.Image = Global.FIMAN.My.Resources.Resources.btnLager
        Me.rbLagerVerwalten.SmallImage = Global.FIMAN.My.Resources.Resources._16Vergleich
        resources.ApplyResources(Me.rbLagerVerwalten, "rbLagerVerwalten")
        Me.rbLagerVerwalten.ToolTipTitle = "Lager verwalten"
        '
        'rtExtras
        '
        Me.rtExtras.Panels.Add(Me.rpExtrasBWL)
        Me.rtExtras.Panels.Add(Me.rpExtrasOnline)
        Me.rtExtras.Panels.Add(Me.rpExtrasDatenbanken)
        Me.rtExtras.Panels.Add(Me.rpExtrasRente)
        Me.rtExtras.Panels.Add(Me.rpExtrasSonstiges)
        Me.rtExtras.Panels.Add(Me.rpExtrasEinstellungen)
        resources.ApplyResources(Me.rtExtras, "rtExtras")
        '
        'rpExtrasBWL
        '
        Me.rpExtrasBWL.ButtonMoreVisible = False
        Me.rpExtrasBWL.Image = Global.FIMAN.My.Resources.Resources.btnWirtschaftsdatenbank
        Me.rpExtrasBWL.Items.Add(Me.rbWirtschaftsdatenbank)
        resources.ApplyResources(Me.rpExtrasBWL, "rpExtrasBWL")
        '
        'rbWirtschaftsdatenbank
        '
        Me.rbWirtschaftsdatenbank.Image = Global.FIMAN.My.Resources.Resources.i_Wirtschaft48
        Me.rbWirtschaftsdatenbank.SmallImage = Global.FIMAN.My.Resources.Resources.i_datenb1
        resources.ApplyResources(Me.rbWirtschaftsdatenbank, "rbWirtschaftsdatenbank")
        Me.rbWirtschaftsdatenbank.ToolTipTitle = "Wirtschaftsdatenbank"
        '
        'rpExtrasOnline
        '
        Me.rpExtrasOnline.ButtonMoreVisible = False
        Me.rpExtrasOnline.Image = Global.FIMAN.My.Resources.Resources.btnInternet
        Me.rpExtrasOnline.Items.Add(Me.rbInternet)
        Me.rpExtrasOnline.Items.Add(Me.rbProgrammUpdates)
        resources.ApplyResources(Me.rpExtrasOnline, "rpExtrasOnline")
        '
        'rbInternet
        '
        Me.rbInternet.Image = Global.FIMAN.My.Resources.Resources.i_Internet48
        Me.rbInternet.SmallImage = Global.FIMAN.My.Resources.Resources.i_Internet32
        resources.ApplyResources(Me.rbInternet, "rbInternet")
        Me.rbInternet.ToolTipTitle = "Internet"
        '
        'rbProgrammUpdates
        '
        Me.rbProgrammUpdates.Image = Global.FIMAN.My.Resources.Resources.i_Update48
        Me.rbProgrammUpdates.SmallImage = Global.FIMAN.My.Resources.Resources.i_Update32
        resources.ApplyResources(Me.rbProgrammUpdates, "rbProgrammUpdates")
        Me.rbProgrammUpdates.ToolTipTitle = "Programm-Updates"
        '
        'rpExtrasDatenbanken
        '
        Me.rpExtrasDatenbanken.ButtonMoreVisible = False
        Me.rpExtrasDatenbanken.Image = Global.FIMAN.My.Resources.Resources.btnDatenbank
        Me.rpExtrasDatenbanken.Items.Add(Me.rbStammdaten)
        Me.rpExtrasDatenbanken.Items.Add(Me.rbWiki)
        Me.rpExtrasDatenbanken.Items.Add(Me.RibbonSeparator6)
        Me.rpExtrasDatenbanken.Items.Add(Me.rbAdressen)
        Me.rpExtrasDatenbanken.Items.Add(Me.rbTermine)
        resources.ApplyResources(Me.rpExtrasDatenbanken, "rpExtrasDatenbanken")
        '
        'rbStammdaten
        '
        Me.rbStammdaten.Image = Global.FIMAN.My.Resources.Resources.btnStammdaten
        Me.rbStammdaten.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbStammdaten.SmallImage = Global.FIMAN.My.Resources.Resources._16person
        resources.ApplyResources(Me.rbStammdaten, "rbStammdaten")
        Me.rbStammdaten.ToolTipTitle = "Stammdaten"
        '
        'rbWiki
        '
        Me.rbWiki.Image = Global.FIMAN.My.Resources.Resources.wikipedia_icon48
        Me.rbWiki.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbWiki.SmallImage = Global.FIMAN.My.Resources.Resources.wikipedia_icon32
        resources.ApplyResources(Me.rbWiki, "rbWiki")
        Me.rbWiki.ToolTipTitle = "Wiki"
        '
        'rbAdressen
        '
        Me.rbAdressen.Image = Global.FIMAN.My.Resources.Resources.btnVisitenkarte48
        Me.rbAdressen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbAdressen.SmallImage = Global.FIMAN.My.Resources.Resources.btnVisitenkarte32
        resources.ApplyResources(Me.rbAdressen, "rbAdressen")
        Me.rbAdressen.ToolTipTitle = "Adressen"
        '
        'rbTermine
        '
        Me.rbTermine.Image = Global.FIMAN.My.Resources.Resources.btnKalender48
        Me.rbTermine.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbTermine.SmallImage = Global.FIMAN.My.Resources.Resources.btnKalender32
        resources.ApplyResources(Me.rbTermine, "rbTermine")
        Me.rbTermine.ToolTipTitle = "Termine"
        '
        'rpExtrasRente
        '
        Me.rpExtrasRente.ButtonMoreVisible = False
        Me.rpExtrasRente.Image = Global.FIMAN.My.Resources.Resources.btnEinkommenssteuer321
        Me.rpExtrasRente.Items.Add(Me.rbRente)
        Me.rpExtrasRente.Items.Add(Me.RbRentensimulator)
        Me.rpExtrasRente.Items.Add(Me.rbSteuerZinsen)
        Me.rpExtrasRente.Items.Add(Me.RibbonSeparator7)
        Me.rpExtrasRente.Items.Add(Me.rbEinkommenssteuer)
        Me.rpExtrasRente.Items.Add(Me.rbSkontoVergleich)
        Me.rpExtrasRente.Items.Add(Me.rbKontokorrent)
        Me.rpExtrasRente.Items.Add(Me.RibbonSeparator11)
        Me.rpExtrasRente.Items.Add(Me.rbDarlehensentwicklung)
        resources.ApplyResources(Me.rpExtrasRente, "rpExtrasRente")
        '
        'rbRente
        '
        Me.rbRente.Image = CType(resources.GetObject("rbRente.Image"), System.Drawing.Image)
        Me.rbRente.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbRente.SmallImage = Global.FIMAN.My.Resources.Resources._16person3
        resources.ApplyResources(Me.rbRente, "rbRente")
        Me.rbRente.ToolTipTitle = "Rente"
        '
        'RbRentensimulator
        '
        Me.RbRentensimulator.Image = CType(resources.GetObject("RbRentensimulator.Image"), System.Drawing.Image)
        Me.RbRentensimulator.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RbRentensimulator.SmallImage = Global.FIMAN.My.Resources.Resources._16Person2
        resources.ApplyResources(Me.RbRentensimulator, "RbRentensimulator")
        Me.RbRentensimulator.ToolTipTitle = "Rentensimulator"
        '
        'rbSteuerZinsen
        '
        Me.rbSteuerZinsen.Image = Global.FIMAN.My.Resources.Resources.btnSteuern48
        Me.rbSteuerZinsen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbSteuerZinsen.SmallImage = Global.FIMAN.My.Resources.Resources.btnSteuern32
        resources.ApplyResources(Me.rbSteuerZinsen, "rbSteuerZinsen")
        Me.rbSteuerZinsen.ToolTipTitle = "Steuer-/Zinsen"
        '
        'rbEinkommenssteuer
        '
        Me.rbEinkommenssteuer.Image = Global.FIMAN.My.Resources.Resources.btnEinkommenssteuer48
        Me.rbEinkommenssteuer.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbEinkommenssteuer.SmallImage = Global.FIMAN.My.Resources.Resources.btnEinkommenssteuer321
        resources.ApplyResources(Me.rbEinkommenssteuer, "rbEinkommenssteuer")
        Me.rbEinkommenssteuer.ToolTipTitle = "Einkommenssteuer"
        '
        'rbSkontoVergleich
        '
        Me.rbSkontoVergleich.Image = CType(resources.GetObject("rbSkontoVergleich.Image"), System.Drawing.Image)
        Me.rbSkontoVergleich.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbSkontoVergleich.SmallImage = Global.FIMAN.My.Resources.Resources._16listicon
        resources.ApplyResources(Me.rbSkontoVergleich, "rbSkontoVergleich")
        Me.rbSkontoVergleich.ToolTipTitle = "Skonto-Vergleich"
        '
        'rbKontokorrent
        '
        Me.rbKontokorrent.Image = CType(resources.GetObject("rbKontokorrent.Image"), System.Drawing.Image)
        Me.rbKontokorrent.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbKontokorrent.SmallImage = Global.FIMAN.My.Resources.Resources._16maxwin
        resources.ApplyResources(Me.rbKontokorrent, "rbKontokorrent")
        Me.rbKontokorrent.ToolTipTitle = "Kontokorrent"
        '
        'rbDarlehensentwicklung
        '
        Me.rbDarlehensentwicklung.Image = CType(resources.GetObject("rbDarlehensentwicklung.Image"), System.Drawing.Image)
        Me.rbDarlehensentwicklung.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbDarlehensentwicklung.SmallImage = Global.FIMAN.My.Resources.Resources._16charts1
        resources.ApplyResources(Me.rbDarlehensentwicklung, "rbDarlehensentwicklung")
        Me.rbDarlehensentwicklung.ToolTipTitle = "Darlehensentwicklung"
        '
        'rpExtrasSonstiges
        '
        Me.rpExtrasSonstiges.ButtonMoreVisible = False
        Me.rpExtrasSonstiges.Image = Global.FIMAN.My.Resources.Resources.btnNummerierung48
        Me.rpExtrasSonstiges.Items.Add(Me.rbScriptEditor)
        Me.rpExtrasSonstiges.Items.Add(Me.rbZugriffscode)
        Me.rpExtrasSonstiges.Items.Add(Me.RibbonSeparator10)
        Me.rpExtrasSonstiges.Items.Add(Me.rbTaschenrechner)
        Me.rpExtrasSonstiges.Items.Add(Me.rbNummernkreise)
        Me.rpExtrasSonstiges.Items.Add(Me.RibbonSeparator12)
        Me.rpExtrasSonstiges.Items.Add(Me.rbKI)
        resources.ApplyResources(Me.rpExtrasSonstiges, "rpExtrasSonstiges")
        '
        'rbScriptEditor
        '
        Me.rbScriptEditor.Image = Global.FIMAN.My.Resources.Resources.btnScriptEditor64
        Me.rbScriptEditor.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbScriptEditor.SmallImage = Global.FIMAN.My.Resources.Resources.btnScriptEditor32
        resources.ApplyResources(Me.rbScriptEditor, "rbScriptEditor")
        Me.rbScriptEditor.ToolTipTitle = "ScriptEditor"
        '
        'rbZugriffscode
        '
        Me.rbZugriffscode.Image = Global.FIMAN.My.Resources.Resources.btnSecurity48
        Me.rbZugriffscode.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbZugriffscode.SmallImage = Global.FIMAN.My.Resources.Resources.btnSecurity32
        resources.ApplyResources(Me.rbZugriffscode, "rbZugriffscode")
        Me.rbZugriffscode.ToolTipTitle = "Zugriffscode ändern"
        '
        'rbTaschenrechner
        '
        Me.rbTaschenrechner.Image = Global.FIMAN.My.Resources.Resources.btnTaschenrechner48
        Me.rbTaschenrechner.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbTaschenrechner.SmallImage = Global.FIMAN.My.Resources.Resources.btnTaschenrechner32
        resources.ApplyResources(Me.rbTaschenrechner, "rbTaschenrechner")
        Me.rbTaschenrechner.ToolTipTitle = "Taschenrechner"
        '
        'rbNummernkreise
        '
        Me.rbNummernkreise.Image = Global.FIMAN.My.Resources.Resources.btnNummerierung48
        Me.rbNummernkreise.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbNummernkreise.SmallImage = Global.FIMAN.My.Resources.Resources.btnEinkommenssteuer32
        resources.ApplyResources(Me.rbNummernkreise, "rbNummernkreise")
        Me.rbNummernkreise.ToolTipTitle = "Nummernkreise"
        '
        'rbKI
        '
        Me.rbKI.Image = Global.FIMAN.My.Resources.Resources.btnKI361
        Me.rbKI.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbKI.SmallImage = Global.FIMAN.My.Resources.Resources.btnKI36
        resources.ApplyResources(Me.rbKI, "rbKI")
        Me.rbKI.ToolTipTitle = "KI"
        '
        'rpExtrasEinstellungen
        '
        Me.rpExtrasEinstellungen.Image = Global.FIMAN.My.Resources.Resources.btnEinstellungen32
        Me.rpExtrasEinstellungen.Items.Add(Me.rbProgrammeinstellungen)
        resources.ApplyResources(Me.rpExtrasEinstellungen, "rpExtrasEinstellungen")
        '
        'rbProgrammeinstellungen
        '
        Me.rbProgrammeinstellungen.Image = Global.FIMAN.My.Resources.Resources.btnEinstellungen481
        Me.rbProgrammeinstellungen.SmallImage = Global.FIMAN.My.Resources.Resources.btnEinstellungen32
        resources.ApplyResources(Me.rbProgrammeinstellungen, "rbProgrammeinstellungen")
        Me.rbProgrammeinstellungen.ToolTipTitle = "Einstellungen"
        '
        'rtHilfe
        '
        Me.rtHilfe.Panels.Add(Me.rpProgramm)
        Me.rtHilfe.Panels.Add(Me.rpHilfeHilfe)
        resources.ApplyResources(Me.rtHilfe, "rtHilfe")
        '
        'rpProgramm
        '
        Me.rpProgramm.ButtonMoreVisible = False
        Me.rpProgramm.Image = Global.FIMAN.My.Resources.Resources.LogoMetro2012
        Me.rpProgramm.Items.Add(Me.rbLizenz)
        Me.rpProgramm.Items.Add(Me.rbFIMANbestellen)
        Me.rpProgramm.Items.Add(Me.RibbonSeparator8)
        Me.rpProgramm.Items.Add(Me.rbInfo)
        Me.rpProgramm.Items.Add(Me.rbReport)
        Me.rpProgramm.Items.Add(Me.rbRefreshAllgemein)
        resources.ApplyResources(Me.rpProgramm, "rpProgramm")
        '
        'rbLizenz
        '
        Me.rbLizenz.Image = CType(resources.GetObject("rbLizenz.Image"), System.Drawing.Image)
        Me.rbLizenz.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbLizenz.SmallImage = Global.FIMAN.My.Resources.Resources._16web_link
        resources.ApplyResources(Me.rbLizenz, "rbLizenz")
        Me.rbLizenz.ToolTipTitle = "Lizenz eingeben"
        '
        'rbFIMANbestellen
        '
        Me.rbFIMANbestellen.Image = CType(resources.GetObject("rbFIMANbestellen.Image"), System.Drawing.Image)
        Me.rbFIMANbestellen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbFIMANbestellen.SmallImage = Global.FIMAN.My.Resources.Resources._16pen
        resources.ApplyResources(Me.rbFIMANbestellen, "rbFIMANbestellen")
        Me.rbFIMANbestellen.ToolTipTitle = "FIMAN bestellen"
        '
        'rbInfo
        '
        Me.rbInfo.Image = CType(resources.GetObject("rbInfo.Image"), System.Drawing.Image)
        Me.rbInfo.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbInfo.SmallImage = Global.FIMAN.My.Resources.Resources._16info
        resources.ApplyResources(Me.rbInfo, "rbInfo")
        Me.rbInfo.ToolTipTitle = "Info"
        '
        'rbReport
        '
        Me.rbReport.Image = CType(resources.GetObject("rbReport.Image"), System.Drawing.Image)
        Me.rbReport.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbReport.SmallImage = Global.FIMAN.My.Resources.Resources._16fave1
        resources.ApplyResources(Me.rbReport, "rbReport")
        Me.rbReport.ToolTipTitle = "Report"
        '
        'rbRefreshAllgemein
        '
        Me.rbRefreshAllgemein.Image = CType(resources.GetObject("rbRefreshAllgemein.Image"), System.Drawing.Image)
        Me.rbRefreshAllgemein.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbRefreshAllgemein.SmallImage = Global.FIMAN.My.Resources.Resources._16refresh
        resources.ApplyResources(Me.rbRefreshAllgemein, "rbRefreshAllgemein")
        Me.rbRefreshAllgemein.ToolTipTitle = "aktualisieren"
        '
        'rpHilfeHilfe
        '
        Me.rpHilfeHilfe.ButtonMoreVisible = False
        Me.rpHilfeHilfe.Image = Global.FIMAN.My.Resources.Resources.btnHilfe32
        Me.rpHilfeHilfe.Items.Add(Me.rbInhaltsverzeichnis)
        Me.rpHilfeHilfe.Items.Add(Me.rbWieBeginneIch)
        Me.rpHilfeHilfe.Items.Add(Me.rbTippDesTages)
        Me.rpHilfeHilfe.Items.Add(Me.RibbonSeparator9)
        Me.rpHilfeHilfe.Items.Add(Me.rbSupport)
        Me.rpHilfeHilfe.Items.Add(Me.rbLogging)
        Me.rpHilfeHilfe.Items.Add(Me.rbDatenbank)
        resources.ApplyResources(Me.rpHilfeHilfe, "rpHilfeHilfe")
        '
        'rbInhaltsverzeichnis
        '
        Me.rbInhaltsverzeichnis.Image = CType(resources.GetObject("rbInhaltsverzeichnis.Image"), System.Drawing.Image)
        Me.rbInhaltsverzeichnis.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbInhaltsverzeichnis.SmallImage = Global.FIMAN.My.Resources.Resources._16hilfe
        resources.ApplyResources(Me.rbInhaltsverzeichnis, "rbInhaltsverzeichnis")
        Me.rbInhaltsverzeichnis.ToolTipTitle = "Inhaltsverzeichnis"
        '
        'rbWieBeginneIch
        '
        Me.rbWieBeginneIch.Image = CType(resources.GetObject("rbWieBeginneIch.Image"), System.Drawing.Image)
        Me.rbWieBeginneIch.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbWieBeginneIch.SmallImage = Global.FIMAN.My.Resources.Resources._16help
        resources.ApplyResources(Me.rbWieBeginneIch, "rbWieBeginneIch")
        Me.rbWieBeginneIch.ToolTipTitle = "Wie beginne ich ?"
        '
        'rbTippDesTages
        '
        Me.rbTippDesTages.Image = CType(resources.GetObject("rbTippDesTages.Image"), System.Drawing.Image)
        Me.rbTippDesTages.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbTippDesTages.SmallImage = Global.FIMAN.My.Resources.Resources._16nadeln
        resources.ApplyResources(Me.rbTippDesTages, "rbTippDesTages")
        Me.rbTippDesTages.ToolTipTitle = "Tipp des Tages"
        '
        'rbSupport
        '
        Me.rbSupport.Image = CType(resources.GetObject("rbSupport.Image"), System.Drawing.Image)
        Me.rbSupport.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbSupport.SmallImage = Global.FIMAN.My.Resources.Resources._16Administrator
        resources.ApplyResources(Me.rbSupport, "rbSupport")
        Me.rbSupport.ToolTipTitle = "Support anfordern"
        '
        'rbLogging
        '
        Me.rbLogging.Image = CType(resources.GetObject("rbLogging.Image"), System.Drawing.Image)
        Me.rbLogging.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbLogging.SmallImage = Global.FIMAN.My.Resources.Resources._16DATA1
        resources.ApplyResources(Me.rbLogging, "rbLogging")
        Me.rbLogging.ToolTipTitle = "Logging"
        '
        'rbDatenbank
        '
        Me.rbDatenbank.Image = CType(resources.GetObject("rbDatenbank.Image"), System.Drawing.Image)
        Me.rbDatenbank.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.rbDatenbank.SmallImage = Global.FIMAN.My.Resources.Resources._16dbgrid
        resources.ApplyResources(Me.rbDatenbank, "rbDatenbank")
        Me.rbDatenbank.ToolTipTitle = "Datenbank-Tool"
        '
        'RibbonOrbMenuItem1
        '
        Me.RibbonOrbMenuItem1.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem1.Image = CType(resources.GetObject("RibbonOrbMenuItem1.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuItem1.SmallImage = CType(resources.GetObject("RibbonOrbMenuItem1.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonOrbMenuItem1, "RibbonOrbMenuItem1")
        '
        'panUnsichtbar
        '
        Me.panUnsichtbar.Controls.Add(Me.LvProtokoll)
        Me.panUnsichtbar.Controls.Add(Me.BtnAbbrechen)
        Me.panUnsichtbar.Controls.Add(Me.LvImportListe)
        Me.panUnsichtbar.Controls.Add(Me.WebBrowser1)
        Me.panUnsichtbar.Controls.Add(Me.lbProtokoll)
        Me.panUnsichtbar.Controls.Add(Me.panVerlaufsanzeige)
        resources.ApplyResources(Me.panUnsichtbar, "panUnsichtbar")
        Me.panUnsichtbar.Name = "panUnsichtbar"
        '
        'LvImportListe
        '
        resources.ApplyResources(Me.LvImportListe, "LvImportListe")
        Me.LvImportListe.BackColor = System.Drawing.Color.Black
        Me.LvImportListe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvImportListe.HideSelection = False
        Me.LvImportListe.Name = "LvImportListe"
        Me.LvImportListe.UseCompatibleStateImageBehavior = False
        Me.LvImportListe.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'qlblStatusBarInfos
        '
        Me.qlblStatusBarInfos.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarInfos.Name = "qlblStatusBarInfos"
        resources.ApplyResources(Me.qlblStatusBarInfos, "qlblStatusBarInfos")
        '
        'qlblStatusBarHBCI
        '
        Me.qlblStatusBarHBCI.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarHBCI.Name = "qlblStatusBarHBCI"
        resources.ApplyResources(Me.qlblStatusBarHBCI, "qlblStatusBarHBCI")
        '
        'qicoStatusBarNetzwerk2
        '
        Me.qicoStatusBarNetzwerk2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qicoStatusBarNetzwerk2.Name = "qicoStatusBarNetzwerk2"
        resources.ApplyResources(Me.qicoStatusBarNetzwerk2, "qicoStatusBarNetzwerk2")
        '
        'qicoStatusBarNetzwerk1
        '
        Me.qicoStatusBarNetzwerk1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qicoStatusBarNetzwerk1.Name = "qicoStatusBarNetzwerk1"
        resources.ApplyResources(Me.qicoStatusBarNetzwerk1, "qicoStatusBarNetzwerk1")
        '
        'qlblStatusBarStatus
        '
        Me.qlblStatusBarStatus.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarStatus.Name = "qlblStatusBarStatus"
        resources.ApplyResources(Me.qlblStatusBarStatus, "qlblStatusBarStatus")
        '
        'qicoStatusBarSprache
        '
        Me.qicoStatusBarSprache.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qicoStatusBarSprache.Name = "qicoStatusBarSprache"
        resources.ApplyResources(Me.qicoStatusBarSprache, "qicoStatusBarSprache")
        '
        'qlblStatusBarWaehrung
        '
        Me.qlblStatusBarWaehrung.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarWaehrung.Name = "qlblStatusBarWaehrung"
        resources.ApplyResources(Me.qlblStatusBarWaehrung, "qlblStatusBarWaehrung")
        '
        'qlblStatusBarJahr
        '
        Me.qlblStatusBarJahr.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarJahr.Name = "qlblStatusBarJahr"
        resources.ApplyResources(Me.qlblStatusBarJahr, "qlblStatusBarJahr")
        '
        'qlblStatusBarMandant
        '
        Me.qlblStatusBarMandant.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarMandant.Name = "qlblStatusBarMandant"
        resources.ApplyResources(Me.qlblStatusBarMandant, "qlblStatusBarMandant")
        '
        'qlblStatusBarZeit
        '
        Me.qlblStatusBarZeit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarZeit.Name = "qlblStatusBarZeit"
        resources.ApplyResources(Me.qlblStatusBarZeit, "qlblStatusBarZeit")
        '
        'qlblStatusBarDatum
        '
        Me.qlblStatusBarDatum.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarDatum.Name = "qlblStatusBarDatum"
        resources.ApplyResources(Me.qlblStatusBarDatum, "qlblStatusBarDatum")
        '
        'qlblStatusBarStatusBereit
        '
        Me.qlblStatusBarStatusBereit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 2)
        Me.qlblStatusBarStatusBereit.Name = "qlblStatusBarStatusBereit"
        resources.ApplyResources(Me.qlblStatusBarStatusBereit, "qlblStatusBarStatusBereit")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssStatus, Me.tssProgressBar, Me.tssHost, Me.tssStatusWarten, Me.tssMandant, Me.tssJahr, Me.tssWaehrung, Me.tssSprache, Me.tssTextbox, Me.tssMicro, Me.tssInfo})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.SizingGrip = False
        '
        'tssStatus
        '
        Me.tssStatus.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.tssStatus.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tssStatus.Name = "tssStatus"
        resources.ApplyResources(Me.tssStatus, "tssStatus")
        '
        'tssProgressBar
        '
        Me.tssProgressBar.Name = "tssProgressBar"
        resources.ApplyResources(Me.tssProgressBar, "tssProgressBar")
        '
        'tssHost
        '
        Me.tssHost.Name = "tssHost"
        resources.ApplyResources(Me.tssHost, "tssHost")
        '
        'tssStatusWarten
        '
        Me.tssStatusWarten.Image = Global.FIMAN.My.Resources.Resources.Loader_Warten
        Me.tssStatusWarten.Name = "tssStatusWarten"
        resources.ApplyResources(Me.tssStatusWarten, "tssStatusWarten")
        '
        'tssMandant
        '
        resources.ApplyResources(Me.tssMandant, "tssMandant")
        Me.tssMandant.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tssMandant.Name = "tssMandant"
        '
        'tssJahr
        '
        Me.tssJahr.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tssJahr.Name = "tssJahr"
        resources.ApplyResources(Me.tssJahr, "tssJahr")
        '
        'tssWaehrung
        '
        Me.tssWaehrung.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tssWaehrung.Name = "tssWaehrung"
        resources.ApplyResources(Me.tssWaehrung, "tssWaehrung")
        '
        'tssSprache
        '
        Me.tssSprache.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tssSprache.Image = Global.FIMAN.My.Resources.Resources.i_Deutschland
        Me.tssSprache.Name = "tssSprache"
        resources.ApplyResources(Me.tssSprache, "tssSprache")
        '
        'tssTextbox
        '
        resources.ApplyResources(Me.tssTextbox, "tssTextbox")
        Me.tssTextbox.AutoToolTip = True
        Me.tssTextbox.Name = "tssTextbox"
        '
        'tssMicro
        '
        Me.tssMicro.AutoToolTip = True
        Me.tssMicro.DoubleClickEnabled = True
        Me.tssMicro.Image = Global.FIMAN.My.Resources.Resources.micro_off
        Me.tssMicro.Name = "tssMicro"
        resources.ApplyResources(Me.tssMicro, "tssMicro")
        '
        'tssInfo
        '
        Me.tssInfo.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tssInfo.Name = "tssInfo"
        resources.ApplyResources(Me.tssInfo, "tssInfo")
        Me.tssInfo.Spring = True
        '
        'NotifyIcon1
        '
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'TimerHost
        '
        Me.TimerHost.Enabled = True
        Me.TimerHost.Interval = 2000
        '
        'panEntwicklungsumgebung
        '
        Me.panEntwicklungsumgebung.BackColor = System.Drawing.Color.Yellow
        Me.panEntwicklungsumgebung.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.panEntwicklungsumgebung, "panEntwicklungsumgebung")
        Me.panEntwicklungsumgebung.Name = "panEntwicklungsumgebung"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Hauptmenue_MDIForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.panEntwicklungsumgebung)
        Me.Controls.Add(Me.panUnsichtbar)
        Me.Controls.Add(Me.panLeiste)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ribbon1)
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.IsMdiContainer = True
        Me.Name = "Hauptmenue_MDIForm"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.panLeiste.ResumeLayout(False)
        Me.panUnsichtbar.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.panEntwicklungsumgebung.ResumeLayout(False)
        Me.panEntwicklungsumgebung.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
