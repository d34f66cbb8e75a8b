Imports System.ComponentModel
Imports System.Web
Imports System.Windows.Forms.DataVisualization.Charting
Imports FIMANFassade.Data
Imports FIMANHelper


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Components added to this container are disposed together with it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public fields are reachable from other assemblies as well. Renaming or retyping one breaks
    ''' every caller that uses it, not only code in this form.
    ''' </summary>
    Public WithEvents lblGesellschaft As System.Windows.Forms.Label
    Public WithEvents txtInfo As System.Windows.Forms.TextBox
    Public WithEvents txtSplittingfaktor As System.Windows.Forms.TextBox
    Public WithEvents txtSuchname As System.Windows.Forms.TextBox
    Public WithEvents txtTicker As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Rtf holds the formatting and Text holds plain characters only. Saving Text and loading it
    ''' back loses fonts and colours.
    ''' </summary>
    Public WithEvents RtbAnmerkungen As System.Windows.Forms.RichTextBox
    Public WithEvents txtUmsatzKurs As System.Windows.Forms.TextBox
    Public WithEvents txtClose As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DateTimePicker.Value always holds a date and cannot be empty. Assigning a value outside
    ''' MinDate to MaxDate throws ArgumentOutOfRangeException.
    ''' </summary>
    Public WithEvents dtpDatumKurs As System.Windows.Forms.DateTimePicker
    Public WithEvents txtSplittingfaktorKurs As System.Windows.Forms.TextBox
    Public WithEvents lblTief52 As System.Windows.Forms.Label
    Public WithEvents lblHoch52 As System.Windows.Forms.Label
    Public WithEvents txtKGVGewinnWachstum As System.Windows.Forms.TextBox
    Public WithEvents txtKGVDividendenRendite As System.Windows.Forms.TextBox
    Public WithEvents txtKGV_KCV As System.Windows.Forms.TextBox
    Public WithEvents txtKGV_KGV As System.Windows.Forms.TextBox
    Public WithEvents txtKGVDatum As System.Windows.Forms.TextBox
    Public WithEvents txtKGVZeitraum As System.Windows.Forms.TextBox
    Public WithEvents dtpZeitraumBis As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' VB allows the non-ASCII letter in this identifier. The source file must keep an encoding
    ''' that preserves it, or the name no longer matches its uses.
    ''' </summary>
    Public WithEvents Währung As System.Windows.Forms.ComboBox
    Public WithEvents cboZeitraum As System.Windows.Forms.ComboBox
    Public WithEvents btnKurseRefresh As System.Windows.Forms.Button
    Public WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Public WithEvents PanListeZumLoeschen As System.Windows.Forms.Panel
    ''' <summary>
    ''' The WebBrowser control loads content asynchronously. After Navigate or a DocumentText
    ''' assignment, the Document is complete only once DocumentCompleted has fired. It hosts the
    ''' Internet Explorer engine and has a different API from the WebView2 control.
    ''' </summary>
    Public WithEvents News_HTMLText As System.Windows.Forms.WebBrowser
    Public WithEvents txtLow As System.Windows.Forms.TextBox
    Public WithEvents txtHigh As System.Windows.Forms.TextBox
    Public WithEvents txtOpen As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents rtbLogo As System.Windows.Forms.RichTextBox
    Public WithEvents LblKategorie As System.Windows.Forms.Label
    Public WithEvents lblDividendeDatum As System.Windows.Forms.Label
    Public WithEvents lblInfoKeinChart As System.Windows.Forms.Label
    Public WithEvents BtnSuchenLoeschen As System.Windows.Forms.Button
    Public WithEvents BtnInternet As System.Windows.Forms.Button
    ''' <summary>
    ''' A series is drawn in the ChartArea named by its ChartArea property. If that name matches no
    ''' area in ChartAreas, rendering the chart fails.
    ''' </summary>
    Public WithEvents chaHistory As System.Windows.Forms.DataVisualization.Charting.Chart
    Public WithEvents ChaBoerseHeute As System.Windows.Forms.DataVisualization.Charting.Chart
    ''' <summary>
    ''' Despite its prefix, this field is declared as a Panel, not a ListBox. It has no Items or
    ''' SelectedIndex, only child controls.
    ''' </summary>
    Public WithEvents lbKurs As System.Windows.Forms.Panel
    ''' <summary>
    ''' Despite its prefix, this field is declared as a Label, so the user cannot edit it. Its value
    ''' is set and read through Text only.
    ''' </summary>
    Public WithEvents txtProvider As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents ChartAktuell As System.Windows.Forms.PictureBox
    Public WithEvents LblDatumVortag As System.Windows.Forms.Label
    Public WithEvents LblDatumAktuell As System.Windows.Forms.Label
    Public WithEvents LblKursVortag As System.Windows.Forms.Label
    Public WithEvents LblKursAktuell As System.Windows.Forms.Label
    Public WithEvents LblKursdatum As System.Windows.Forms.Label
    Public WithEvents LblAktuellerKurs As System.Windows.Forms.Label
    Public WithEvents LblDifferenzProzent As System.Windows.Forms.Label
    Public WithEvents LblDifferenz As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents LblVortagesDatum As System.Windows.Forms.Label
    Public WithEvents LblVortageskurs As System.Windows.Forms.Label
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents lbl52WochenTief As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents lbl52WochenHoch As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents lblKurspflegedatum As System.Windows.Forms.Label
    Public WithEvents PanAktuellUnsichtbar As System.Windows.Forms.Panel
    Public WithEvents LblKeineKursinformation As System.Windows.Forms.Label
    Public WithEvents lbl52WochenTiefDatum As System.Windows.Forms.Label
    Public WithEvents lbl52WochenHochDatum As System.Windows.Forms.Label
    Public WithEvents btnTagesEntwicklung As System.Windows.Forms.Button
    Public WithEvents TpNachrichten As System.Windows.Forms.TabPage
    Public WithEvents TpHistorischeKurse As System.Windows.Forms.TabPage
    Public WithEvents TpStammdaten As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Setting TabPage.Visible does not hide a tab in the strip. A page has to be removed from
    ''' TabPages and inserted again at the wanted index to hide and show it.
    ''' </summary>
    Public WithEvents TcStammdaten As System.Windows.Forms.TabControl
    Public WithEvents TpAktuell As System.Windows.Forms.TabPage
    Public WithEvents TpKennungen As System.Windows.Forms.TabPage
    Public WithEvents TpStatistik As System.Windows.Forms.TabPage
    Public WithEvents TpInformationen As System.Windows.Forms.TabPage
    Public WithEvents TcKursverwaltung As System.Windows.Forms.TabControl
    Public WithEvents TpBeteiligungen As System.Windows.Forms.TabPage
    Public WithEvents TpBoerseHeute As System.Windows.Forms.TabPage
    Public WithEvents TpKGV As System.Windows.Forms.TabPage
    Public WithEvents TpNotizen As System.Windows.Forms.TabPage
    Public WithEvents PanKursverwaltung As System.Windows.Forms.Panel
    Public WithEvents dtpNewsVon As System.Windows.Forms.DateTimePicker
    Public WithEvents dtpNewsBis As System.Windows.Forms.DateTimePicker
    Public WithEvents btnAktualisierenNews As System.Windows.Forms.Button
    Public WithEvents wbLinkInhalt As System.Windows.Forms.WebBrowser
    Public WithEvents lbLinks As System.Windows.Forms.ListBox
    Public WithEvents btnLinkAktualisieren As System.Windows.Forms.Button
    Public WithEvents txtLinkLink As System.Windows.Forms.TextBox
    Public WithEvents txtLinkQuelle As System.Windows.Forms.TextBox
    Public WithEvents LblAktie2 As System.Windows.Forms.Label
    Public WithEvents dtpNachrichtenDatum As System.Windows.Forms.DateTimePicker
    Public WithEvents txtNachrichtenISIN As System.Windows.Forms.TextBox
    Public WithEvents chkOnlineAnlegen As System.Windows.Forms.CheckBox
    Public WithEvents txtVotumInfos As System.Windows.Forms.RichTextBox
    Public WithEvents dtpVotumStand As System.Windows.Forms.DateTimePicker
    Public WithEvents txtVotum As System.Windows.Forms.TextBox
    Public WithEvents txtVotumInstitut As System.Windows.Forms.TextBox
    Public WithEvents dtpVotumVon As System.Windows.Forms.DateTimePicker
    Public WithEvents dtpVotumBis As System.Windows.Forms.DateTimePicker
    Public WithEvents btnVotumRefresh As System.Windows.Forms.Button
    Public WithEvents lbVotum As System.Windows.Forms.ListBox
    Public WithEvents dtpVotumGueltig As System.Windows.Forms.DateTimePicker
    Public WithEvents lbFehler As System.Windows.Forms.ListBox
    Public WithEvents txtIntradayYahoo As System.Windows.Forms.TextBox
    Public WithEvents TxtIntradayConsorsbank As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite its prefix, this field is declared as a Label, so the value shown is read-only for
    ''' the user.
    ''' </summary>
    Public WithEvents txtUID As System.Windows.Forms.Label
    Public WithEvents chaSchnellHistory As System.Windows.Forms.DataVisualization.Charting.Chart
    Public WithEvents BtnDepotverwaltungUebernehmen As System.Windows.Forms.Button
    Public WithEvents PanHistorischeKurse As System.Windows.Forms.Panel
    Public WithEvents btnSuchen As System.Windows.Forms.Button
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents cboWaehrungKGV As System.Windows.Forms.ComboBox
    Public WithEvents TpEntwicklung As System.Windows.Forms.TabPage
    Public WithEvents BtnChartvergleichUebernehmen As System.Windows.Forms.Button

    Public WithEvents LvEntwicklungen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Public WithEvents LvKGV As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Public WithEvents LvAnteilseigner As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Public WithEvents LvBeteiligungen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Public WithEvents TxtLink As System.Windows.Forms.TextBox
    Public WithEvents TxtAnbieter As System.Windows.Forms.TextBox
    Public WithEvents LvSchnellNews As System.Windows.Forms.ListView
    Public WithEvents LvNews As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Ribbon, RibbonTab, RibbonPanel and RibbonButton come from the System.Windows.Forms.Ribbon
    ''' library, not from Windows Forms itself.
    ''' </summary>
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RtKursverwaltung As System.Windows.Forms.RibbonTab
    Friend WithEvents RpModul As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbModulBeenden As System.Windows.Forms.RibbonButton
    Friend WithEvents RpEditieren As System.Windows.Forms.RibbonPanel
    Public WithEvents RbNeu As System.Windows.Forms.RibbonButton
    Friend WithEvents RbHinzufuegen As System.Windows.Forms.RibbonButton
    Friend WithEvents RbAendern As System.Windows.Forms.RibbonButton
    Friend WithEvents RbLoeschen As System.Windows.Forms.RibbonButton
    Friend WithEvents RpAktionen As System.Windows.Forms.RibbonPanel
    Friend WithEvents RpHilfe As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbChartVergleich As System.Windows.Forms.RibbonButton
    Friend WithEvents RbImport As System.Windows.Forms.RibbonButton
    Friend WithEvents RbWachstumswerte As System.Windows.Forms.RibbonButton
    Friend WithEvents RbNews As System.Windows.Forms.RibbonButton
    Friend WithEvents RbVotum As System.Windows.Forms.RibbonButton
    Friend WithEvents RpRefresh As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbRefresh As System.Windows.Forms.RibbonButton
    Friend WithEvents RbHilfe As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator1 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonSeparator2 As System.Windows.Forms.RibbonSeparator
    Public WithEvents TpDividende As System.Windows.Forms.TabPage
    Public WithEvents TxtDividendeBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TxtDividendeJahr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TxtDividendeMonat As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LvDividende As System.Windows.Forms.ListView
    Public WithEvents dtpDatumDividende As System.Windows.Forms.DateTimePicker
    Public WithEvents TxtDividendeProvider As System.Windows.Forms.TextBox
    Public WithEvents TxtDividendeLink As System.Windows.Forms.TextBox
    Public WithEvents Label85 As System.Windows.Forms.Label
    Public WithEvents LblDividendeUID As System.Windows.Forms.Label
    Public WithEvents BtnDividendeInternet As System.Windows.Forms.Button
    Public WithEvents TpVerknuepfungen As System.Windows.Forms.TabPage
    Public WithEvents TxtVerknuepfungAktie As System.Windows.Forms.TextBox
    Public WithEvents Label89 As System.Windows.Forms.Label
    Public WithEvents DtpVerknuepfungDatum As System.Windows.Forms.DateTimePicker
    Public WithEvents Label87 As System.Windows.Forms.Label
    Public WithEvents TxtVerknuepfungBemerkung As System.Windows.Forms.TextBox
    Public WithEvents Label88 As System.Windows.Forms.Label
    Public WithEvents LvVerknuepfungenZu As System.Windows.Forms.ListView
    Public WithEvents BtnAktienAuswahl As System.Windows.Forms.Button
    Public WithEvents LbLVerknuepfungUID As System.Windows.Forms.Label
    Public WithEvents LbLVerknuepfungTicker As System.Windows.Forms.Label
    Public WithEvents LbLVerknuepfungWKN As System.Windows.Forms.Label
    Public WithEvents LbLVerknuepfungISIN As System.Windows.Forms.Label
    Public WithEvents BtnVerknuepfungenKursverwaltung As System.Windows.Forms.Button
    Public WithEvents LvVerknuepfungenIn As System.Windows.Forms.ListView
    Public WithEvents BtnVerknuepfungenChartvergleich As System.Windows.Forms.Button
    Public WithEvents CboWaehrungStammdaten As System.Windows.Forms.ComboBox
    Public WithEvents txtNachrichtenWKN As System.Windows.Forms.TextBox
    Public WithEvents TxtKennungWikipedia As System.Windows.Forms.TextBox
    Public WithEvents LblWikipediaEintrag As System.Windows.Forms.Label
    Public WithEvents BtnStammdatenAnmerkungenSchrift As Button
    Public WithEvents BtnSchriftNotizen As Button
    Public WithEvents ChkFavorit As CheckBox
    Public WithEvents cboFilterListe As ComboBox
    Public WithEvents BtnServiceMenueIndexSuchen As Button
    Public WithEvents BtnServiceMenueInfoSuchen As Button
    Public WithEvents BtnServiceMenueWKNSuchen As Button
    Public WithEvents BtnSchliessenSubmenue As Button
    Friend WithEvents Label95 As Label
    Public WithEvents BtnServiceMenueMehrereWerteLoeschen As Button
    Public WithEvents BtnServiceMenueKurszeitraumLoeschenAlle As Button
    Public WithEvents BtnServiceMenueKurszeitraumLoeschen As Button
    Public WithEvents BtnServiceMenueFondsSuchen As Button
    Public WithEvents BtnServiceMenueAktienSuchen As Button
    Public WithEvents BtnServiceMenueAlleWerteSuchen As Button
    Public WithEvents BtnServiceMenueExportKurslisteErstellen As Button
    Public WithEvents BtnServiceMenueWachstumswerteSuchen As Button
    Public WithEvents BtnServiceMenueManuellerImportKurse As Button
    Public WithEvents BtnServiceMenueMarktsegmentExportieren As Button
    Public WithEvents BtnServiceMenueMarktsegmentImportieren As Button
    Public WithEvents BtnServiceMenueSplitsAnpassen As Button
    Public WithEvents BtnServiceMenueKategorieSuchen As Button
    Public WithEvents BtnServiceMenueMarktSuchen As Button
    Public WithEvents BtnServiceMenueTicker2Suchen As Button
    Public WithEvents BtnServiceMenueTickerSuchen As Button
    Public WithEvents BtnServiceMenueSuchnameSuchen As Button
    Public WithEvents BtnServiceMenueISINSuchen As Button
    Public WithEvents btnOnlineAnlegen As Button
    Public WithEvents btnVorgestern As Button
    Public WithEvents btnHeute As Button
    Public WithEvents btnGestern As Button
    Public WithEvents RbAssistent As RibbonButton
    Friend WithEvents RpGrafik As RibbonPanel
    Public WithEvents RbGrafik As RibbonButton

#Region "VariablenUndKonstanten"


    ''' <summary>
    ''' Nothing until assigned. Any member access through it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private pForm As Hauptmenue_MDIForm

    ''' <summary>
    ''' Integer fields start at 0, so 0 is also the value seen before any assignment.
    ''' </summary>
    Private MInt_Aktien_Art As Integer

    'Steuerungsgrößen für das Formular
    Private MBoo_Neusatz_Stamm As Boolean 'Steuert die Neueinfügung des Datensatzes
    ''' <summary>
    ''' Every Boolean field here starts False for each new form instance. Each flag is separate, and
    ''' setting one changes none of the others.
    ''' </summary>
    Private MBoo_Änderung_Kurse As Boolean
    Private MBoo_Änderung_Dividende As Boolean
    Private MBoo_Änderung_Stamm As Boolean
    Private MBoo_Änderung_Info As Boolean
    Private MBoo_Änderung_Nachrichten As Boolean
    Private MBoo_Suchbegriff_aendern As Boolean
    ''' <summary>
    ''' Until assigned, these strings are Nothing, not "". The VB = and &lt;&gt; operators treat
    ''' Nothing as equal to "", but calling a member such as Length or Trim on them throws a
    ''' NullReferenceException.
    ''' </summary>
    Private MStr_Aktiename_Kurse As String
    Private MStr_Aktiename_Info As String
    Private MStr_Aktiename_KurseNummer As String
    Private MBoo_Aktie_suchen As Boolean 'Aktiename hat sich geändert, Suchfunktion in ListBox durchführen
    Private MBoo_Grafik_anzeigen As Boolean
    Private MStr_AlterName As String
    Private MBoo_Berechnung_vorbei As Boolean 'MBoo_Berechnung_vorbei gibt an, ob die Werte AbstandTageMonatJahr und Vorjahr zurückgesetzt werden müssen
    Private MBoo_Form_in_Aufbau As Boolean

#End Region
End Class
