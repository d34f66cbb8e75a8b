Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CalendarLibrary
Imports System.ComponentModel
Imports FIMANFassade
Imports Microsoft.Web.WebView2.WinForms
Imports FIMANKonstante.Systemkonstanten


Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

#Region "Deklaration"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Kurseverwaltung))
        Me.HelpProvider1.SetShowHelp(Me.WbWikipedia, CType(resources.GetObject("WbWikipedia.ShowHelp"), Boolean))
        resources.ApplyResources(Me.BtnInternetConsorsbank, "BtnInternetConsorsbank")
        Me.BtnInternetConsorsbank.BackColor = System.Drawing.Color.Transparent
        Me.BtnInternetConsorsbank.Image = My.Resources.Resources._16web_link
        Me.BtnInternetConsorsbank.Name = "BtnInternetConsorsbank"
        Me.HelpProvider1.SetShowHelp(Me.BtnInternetConsorsbank, CType(resources.GetObject("BtnInternetConsorsbank.ShowHelp"), Boolean))
        Me.BtnInternetConsorsbank.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.Name = "Label83"
        Me.HelpProvider1.SetShowHelp(Me.Label83, CType(resources.GetObject("Label83.ShowHelp"), Boolean))
        resources.ApplyResources(Me.TcKursverwaltung, "TcKursverwaltung")
        Me.TcKursverwaltung.Controls.Add(Me.TpStammdaten)
        Me.TcKursverwaltung.Controls.Add(Me.TpHistorischeKurse)
        Me.TcKursverwaltung.Controls.Add(Me.TpNachrichten)
        Me.TcKursverwaltung.Controls.Add(Me.TpNotizen)
        Me.TcKursverwaltung.Controls.Add(Me.TpKGV)
        Me.TcKursverwaltung.Controls.Add(Me.TpBoerseHeute)
        Me.TcKursverwaltung.Controls.Add(Me.TpBeteiligungen)
        Me.TcKursverwaltung.Controls.Add(Me.TpLinks)
        Me.TcKursverwaltung.Controls.Add(Me.TpVotum)
        Me.TcKursverwaltung.Controls.Add(Me.TpEntwicklung)
        Me.TcKursverwaltung.Controls.Add(Me.TpDividende)
        Me.TcKursverwaltung.Controls.Add(Me.TpVerknuepfungen)
        Me.TcKursverwaltung.Name = "TcKursverwaltung"
        Me.TcKursverwaltung.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TcKursverwaltung, CType(resources.GetObject("TcKursverwaltung.ShowHelp"), Boolean))
        Me.TpNotizen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpNotizen.Controls.Add(Me.BtnSchriftNotizen)
        Me.TpNotizen.Controls.Add(Me.Label55)
        Me.TpNotizen.Controls.Add(Me.Label79)
        Me.TpNotizen.Controls.Add(Me.LbNotizen)
        Me.TpNotizen.Controls.Add(Me.Label54)
        Me.TpNotizen.Controls.Add(Me.Label57)
        Me.TpNotizen.Controls.Add(Me.Label56)
        Me.TpNotizen.Controls.Add(Me.RtbNotizenBemerkungen)
        Me.TpNotizen.Controls.Add(Me.DtpDatumNotizen)
        Me.TpNotizen.Controls.Add(Me.Text8)
        resources.ApplyResources(Me.TpNotizen, "TpNotizen")
        Me.TpNotizen.Name = "TpNotizen"
        Me.HelpProvider1.SetShowHelp(Me.TpNotizen, CType(resources.GetObject("TpNotizen.ShowHelp"), Boolean))
        resources.ApplyResources(Me.BtnSchriftNotizen, "BtnSchriftNotizen")
        Me.BtnSchriftNotizen.BackColor = System.Drawing.Color.Transparent
        Me.BtnSchriftNotizen.Name = "BtnSchriftNotizen"
        Me.HelpProvider1.SetShowHelp(Me.BtnSchriftNotizen, CType(resources.GetObject("BtnSchriftNotizen.ShowHelp"), Boolean))
        Me.BtnSchriftNotizen.UseVisualStyleBackColor = False
        Me.TpKGV.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpKGV.Controls.Add(Me.LvKGV)
        Me.TpKGV.Controls.Add(Me.Label36)
        Me.TpKGV.Controls.Add(Me.cboWaehrungKGV)
        Me.TpKGV.Controls.Add(Me.txtKGVMarktkapital)
        Me.TpKGV.Controls.Add(Me.Label74)
        Me.TpKGV.Controls.Add(Me.txtKGVUmsatz)
        Me.TpKGV.Controls.Add(Me.Label73)
        Me.TpKGV.Controls.Add(Me.txtKGVInfos)
        Me.TpKGV.Controls.Add(Me.Label72)
        Me.TpKGV.Controls.Add(Me.txtKGVUmsatzwachstum)
        Me.TpKGV.Controls.Add(Me.Label71)
        Me.TpKGV.Controls.Add(Me.txtKGVDividendeJahr)
        Me.TpKGV.Controls.Add(Me.Label70)
        Me.TpKGV.Controls.Add(Me.txtKGVZeitraum)
        Me.TpKGV.Controls.Add(Me.Label58)
        Me.TpKGV.Controls.Add(Me.Label59)
        Me.TpKGV.Controls.Add(Me.txtKGVDatum)
        Me.TpKGV.Controls.Add(Me.txtKGVGewinnWachstum)
        Me.TpKGV.Controls.Add(Me.Label63)
        Me.TpKGV.Controls.Add(Me.Label60)
        Me.TpKGV.Controls.Add(Me.txtKGV_KGV)
        Me.TpKGV.Controls.Add(Me.txtKGVDividendenRendite)
        Me.TpKGV.Controls.Add(Me.Label62)
        Me.TpKGV.Controls.Add(Me.Label61)
        Me.TpKGV.Controls.Add(Me.txtKGV_KCV)
        resources.ApplyResources(Me.TpKGV, "TpKGV")
        Me.TpKGV.Name = "TpKGV"
        Me.HelpProvider1.SetShowHelp(Me.TpKGV, CType(resources.GetObject("TpKGV.ShowHelp"), Boolean))
        resources.ApplyResources(Me.LvKGV, "LvKGV")
        Me.LvKGV.BackColor = System.Drawing.Color.Black
        Me.LvKGV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33})
        Me.LvKGV.ForeColor = System.Drawing.Color.White
        Me.LvKGV.HideSelection = False
        Me.LvKGV.Name = "LvKGV"
        Me.LvKGV.UseCompatibleStateImageBehavior = False
        Me.LvKGV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader23
        '
        resources.ApplyResources(Me.ColumnHeader23, "ColumnHeader23")
        '
        'ColumnHeader24
        '
        resources.ApplyResources(Me.ColumnHeader24, "ColumnHeader24")
        '
        'ColumnHeader25
        '
        resources.ApplyResources(Me.ColumnHeader25, "ColumnHeader25")
        '
        'ColumnHeader26
        '
        resources.ApplyResources(Me.ColumnHeader26, "ColumnHeader26")
        '
        'ColumnHeader27
        '
        resources.ApplyResources(Me.ColumnHeader27, "ColumnHeader27")
        '
        'ColumnHeader28
        '
        resources.ApplyResources(Me.ColumnHeader28, "ColumnHeader28")
        '
        'ColumnHeader29
        '
        resources.ApplyResources(Me.ColumnHeader29, "ColumnHeader29")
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
        'ColumnHeader33
        '
        resources.ApplyResources(Me.ColumnHeader33, "ColumnHeader33")
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'cboWaehrungKGV
        '
        Me.cboWaehrungKGV.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrungKGV, "cboWaehrungKGV")
        Me.cboWaehrungKGV.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrungKGV.FormattingEnabled = True
        Me.cboWaehrungKGV.Name = "cboWaehrungKGV"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrungKGV, CType(resources.GetObject("cboWaehrungKGV.ShowHelp"), Boolean))
        '
        'txtKGVMarktkapital
        '
        Me.txtKGVMarktkapital.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVMarktkapital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVMarktkapital.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVMarktkapital, "txtKGVMarktkapital")
        Me.txtKGVMarktkapital.Name = "txtKGVMarktkapital"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVMarktkapital, CType(resources.GetObject("txtKGVMarktkapital.ShowHelp"), Boolean))
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        Me.HelpProvider1.SetShowHelp(Me.Label74, CType(resources.GetObject("Label74.ShowHelp"), Boolean))
        '
        'txtKGVUmsatz
        '
        Me.txtKGVUmsatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVUmsatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVUmsatz.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVUmsatz, "txtKGVUmsatz")
        Me.txtKGVUmsatz.Name = "txtKGVUmsatz"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVUmsatz, CType(resources.GetObject("txtKGVUmsatz.ShowHelp"), Boolean))
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        Me.HelpProvider1.SetShowHelp(Me.Label73, CType(resources.GetObject("Label73.ShowHelp"), Boolean))
        '
        'txtKGVInfos
        '
        Me.txtKGVInfos.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVInfos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVInfos.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVInfos, "txtKGVInfos")
        Me.txtKGVInfos.Name = "txtKGVInfos"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVInfos, CType(resources.GetObject("txtKGVInfos.ShowHelp"), Boolean))
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"), Boolean))
        '
        'txtKGVUmsatzwachstum
        '
        Me.txtKGVUmsatzwachstum.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVUmsatzwachstum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVUmsatzwachstum.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVUmsatzwachstum, "txtKGVUmsatzwachstum")
        Me.txtKGVUmsatzwachstum.Name = "txtKGVUmsatzwachstum"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVUmsatzwachstum, CType(resources.GetObject("txtKGVUmsatzwachstum.ShowHelp"), Boolean))
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        Me.HelpProvider1.SetShowHelp(Me.Label71, CType(resources.GetObject("Label71.ShowHelp"), Boolean))
        '
        'txtKGVDividendeJahr
        '
        Me.txtKGVDividendeJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKGVDividendeJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKGVDividendeJahr.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.txtKGVDividendeJahr, "txtKGVDividendeJahr")
        Me.txtKGVDividendeJahr.Name = "txtKGVDividendeJahr"
        Me.HelpProvider1.SetShowHelp(Me.txtKGVDividendeJahr, CType(resources.GetObject("txtKGVDividendeJahr.ShowHelp"), Boolean))
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"), Boolean))
        '
        'TpBoerseHeute
        '
        Me.TpBoerseHeute.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpBoerseHeute.Controls.Add(Me.btnHeute)
        Me.TpBoerseHeute.Controls.Add(Me.btnGestern)
        Me.TpBoerseHeute.Controls.Add(Me.btnVorgestern)
        Me.TpBoerseHeute.Controls.Add(Me.ChaBoerseHeute)
        Me.TpBoerseHeute.Controls.Add(Me.lblInfoKeinChart)
        resources.ApplyResources(Me.TpBoerseHeute, "TpBoerseHeute")
        Me.TpBoerseHeute.Name = "TpBoerseHeute"
        Me.HelpProvider1.SetShowHelp(Me.TpBoerseHeute, CType(resources.GetObject("TpBoerseHeute.ShowHelp"), Boolean))
        '
        'btnHeute
        '
        Me.btnHeute.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnHeute, "btnHeute")
        Me.btnHeute.Name = "btnHeute"
        Me.HelpProvider1.SetShowHelp(Me.btnHeute, CType(resources.GetObject("btnHeute.ShowHelp"), Boolean))
        Me.btnHeute.UseVisualStyleBackColor = False
        '
        'btnGestern
        '
        Me.btnGestern.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnGestern, "btnGestern")
        Me.btnGestern.Name = "btnGestern"
        Me.HelpProvider1.SetShowHelp(Me.btnGestern, CType(resources.GetObject("btnGestern.ShowHelp"), Boolean))
        Me.btnGestern.UseVisualStyleBackColor = False
        '
        'btnVorgestern
        '
        Me.btnVorgestern.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnVorgestern, "btnVorgestern")
        Me.btnVorgestern.Name = "btnVorgestern"
        Me.HelpProvider1.SetShowHelp(Me.btnVorgestern, CType(resources.GetObject("btnVorgestern.ShowHelp"), Boolean))
        Me.btnVorgestern.UseVisualStyleBackColor = False
        '
        'TpBeteiligungen
        '
        Me.TpBeteiligungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpBeteiligungen.Controls.Add(Me.LvAnteilseigner)
        Me.TpBeteiligungen.Controls.Add(Me.LvBeteiligungen)
        Me.PanListeZumLoeschen.Controls.Add(Me.Label4)
        Me.TpStammdaten.Controls.Add(Me.Label69)
        resources.ApplyResources(Me.TpBeteiligungen, "TpBeteiligungen")
        Me.TpBeteiligungen.Name = "TpBeteiligungen"
        Me.HelpProvider1.SetShowHelp(Me.TpBeteiligungen, CType(resources.GetObject("TpBeteiligungen.ShowHelp"), Boolean))
        '
        'LvAnteilseigner
        '
        resources.ApplyResources(Me.LvAnteilseigner, "LvAnteilseigner")
        Me.LvAnteilseigner.BackColor = System.Drawing.Color.Black
        Me.LvAnteilseigner.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22})
        Me.LvAnteilseigner.ForeColor = System.Drawing.Color.White
        Me.LvAnteilseigner.HideSelection = False
        Me.LvAnteilseigner.Name = "LvAnteilseigner"
        Me.LvAnteilseigner.UseCompatibleStateImageBehavior = False
        Me.LvAnteilseigner.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader20
        '
        resources.ApplyResources(Me.ColumnHeader20, "ColumnHeader20")
        '
        'ColumnHeader21
        '
        resources.ApplyResources(Me.ColumnHeader21, "ColumnHeader21")
        '
        'ColumnHeader22
        '
        resources.ApplyResources(Me.ColumnHeader22, "ColumnHeader22")
        '
        'LvBeteiligungen
        '
        resources.ApplyResources(Me.LvBeteiligungen, "LvBeteiligungen")
        Me.LvBeteiligungen.BackColor = System.Drawing.Color.Black
        Me.LvBeteiligungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.LvBeteiligungen.ForeColor = System.Drawing.Color.White
        Me.LvBeteiligungen.HideSelection = False
        Me.LvBeteiligungen.Name = "LvBeteiligungen"
        Me.LvBeteiligungen.UseCompatibleStateImageBehavior = False
        Me.LvBeteiligungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'ColumnHeader19
        '
        resources.ApplyResources(Me.ColumnHeader19, "ColumnHeader19")
        '
        'TpLinks
        '
        Me.TpLinks.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpLinks.Controls.Add(Me.Label92)
        Me.TpLinks.Controls.Add(Me.Label91)
        Me.TpLinks.Controls.Add(Me.WvLinkInhalt)
        Me.TpLinks.Controls.Add(Me.btnLinkWWW)
        Me.TpLinks.Controls.Add(Me.txtLinkLink)
        Me.TpLinks.Controls.Add(Me.txtLinkQuelle)
        Me.TpLinks.Controls.Add(Me.btnLinkAktualisieren)
        Me.TpLinks.Controls.Add(Me.wbLinkInhalt)
        Me.TpLinks.Controls.Add(Me.lbLinks)
        resources.ApplyResources(Me.TpLinks, "TpLinks")
        Me.TpLinks.Name = "TpLinks"
        Me.HelpProvider1.SetShowHelp(Me.TpLinks, CType(resources.GetObject("TpLinks.ShowHelp"), Boolean))
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        Me.HelpProvider1.SetShowHelp(Me.Label92, CType(resources.GetObject("Label92.ShowHelp"), Boolean))
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        '
        'WvLinkInhalt
        '
        Me.WvLinkInhalt.AllowExternalDrop = True
        resources.ApplyResources(Me.WvLinkInhalt, "WvLinkInhalt")
        Me.WvLinkInhalt.CreationProperties = Nothing
        Me.WvLinkInhalt.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WvLinkInhalt.Name = "WvLinkInhalt"
        Me.WvLinkInhalt.ZoomFactor = 1.0R
        '
        'wbLinkInhalt
        '
        resources.ApplyResources(Me.wbLinkInhalt, "wbLinkInhalt")
        Me.wbLinkInhalt.Name = "wbLinkInhalt"
        Me.HelpProvider1.SetShowHelp(Me.wbLinkInhalt, CType(resources.GetObject("wbLinkInhalt.ShowHelp"), Boolean))
        '
        'lbLinks
        '
        resources.ApplyResources(Me.lbLinks, "lbLinks")
        Me.lbLinks.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbLinks.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbLinks.ForeColor = System.Drawing.Color.Yellow
        Me.lbLinks.FormattingEnabled = True
        Me.lbLinks.Name = "lbLinks"
        Me.HelpProvider1.SetShowHelp(Me.lbLinks, CType(resources.GetObject("lbLinks.ShowHelp"), Boolean))
        '
        'TpVotum
        '
        Me.TpVotum.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpVotum.Controls.Add(Me.dtpVotumGueltig)
        Me.TpVotum.Controls.Add(Me.txtVotumInfos)
        Me.TpVotum.Controls.Add(Me.dtpVotumStand)
        Me.TpVotum.Controls.Add(Me.txtVotum)
        Me.TpVotum.Controls.Add(Me.Label80)
        Me.TpVotum.Controls.Add(Me.txtVotumInstitut)
        Me.TpVotum.Controls.Add(Me.Label81)
        Me.TpVotum.Controls.Add(Me.Label77)
        Me.TpVotum.Controls.Add(Me.dtpVotumVon)
        Me.TpVotum.Controls.Add(Me.dtpVotumBis)
        Me.TpVotum.Controls.Add(Me.btnVotumRefresh)
        Me.TpVotum.Controls.Add(Me.Label78)
        Me.TpVotum.Controls.Add(Me.lbVotum)
        resources.ApplyResources(Me.TpVotum, "TpVotum")
        Me.TpVotum.Name = "TpVotum"
        Me.HelpProvider1.SetShowHelp(Me.TpVotum, CType(resources.GetObject("TpVotum.ShowHelp"), Boolean))
        '
        'dtpVotumGueltig
        '
        Me.dtpVotumGueltig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpVotumGueltig, "dtpVotumGueltig")
        Me.dtpVotumGueltig.Name = "dtpVotumGueltig"
        Me.HelpProvider1.SetShowHelp(Me.dtpVotumGueltig, CType(resources.GetObject("dtpVotumGueltig.ShowHelp"), Boolean))
        '
        'txtVotumInfos
        '
        resources.ApplyResources(Me.txtVotumInfos, "txtVotumInfos")
        Me.txtVotumInfos.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVotumInfos.ForeColor = System.Drawing.Color.Yellow
        Me.txtVotumInfos.Name = "txtVotumInfos"
        Me.HelpProvider1.SetShowHelp(Me.txtVotumInfos, CType(resources.GetObject("txtVotumInfos.ShowHelp"), Boolean))
        '
        'dtpVotumStand
        '
        Me.dtpVotumStand.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpVotumStand, "dtpVotumStand")
        Me.dtpVotumStand.Name = "dtpVotumStand"
        Me.HelpProvider1.SetShowHelp(Me.dtpVotumStand, CType(resources.GetObject("dtpVotumStand.ShowHelp"), Boolean))
        '
        'txtVotum
        '
        resources.ApplyResources(Me.txtVotum, "txtVotum")
        Me.txtVotum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVotum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVotum.ForeColor = System.Drawing.Color.Yellow
        Me.txtVotum.Name = "txtVotum"
        Me.HelpProvider1.SetShowHelp(Me.txtVotum, CType(resources.GetObject("txtVotum.ShowHelp"), Boolean))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.ForeColor = System.Drawing.Color.White
        Me.Label80.Name = "Label80"
        Me.HelpProvider1.SetShowHelp(Me.Label80, CType(resources.GetObject("Label80.ShowHelp"), Boolean))
        '
        'txtVotumInstitut
        '
        resources.ApplyResources(Me.txtVotumInstitut, "txtVotumInstitut")
        Me.txtVotumInstitut.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVotumInstitut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVotumInstitut.ForeColor = System.Drawing.Color.Yellow
        Me.txtVotumInstitut.Name = "txtVotumInstitut"
        Me.HelpProvider1.SetShowHelp(Me.txtVotumInstitut, CType(resources.GetObject("txtVotumInstitut.ShowHelp"), Boolean))
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.Name = "Label81"
        Me.HelpProvider1.SetShowHelp(Me.Label81, CType(resources.GetObject("Label81.ShowHelp"), Boolean))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.ForeColor = System.Drawing.Color.White
        Me.Label77.Name = "Label77"
        Me.HelpProvider1.SetShowHelp(Me.Label77, CType(resources.GetObject("Label77.ShowHelp"), Boolean))
        '
        'dtpVotumVon
        '
        Me.dtpVotumVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpVotumVon, "dtpVotumVon")
        Me.dtpVotumVon.Name = "dtpVotumVon"
        Me.HelpProvider1.SetShowHelp(Me.dtpVotumVon, CType(resources.GetObject("dtpVotumVon.ShowHelp"), Boolean))
        '
        'dtpVotumBis
        '
        Me.dtpVotumBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpVotumBis, "dtpVotumBis")
        Me.dtpVotumBis.Name = "dtpVotumBis"
        Me.HelpProvider1.SetShowHelp(Me.dtpVotumBis, CType(resources.GetObject("dtpVotumBis.ShowHelp"), Boolean))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Name = "Label78"
        Me.HelpProvider1.SetShowHelp(Me.Label78, CType(resources.GetObject("Label78.ShowHelp"), Boolean))
        '
        'lbVotum
        '
        resources.ApplyResources(Me.lbVotum, "lbVotum")
        Me.lbVotum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbVotum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbVotum.ForeColor = System.Drawing.Color.Yellow
        Me.lbVotum.FormattingEnabled = True
        Me.lbVotum.Name = "lbVotum"
        Me.HelpProvider1.SetShowHelp(Me.lbVotum, CType(resources.GetObject("lbVotum.ShowHelp"), Boolean))
        '
        'TpEntwicklung
        '
        Me.TpEntwicklung.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpEntwicklung.Controls.Add(Me.LvEntwicklungen)
        resources.ApplyResources(Me.TpEntwicklung, "TpEntwicklung")
        Me.TpEntwicklung.Name = "TpEntwicklung"
        '
        'LvEntwicklungen
        '
        resources.ApplyResources(Me.LvEntwicklungen, "LvEntwicklungen")
        Me.LvEntwicklungen.BackColor = System.Drawing.Color.Black
        Me.LvEntwicklungen.ForeColor = System.Drawing.Color.White
        Me.LvEntwicklungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.LvEntwicklungen.HideSelection = False
        Me.LvEntwicklungen.Name = "LvEntwicklungen"
        Me.LvEntwicklungen.UseCompatibleStateImageBehavior = False
        Me.LvEntwicklungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'ColumnHeader15
        '
        resources.ApplyResources(Me.ColumnHeader15, "ColumnHeader15")
        '
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'TpDividende
        '
        Me.TpDividende.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpDividende.Controls.Add(Me.BtnDividendeInternet)
        Me.TpDividende.Controls.Add(Me.LblDividendeUID)
        Me.TpDividende.Controls.Add(Me.CboDividendeWaehrung)
        Me.TpDividende.Controls.Add(Me.TxtDividendeLink)
        Me.TpDividende.Controls.Add(Me.Label85)
        Me.TpDividende.Controls.Add(Me.Label84)
        Me.TpDividende.Controls.Add(Me.dtpDatumDividende)
        Me.TpDividende.Controls.Add(Me.Label44)
        Me.TpDividende.Controls.Add(Me.TxtDividendeProvider)
        Me.TpDividende.Controls.Add(Me.Label30)
        Me.TpDividende.Controls.Add(Me.TxtDividendeBetrag)
        Me.TpDividende.Controls.Add(Me.Label8)
        Me.TpDividende.Controls.Add(Me.TxtDividendeJahr)
        Me.TpDividende.Controls.Add(Me.Label7)
        Me.TpDividende.Controls.Add(Me.TxtDividendeMonat)
        Me.TpDividende.Controls.Add(Me.Label1)
        Me.TpDividende.Controls.Add(Me.LvDividende)
        resources.ApplyResources(Me.TpDividende, "TpDividende")
        Me.TpDividende.Name = "TpDividende"
        '
        'BtnDividendeInternet
        '
        resources.ApplyResources(Me.BtnDividendeInternet, "BtnDividendeInternet")
        Me.BtnDividendeInternet.BackColor = System.Drawing.Color.Transparent
        Me.BtnDividendeInternet.Image = My.Resources.Resources._16web_link
        Me.BtnDividendeInternet.Name = "BtnDividendeInternet"
        Me.HelpProvider1.SetShowHelp(Me.BtnDividendeInternet, CType(resources.GetObject("BtnDividendeInternet.ShowHelp"), Boolean))
        Me.BtnDividendeInternet.UseVisualStyleBackColor = False
        '
        'LblDividendeUID
        '
        resources.ApplyResources(Me.LblDividendeUID, "LblDividendeUID")
        Me.LblDividendeUID.ForeColor = System.Drawing.Color.White
        Me.LblDividendeUID.Name = "LblDividendeUID"
        Me.HelpProvider1.SetShowHelp(Me.LblDividendeUID, CType(resources.GetObject("LblDividendeUID.ShowHelp"), Boolean))
        '
        'CboDividendeWaehrung
        '
        resources.ApplyResources(Me.CboDividendeWaehrung, "CboDividendeWaehrung")
        Me.CboDividendeWaehrung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CboDividendeWaehrung.ForeColor = System.Drawing.Color.Yellow
        Me.CboDividendeWaehrung.FormattingEnabled = True
        Me.CboDividendeWaehrung.Name = "CboDividendeWaehrung"
        Me.HelpProvider1.SetShowHelp(Me.CboDividendeWaehrung, CType(resources.GetObject("CboDividendeWaehrung.ShowHelp"), Boolean))
        '
        'TxtDividendeLink
        '
        resources.ApplyResources(Me.TxtDividendeLink, "TxtDividendeLink")
        Me.TxtDividendeLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDividendeLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDividendeLink.ForeColor = System.Drawing.Color.Yellow
        Me.TxtDividendeLink.Name = "TxtDividendeLink"
        Me.HelpProvider1.SetShowHelp(Me.TxtDividendeLink, CType(resources.GetObject("TxtDividendeLink.ShowHelp"), Boolean))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Name = "Label85"
        Me.HelpProvider1.SetShowHelp(Me.Label85, CType(resources.GetObject("Label85.ShowHelp"), Boolean))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.ForeColor = System.Drawing.Color.White
        Me.Label84.Name = "Label84"
        Me.HelpProvider1.SetShowHelp(Me.Label84, CType(resources.GetObject("Label84.ShowHelp"), Boolean))
        '
        'dtpDatumDividende
        '
        resources.ApplyResources(Me.dtpDatumDividende, "dtpDatumDividende")
        Me.dtpDatumDividende.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatumDividende.Name = "dtpDatumDividende"
        Me.HelpProvider1.SetShowHelp(Me.dtpDatumDividende, CType(resources.GetObject("dtpDatumDividende.ShowHelp"), Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'TxtDividendeProvider
        '
        resources.ApplyResources(Me.TxtDividendeProvider, "TxtDividendeProvider")
        Me.TxtDividendeProvider.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDividendeProvider.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDividendeProvider.ForeColor = System.Drawing.Color.Yellow
        Me.TxtDividendeProvider.Name = "TxtDividendeProvider"
        Me.HelpProvider1.SetShowHelp(Me.TxtDividendeProvider, CType(resources.GetObject("TxtDividendeProvider.ShowHelp"), Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'TxtDividendeBetrag
        '
        resources.ApplyResources(Me.TxtDividendeBetrag, "TxtDividendeBetrag")
        Me.TxtDividendeBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDividendeBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDividendeBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.TxtDividendeBetrag.Name = "TxtDividendeBetrag"
        Me.HelpProvider1.SetShowHelp(Me.TxtDividendeBetrag, CType(resources.GetObject("TxtDividendeBetrag.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'TxtDividendeJahr
        '
        resources.ApplyResources(Me.TxtDividendeJahr, "TxtDividendeJahr")
        Me.TxtDividendeJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDividendeJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDividendeJahr.ForeColor = System.Drawing.Color.Yellow
        Me.TxtDividendeJahr.Name = "TxtDividendeJahr"
        Me.HelpProvider1.SetShowHelp(Me.TxtDividendeJahr, CType(resources.GetObject("TxtDividendeJahr.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'TxtDividendeMonat
        '
        resources.ApplyResources(Me.TxtDividendeMonat, "TxtDividendeMonat")
        Me.TxtDividendeMonat.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtDividendeMonat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDividendeMonat.ForeColor = System.Drawing.Color.Yellow
        Me.TxtDividendeMonat.Name = "TxtDividendeMonat"
        Me.HelpProvider1.SetShowHelp(Me.TxtDividendeMonat, CType(resources.GetObject("TxtDividendeMonat.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'LvDividende
        '
        resources.ApplyResources(Me.LvDividende, "LvDividende")
        Me.LvDividende.BackColor = System.Drawing.Color.Black
        Me.LvDividende.ForeColor = System.Drawing.Color.White
        Me.LvDividende.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40})
        Me.LvDividende.HideSelection = False
        Me.LvDividende.Name = "LvDividende"
        Me.HelpProvider1.SetShowHelp(Me.LvDividende, CType(resources.GetObject("LvDividende.ShowHelp"), Boolean))
        Me.LvDividende.UseCompatibleStateImageBehavior = False
        Me.LvDividende.View = System.Windows.Forms.View.Details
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
        'ColumnHeader39
        '
        resources.ApplyResources(Me.ColumnHeader39, "ColumnHeader39")
        '
        'ColumnHeader40
        '
        resources.ApplyResources(Me.ColumnHeader40, "ColumnHeader40")
        '
        'TpVerknuepfungen
        '
        Me.TpVerknuepfungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TpVerknuepfungen.Controls.Add(Me.BtnVerknuepfungenChartvergleich)
        Me.TpVerknuepfungen.Controls.Add(Me.LvVerknuepfungenIn)
        Me.TpStatistik.Controls.Add(Me.Label90)
        Me.TpVerknuepfungen.Controls.Add(Me.BtnVerknuepfungenKursverwaltung)
        Me.TpVerknuepfungen.Controls.Add(Me.LbLVerknuepfungUID)
        Me.TpVerknuepfungen.Controls.Add(Me.LbLVerknuepfungTicker)
        Me.TpVerknuepfungen.Controls.Add(Me.LbLVerknuepfungWKN)
        Me.TpVerknuepfungen.Controls.Add(Me.LbLVerknuepfungISIN)
        Me.TpVerknuepfungen.Controls.Add(Me.BtnAktienAuswahl)
        Me.TpVerknuepfungen.Controls.Add(Me.TxtVerknuepfungAktie)
        Me.TpVerknuepfungen.Controls.Add(Me.Label89)
        Me.TpVerknuepfungen.Controls.Add(Me.DtpVerknuepfungDatum)
        Me.TpVerknuepfungen.Controls.Add(Me.Label87)
        Me.TpVerknuepfungen.Controls.Add(Me.TxtVerknuepfungBemerkung)
        Me.TpVerknuepfungen.Controls.Add(Me.Label88)
        Me.TpVerknuepfungen.Controls.Add(Me.LvVerknuepfungenZu)
        Me.TpAktuell.Controls.Add(Me.Label86)
        resources.ApplyResources(Me.TpVerknuepfungen, "TpVerknuepfungen")
        Me.TpVerknuepfungen.Name = "TpVerknuepfungen"
        '
        'BtnVerknuepfungenChartvergleich
        '
        resources.ApplyResources(Me.BtnVerknuepfungenChartvergleich, "BtnVerknuepfungenChartvergleich")
        Me.BtnVerknuepfungenChartvergleich.BackColor = System.Drawing.Color.Transparent
        Me.BtnVerknuepfungenChartvergleich.Image = My.Resources.Resources.Vista_Plus
        Me.BtnVerknuepfungenChartvergleich.Name = "BtnVerknuepfungenChartvergleich"
        Me.HelpProvider1.SetShowHelp(Me.BtnVerknuepfungenChartvergleich, CType(resources.GetObject("BtnVerknuepfungenChartvergleich.ShowHelp"), Boolean))
        Me.BtnVerknuepfungenChartvergleich.UseVisualStyleBackColor = False
        '
        'LvVerknuepfungenIn
        '
        resources.ApplyResources(Me.LvVerknuepfungenIn, "LvVerknuepfungenIn")
        Me.LvVerknuepfungenIn.BackColor = System.Drawing.Color.Black
        Me.LvVerknuepfungenIn.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46})
        Me.LvVerknuepfungenIn.ForeColor = System.Drawing.Color.White
        Me.LvVerknuepfungenIn.HideSelection = False
        Me.LvVerknuepfungenIn.Name = "LvVerknuepfungenIn"
        Me.HelpProvider1.SetShowHelp(Me.LvVerknuepfungenIn, CType(resources.GetObject("LvVerknuepfungenIn.ShowHelp"), Boolean))
        Me.LvVerknuepfungenIn.UseCompatibleStateImageBehavior = False
        Me.LvVerknuepfungenIn.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader44
        '
        resources.ApplyResources(Me.ColumnHeader44, "ColumnHeader44")
        '
        'ColumnHeader45
        '
        resources.ApplyResources(Me.ColumnHeader45, "ColumnHeader45")
        '
        'ColumnHeader46
        '
        resources.ApplyResources(Me.ColumnHeader46, "ColumnHeader46")
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.ForeColor = System.Drawing.Color.White
        Me.Label90.Name = "Label90"
        Me.HelpProvider1.SetShowHelp(Me.Label90, CType(resources.GetObject("Label90.ShowHelp"), Boolean))
        '
        'BtnVerknuepfungenKursverwaltung
        '
        resources.ApplyResources(Me.BtnVerknuepfungenKursverwaltung, "BtnVerknuepfungenKursverwaltung")
        Me.BtnVerknuepfungenKursverwaltung.Image = My.Resources.Resources.grKurse
        Me.BtnVerknuepfungenKursverwaltung.Name = "BtnVerknuepfungenKursverwaltung"
        Me.BtnVerknuepfungenKursverwaltung.UseVisualStyleBackColor = True
        '
        'LbLVerknuepfungUID
        '
        resources.ApplyResources(Me.LbLVerknuepfungUID, "LbLVerknuepfungUID")
        Me.LbLVerknuepfungUID.ForeColor = System.Drawing.Color.White
        Me.LbLVerknuepfungUID.Name = "LbLVerknuepfungUID"
        Me.HelpProvider1.SetShowHelp(Me.LbLVerknuepfungUID, CType(resources.GetObject("LbLVerknuepfungUID.ShowHelp"), Boolean))
        '
        'LbLVerknuepfungTicker
        '
        resources.ApplyResources(Me.LbLVerknuepfungTicker, "LbLVerknuepfungTicker")
        Me.LbLVerknuepfungTicker.ForeColor = System.Drawing.Color.White
        Me.LbLVerknuepfungTicker.Name = "LbLVerknuepfungTicker"
        Me.HelpProvider1.SetShowHelp(Me.LbLVerknuepfungTicker, CType(resources.GetObject("LbLVerknuepfungTicker.ShowHelp"), Boolean))
        '
        'LbLVerknuepfungWKN
        '
        resources.ApplyResources(Me.LbLVerknuepfungWKN, "LbLVerknuepfungWKN")
        Me.LbLVerknuepfungWKN.ForeColor = System.Drawing.Color.White
        Me.LbLVerknuepfungWKN.Name = "LbLVerknuepfungWKN"
        Me.HelpProvider1.SetShowHelp(Me.LbLVerknuepfungWKN, CType(resources.GetObject("LbLVerknuepfungWKN.ShowHelp"), Boolean))
        '
        'LbLVerknuepfungISIN
        '
        resources.ApplyResources(Me.LbLVerknuepfungISIN, "LbLVerknuepfungISIN")
        Me.LbLVerknuepfungISIN.ForeColor = System.Drawing.Color.White
        Me.LbLVerknuepfungISIN.Name = "LbLVerknuepfungISIN"
        Me.HelpProvider1.SetShowHelp(Me.LbLVerknuepfungISIN, CType(resources.GetObject("LbLVerknuepfungISIN.ShowHelp"), Boolean))
        '
        'BtnAktienAuswahl
        '
        resources.ApplyResources(Me.BtnAktienAuswahl, "BtnAktienAuswahl")
        Me.BtnAktienAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.BtnAktienAuswahl.Name = "BtnAktienAuswahl"
        Me.HelpProvider1.SetShowHelp(Me.BtnAktienAuswahl, CType(resources.GetObject("BtnAktienAuswahl.ShowHelp"), Boolean))
        Me.BtnAktienAuswahl.UseVisualStyleBackColor = False
        '
        'TxtVerknuepfungAktie
        '
        resources.ApplyResources(Me.TxtVerknuepfungAktie, "TxtVerknuepfungAktie")
        Me.TxtVerknuepfungAktie.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtVerknuepfungAktie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVerknuepfungAktie.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerknuepfungAktie.Name = "TxtVerknuepfungAktie"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerknuepfungAktie, CType(resources.GetObject("TxtVerknuepfungAktie.ShowHelp"), Boolean))
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.ForeColor = System.Drawing.Color.White
        Me.Label89.Name = "Label89"
        Me.HelpProvider1.SetShowHelp(Me.Label89, CType(resources.GetObject("Label89.ShowHelp"), Boolean))
        '
        'DtpVerknuepfungDatum
        '
        resources.ApplyResources(Me.DtpVerknuepfungDatum, "DtpVerknuepfungDatum")
        Me.DtpVerknuepfungDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpVerknuepfungDatum.Name = "DtpVerknuepfungDatum"
        Me.HelpProvider1.SetShowHelp(Me.DtpVerknuepfungDatum, CType(resources.GetObject("DtpVerknuepfungDatum.ShowHelp"), Boolean))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.ForeColor = System.Drawing.Color.White
        Me.Label87.Name = "Label87"
        Me.HelpProvider1.SetShowHelp(Me.Label87, CType(resources.GetObject("Label87.ShowHelp"), Boolean))
        '
        'TxtVerknuepfungBemerkung
        '
        resources.ApplyResources(Me.TxtVerknuepfungBemerkung, "TxtVerknuepfungBemerkung")
        Me.TxtVerknuepfungBemerkung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtVerknuepfungBemerkung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVerknuepfungBemerkung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtVerknuepfungBemerkung.Name = "TxtVerknuepfungBemerkung"
        Me.HelpProvider1.SetShowHelp(Me.TxtVerknuepfungBemerkung, CType(resources.GetObject("TxtVerknuepfungBemerkung.ShowHelp"), Boolean))
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Name = "Label88"
        Me.HelpProvider1.SetShowHelp(Me.Label88, CType(resources.GetObject("Label88.ShowHelp"), Boolean))
        '
        'LvVerknuepfungenZu
        '
        resources.ApplyResources(Me.LvVerknuepfungenZu, "LvVerknuepfungenZu")
        Me.LvVerknuepfungenZu.BackColor = System.Drawing.Color.Black
        Me.LvVerknuepfungenZu.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader43})
        Me.LvVerknuepfungenZu.ForeColor = System.Drawing.Color.White
        Me.LvVerknuepfungenZu.HideSelection = False
        Me.LvVerknuepfungenZu.Name = "LvVerknuepfungenZu"
        Me.HelpProvider1.SetShowHelp(Me.LvVerknuepfungenZu, CType(resources.GetObject("LvVerknuepfungenZu.ShowHelp"), Boolean))
        Me.LvVerknuepfungenZu.UseCompatibleStateImageBehavior = False
        Me.LvVerknuepfungenZu.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader41
        '
        resources.ApplyResources(Me.ColumnHeader41, "ColumnHeader41")
        '
        'ColumnHeader42
        '
        resources.ApplyResources(Me.ColumnHeader42, "ColumnHeader42")
        '
        'ColumnHeader43
        '
        resources.ApplyResources(Me.ColumnHeader43, "ColumnHeader43")
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.ForeColor = System.Drawing.Color.White
        Me.Label86.Name = "Label86"
        Me.HelpProvider1.SetShowHelp(Me.Label86, CType(resources.GetObject("Label86.ShowHelp"), Boolean))
        '
        'PanKursverwaltung
        '
        resources.ApplyResources(Me.PanKursverwaltung, "PanKursverwaltung")
        Me.PanKursverwaltung.BackColor = System.Drawing.Color.Transparent
        Me.PanKursverwaltung.Controls.Add(Me.cboFilterListe)
        Me.PanKursverwaltung.Controls.Add(Me.btnSuchen)
        Me.PanKursverwaltung.Controls.Add(Me.Label94)
        Me.PanKursverwaltung.Controls.Add(Me.BtnStop)
        Me.PanKursverwaltung.Controls.Add(Me.BtnSuchenLoeschen)
        Me.PanKursverwaltung.Controls.Add(Me.cboFilterArt)
        Me.PanKursverwaltung.Controls.Add(Me.cboFilterMarkt)
        Me.PanKursverwaltung.Controls.Add(Me.TcKursverwaltung)
        Me.PanKursverwaltung.Controls.Add(Me.Label2)
        Me.PanKursverwaltung.Controls.Add(Me.Label3)
        Me.PanKursverwaltung.Controls.Add(Me.TxtSuchen)
        Me.PanKursverwaltung.Controls.Add(Me.LbAktienliste)
        Me.PanKursverwaltung.Controls.Add(Me.PanListeZumLoeschen)
        Me.PanKursverwaltung.Name = "PanKursverwaltung"
        Me.HelpProvider1.SetShowHelp(Me.PanKursverwaltung, CType(resources.GetObject("PanKursverwaltung.ShowHelp"), Boolean))
        '
        'cboFilterListe
        '
        Me.cboFilterListe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboFilterListe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboFilterListe, "cboFilterListe")
        Me.cboFilterListe.ForeColor = System.Drawing.Color.White
        Me.cboFilterListe.FormattingEnabled = True
        Me.cboFilterListe.Name = "cboFilterListe"
        Me.HelpProvider1.SetShowHelp(Me.cboFilterListe, CType(resources.GetObject("cboFilterListe.ShowHelp"), Boolean))
        '
        'btnSuchen
        '
        resources.ApplyResources(Me.btnSuchen, "btnSuchen")
        Me.btnSuchen.BackColor = System.Drawing.Color.Transparent
        Me.btnSuchen.Image = My.Resources.Resources._16suchen
        Me.btnSuchen.Name = "btnSuchen"
        Me.HelpProvider1.SetShowHelp(Me.btnSuchen, CType(resources.GetObject("btnSuchen.ShowHelp"), Boolean))
        Me.btnSuchen.UseVisualStyleBackColor = False
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.ForeColor = System.Drawing.Color.White
        Me.Label94.Name = "Label94"
        Me.HelpProvider1.SetShowHelp(Me.Label94, CType(resources.GetObject("Label94.ShowHelp"), Boolean))
        '
        'BtnStop
        '
        resources.ApplyResources(Me.BtnStop, "BtnStop")
        Me.BtnStop.BackColor = System.Drawing.Color.Transparent
        Me.BtnStop.Image = My.Resources.Resources.i_abbrec
        Me.BtnStop.Name = "BtnStop"
        Me.HelpProvider1.SetShowHelp(Me.BtnStop, CType(resources.GetObject("BtnStop.ShowHelp"), Boolean))
        Me.BtnStop.UseVisualStyleBackColor = False
        '
        'PanServiceMenue
        '
        resources.ApplyResources(Me.PanServiceMenue, "PanServiceMenue")
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueExportKurslisteErstellen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueWachstumswerteSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueManuellerImportKurse)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueMarktsegmentExportieren)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueMarktsegmentImportieren)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueSplitsAnpassen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueKategorieSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueMarktSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueTicker2Suchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueTickerSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueSuchnameSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueISINSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueIndexSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueInfoSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueWKNSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnSchliessenSubmenue)
        Me.PanServiceMenue.Controls.Add(Me.Label95)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueMehrereWerteLoeschen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueKurszeitraumLoeschenAlle)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueKurszeitraumLoeschen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueFondsSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueAktienSuchen)
        Me.PanServiceMenue.Controls.Add(Me.BtnServiceMenueAlleWerteSuchen)
        Me.PanServiceMenue.Name = "PanServiceMenue"
        Me.HelpProvider1.SetShowHelp(Me.PanServiceMenue, CType(resources.GetObject("PanServiceMenue.ShowHelp"), Boolean))
        '
        'BtnServiceMenueExportKurslisteErstellen
        '
        resources.ApplyResources(Me.BtnServiceMenueExportKurslisteErstellen, "BtnServiceMenueExportKurslisteErstellen")
        Me.BtnServiceMenueExportKurslisteErstellen.Name = "BtnServiceMenueExportKurslisteErstellen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueExportKurslisteErstellen, CType(resources.GetObject("BtnServiceMenueExportKurslisteErstellen.ShowHelp"), Boolean))
        Me.BtnServiceMenueExportKurslisteErstellen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueWachstumswerteSuchen
        '
        resources.ApplyResources(Me.BtnServiceMenueWachstumswerteSuchen, "BtnServiceMenueWachstumswerteSuchen")
        Me.BtnServiceMenueWachstumswerteSuchen.Name = "BtnServiceMenueWachstumswerteSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueWachstumswerteSuchen, CType(resources.GetObject("BtnServiceMenueWachstumswerteSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueWachstumswerteSuchen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueManuellerImportKurse
        '
        resources.ApplyResources(Me.BtnServiceMenueManuellerImportKurse, "BtnServiceMenueManuellerImportKurse")
        Me.BtnServiceMenueManuellerImportKurse.Name = "BtnServiceMenueManuellerImportKurse"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueManuellerImportKurse, CType(resources.GetObject("BtnServiceMenueManuellerImportKurse.ShowHelp"), Boolean))
        Me.BtnServiceMenueManuellerImportKurse.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueMarktsegmentExportieren
        '
        resources.ApplyResources(Me.BtnServiceMenueMarktsegmentExportieren, "BtnServiceMenueMarktsegmentExportieren")
        Me.BtnServiceMenueMarktsegmentExportieren.Name = "BtnServiceMenueMarktsegmentExportieren"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueMarktsegmentExportieren, CType(resources.GetObject("BtnServiceMenueMarktsegmentExportieren.ShowHelp"), Boolean))
        Me.BtnServiceMenueMarktsegmentExportieren.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueMarktsegmentImportieren
        '
        resources.ApplyResources(Me.BtnServiceMenueMarktsegmentImportieren, "BtnServiceMenueMarktsegmentImportieren")
        Me.BtnServiceMenueMarktsegmentImportieren.Name = "BtnServiceMenueMarktsegmentImportieren"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueMarktsegmentImportieren, CType(resources.GetObject("BtnServiceMenueMarktsegmentImportieren.ShowHelp"), Boolean))
        Me.BtnServiceMenueMarktsegmentImportieren.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueSplitsAnpassen
        '
        resources.ApplyResources(Me.BtnServiceMenueSplitsAnpassen, "BtnServiceMenueSplitsAnpassen")
        Me.BtnServiceMenueSplitsAnpassen.Name = "BtnServiceMenueSplitsAnpassen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueSplitsAnpassen, CType(resources.GetObject("BtnServiceMenueSplitsAnpassen.ShowHelp"), Boolean))
        Me.BtnServiceMenueSplitsAnpassen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueKategorieSuchen
        '
        resources.ApplyResources(Me.BtnServiceMenueKategorieSuchen, "BtnServiceMenueKategorieSuchen")
        Me.BtnServiceMenueKategorieSuchen.Name = "BtnServiceMenueKategorieSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueKategorieSuchen, CType(resources.GetObject("BtnServiceMenueKategorieSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueKategorieSuchen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueMarktSuchen
        '
        resources.ApplyResources(Me.BtnServiceMenueMarktSuchen, "BtnServiceMenueMarktSuchen")
        Me.BtnServiceMenueMarktSuchen.Name = "BtnServiceMenueMarktSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueMarktSuchen, CType(resources.GetObject("BtnServiceMenueMarktSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueMarktSuchen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueTicker2Suchen
        '
        resources.ApplyResources(Me.BtnServiceMenueTicker2Suchen, "BtnServiceMenueTicker2Suchen")
        Me.BtnServiceMenueTicker2Suchen.Name = "BtnServiceMenueTicker2Suchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueTicker2Suchen, CType(resources.GetObject("BtnServiceMenueTicker2Suchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueTicker2Suchen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueTickerSuchen
        '
        resources.ApplyResources(Me.BtnServiceMenueTickerSuchen, "BtnServiceMenueTickerSuchen")
        Me.BtnServiceMenueTickerSuchen.Name = "BtnServiceMenueTickerSuchen"
        Me.HelpProvider1.SetShowHelp(Me.BtnServiceMenueTickerSuchen, CType(resources.GetObject("BtnServiceMenueTickerSuchen.ShowHelp"), Boolean))
        Me.BtnServiceMenueTickerSuchen.UseVisualStyleBackColor = True
        '
        'BtnServiceMenueSuchnameSuchen
        '
        resources.ApplyResources(Me.BtnServiceMenueSuchnameSuchen, "BtnServiceMenueSuchnameSuchen")
        Me.BtnServiceMenueSuchnameSuchen.Name = "BtnServiceMenueSuchnameSuchen"
    End Sub


#End Region

End Class
