Imports FIMAN
Imports System.Security.AccessControl
Imports FENROLOR.FENROLOR_APP_CODE
Imports FENROLOR.FENROLOR_APP_GLOBALS
Imports FENROLOR.FENROLOR_LogFehler
Imports FENROLOR.FENROLOR_STAMMDATEN
Imports FENROLOR.FENROLORApplicatioLogFehler

Imports System.Data.OleDb
Imports System.ServiceModel.Security

Namespace Global.FENROLOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Buchen_EingabePrivat
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents, so any handler with a Handles clause is detached and
    ''' reattached automatically whenever one of these fields is given a new control. Hand edits to
    ''' this list may be overwritten the next time the Forms Designer regenerates the class.
    ''' </summary>
    Friend WithEvents panBuchen_Uebersicht As System.Windows.Forms.Panel
    Friend WithEvents BtnWeiterAuswahl As System.Windows.Forms.Button
    Friend WithEvents BtnAbbrechenBuchen As System.Windows.Forms.Button
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents panBuchungDetails As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1a As System.Windows.Forms.Label
    Friend WithEvents cboKontoHaben_Erstellung As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung18 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung16 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung17 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung15 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung11 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboKontoSoll_Erstellung As System.Windows.Forms.ComboBox
    Friend WithEvents Label5a As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents btnHaben As System.Windows.Forms.Button
    Friend WithEvents btnSoll As System.Windows.Forms.Button
    Friend WithEvents TxtBuchungsText3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuchungsText2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuchungsText1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBuchungsBetrag As System.Windows.Forms.TextBox
    Friend WithEvents OP_Ansicht As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdresse As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Text10 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdresseSchluessel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btmOhneOP As System.Windows.Forms.Button
    Friend WithEvents btnOPBuchen As System.Windows.Forms.Button
    Friend WithEvents btnTerminverwaltung As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtOPBeleg As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Command12 As System.Windows.Forms.Button
    Friend WithEvents Command11 As System.Windows.Forms.Button
    Friend WithEvents BtnBelegnummerEinzelbeleg As System.Windows.Forms.Button
    Friend WithEvents Command4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOP As System.Windows.Forms.Button
    Friend WithEvents panBisherigeBuchungen As System.Windows.Forms.Panel
    Friend WithEvents panDoppelbuchung As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The booking rows come as sets of eight numbered 0 to 7: Combo_S, Betrag_S, Combo_H,
    ''' Betrag_H, ZusatzText_3, TxtAdresseSchluessel and BtnAdresse. ZusatzText_30 to ZusatzText_37
    ''' belong to rows 0 to 7 by their last digit. Rows are declared out of order (0, 3, 2, 1, then
    ''' 7, 6, 5, 4), so any code that walks the rows must match them by suffix, not by their
    ''' position in this list.
    ''' </summary>
    Friend WithEvents ZusatzText_30 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_H0 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_S0 As System.Windows.Forms.TextBox
    Friend WithEvents Combo_H0 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_S0 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnBelegnummer As System.Windows.Forms.Button
    Friend WithEvents btnKalender As System.Windows.Forms.Button
    Friend WithEvents Label10a As System.Windows.Forms.Label
    Friend WithEvents txtBeleg As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnBuchen As System.Windows.Forms.Button
    Friend WithEvents btnZurueck As System.Windows.Forms.Button
    Friend WithEvents Bezeichnung25 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtText2 As System.Windows.Forms.TextBox
    Friend WithEvents txtText1 As System.Windows.Forms.TextBox
    Friend WithEvents ZusatzText_33 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_H3 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_S3 As System.Windows.Forms.TextBox
    Friend WithEvents Combo_H3 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_S3 As System.Windows.Forms.ComboBox
    Friend WithEvents ZusatzText_32 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_H2 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_S2 As System.Windows.Forms.TextBox
    Friend WithEvents Combo_H2 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_S2 As System.Windows.Forms.ComboBox
    Friend WithEvents ZusatzText_31 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_H1 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_S1 As System.Windows.Forms.TextBox
    Friend WithEvents Combo_H1 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_S1 As System.Windows.Forms.ComboBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DtpDatum_Buchen As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTermin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents ZusatzText_37 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_H7 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_S7 As System.Windows.Forms.TextBox
    Friend WithEvents Combo_H7 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_S7 As System.Windows.Forms.ComboBox
    Friend WithEvents ZusatzText_36 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_H6 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_S6 As System.Windows.Forms.TextBox
    Friend WithEvents Combo_H6 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_S6 As System.Windows.Forms.ComboBox
    Friend WithEvents ZusatzText_35 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_H5 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_S5 As System.Windows.Forms.TextBox
    Friend WithEvents Combo_H5 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_S5 As System.Windows.Forms.ComboBox
    Friend WithEvents ZusatzText_34 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_H4 As System.Windows.Forms.TextBox
    Friend WithEvents Betrag_S4 As System.Windows.Forms.TextBox
    Friend WithEvents Combo_H4 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_S4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboWaehrungEB As System.Windows.Forms.ComboBox
    Friend WithEvents cboWaehrungDB As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAdresse5 As System.Windows.Forms.Button
    Friend WithEvents BtnAdresse6 As System.Windows.Forms.Button
    Friend WithEvents BtnAdresse7 As System.Windows.Forms.Button
    Friend WithEvents BtnAdresse3 As System.Windows.Forms.Button
    Friend WithEvents BtnAdresse4 As System.Windows.Forms.Button
    Friend WithEvents BtnAdresse2 As System.Windows.Forms.Button
    Friend WithEvents BtnAdresse1 As System.Windows.Forms.Button
    Friend WithEvents BtnAdresse0 As System.Windows.Forms.Button
    Friend WithEvents TxtAdresseSchluessel7 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresseSchluessel6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresseSchluessel5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresseSchluessel4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresseSchluessel3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresseSchluessel2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresseSchluessel1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdresseSchluessel0 As System.Windows.Forms.TextBox
    Friend WithEvents PanBuchen As System.Windows.Forms.Panel
    Friend WithEvents CbTerminBuchen As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboKontoHaben_Ausgleich As System.Windows.Forms.ComboBox
    Friend WithEvents cboKontoSoll_Ausgleich As ComboBox
    ''' <summary>
    ''' The nine ColumnHeader fields below give this list nine columns. For a ListView, an item's
    ''' own Text fills the first column and SubItems(1) to SubItems(8) fill the rest.
    ''' </summary>
    Friend WithEvents LvLetzteBuchungen As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents BtnLink As Button
    Friend WithEvents TxtBeschreibung As TextBox
    Friend WithEvents TxtLink As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents TxtTitel As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents LblPfad As Label

    ''' <summary>
    ''' At class level, Dim means the same as Private.
    ''' </summary>
    Dim tp As TabPage

	''' <summary>
	''' Holds Nothing until it is assigned, so it cannot be used before then.
	''' </summary>
	Private pForm As Hauptmenue_MDIForm

	Private MInt_Umsatzsteuer_Art As Integer
	Private MInt_OP As Integer
	''' <summary>
	''' If this constant is used as an array bound, a bound of 0 declares one element at index 0,
	''' not an empty array.
	''' </summary>
	Private Const MCon_max_Konto As Integer = 0
	''' <summary>
	''' The String fields start as Nothing, not "". VB's = treats Nothing as equal to "", but
	''' calling a member such as .Length or .Trim on an unset field throws.
	''' </summary>
	Private MStr_OffenePosten_Straße As String
	Private MStr_OffenePosten_Ort As String
	Private MStr_OffenePosten_Telefon As String
	Private MStr_OffenePosten_Telefax As String
	Private MStr_OffenePosten_KundenNummer As String
	Private MStr_OffenePosten_Bemerkung As String
	Private MStr_OffenePosten_Titel As String
	Private MStr_OffenePosten_Schluessel As String
	Private MStr_OffenePosten_PLZ As String
	Private MStr_OffenePosten_Nr As String
	Private MInt_Buchungs_Art As Integer
	''' <summary>
	''' These five arrays have no bounds and stay Nothing until a ReDim. UBound, For Each or
	''' indexing before then throws, and ReDim without Preserve discards any values already stored.
	''' </summary>
	Private MDou_Betrag_SO() As Double
	Private MDou_Betrag_HA() As Double
	Private MStr_sp_s() As String
	Private MStr_sp_h() As String
	Private MStr_TextZeile() As String
	''' <summary>
	''' The Integer fields start at 0, so 0 cannot tell "never set" apart from a real value of 0.
	''' </summary>
	Private MInt_neue_Buchung As Integer
	Private MInt_M As Integer
	Private MInt_ok As Integer
	Private MInt_Steuer_Art As Integer
	Private MStr_SteuerKonto_Haben As String
	Private MStr_SteuerKonto_Soll As String
	''' <summary>
	''' This tax amount is kept as text while the other amounts are Double. CDbl follows the current
	''' culture: "1,50" becomes 1.5 under German settings but 150 under English ones.
	''' </summary>
	Private MStr_Steuer_Betrag As String
	Private MStr_GliederungsArt As String
	''' <summary>
	''' Double stores binary fractions, so 0.1 + 0.2 gives 0.30000000000000004. Comparing a debit
	''' total with a credit total using = can therefore report a difference of a tiny fraction.
	''' Round both to two decimal places before comparing.
	''' </summary>
	Private MDou_Betrag_Soll As Double
	Private MDou_Betrag_Haben As Double
	Private so1 As String
	Private so2 As String
	Private MInt_Ansicht As Integer
	Private MStr_T1 As String
	Private MStr_T2 As String
	Private MStr_T3 As String
	Private MStr_GliederungsPunkt As String
	''' <summary>
	''' Starts as False.
	''' </summary>
	Private MBoo_Berechnung_laeuft As Boolean

End Class
End Namespace
