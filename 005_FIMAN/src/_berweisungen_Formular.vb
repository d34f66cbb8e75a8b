Imports FIMAN_Bankleitzahlen
Imports FIMAN.ObjektFassade
Imports FIMAN_PrintListViewVB
Imports HBCINet.Net2003
Imports System.Data.SqlClient
Imports System.Web
Imports System.Threading
Imports FIMANKonstante
Imports System.Web.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields. Assigning another control to a field
    ''' moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents PanVerbindungAufbauen As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents txtTAN As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtCustomerID As TextBox
    Friend WithEvents txtBankCode As TextBox
    Friend WithEvents txtUserID As TextBox
    Friend WithEvents CbKontonummer As ComboBox
    Friend WithEvents CbBankverbindung As ComboBox
    Friend WithEvents Labellalal As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Image12 As PictureBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents PanUebersicht As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label1b As Label
    Friend WithEvents PanUeberweisung As Panel
    Friend WithEvents FensterAusgabe1 As Panel
    Friend WithEvents Label2a As Label
    Friend WithEvents Picture2 As Panel
    Friend WithEvents txtEmpfaengerBLZ As TextBox
    Friend WithEvents txtEmpfaenger As TextBox
    Friend WithEvents txtBLZAuftraggeber As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents DTPTerminDatum As DateTimePicker
    Friend WithEvents cboVerfahren As ComboBox
    Friend WithEvents cboKreditinstitutAuftraggeber As ComboBox
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Währung As ComboBox
    Friend WithEvents befehl8 As Button
    Friend WithEvents btnKontoHaben As Button
    Friend WithEvents CboKontoHaben_Erstellung As ComboBox
    Friend WithEvents CboKontoSoll_Erstellung As ComboBox
    Friend WithEvents chkTransaktionDurchfuehren As CheckBox
    Friend WithEvents cboKontoAuftraggeber As ComboBox
    Friend WithEvents Command2 As Button
    Friend WithEvents chkBuchungBeiUeberweisungDurchfuehren As CheckBox
    Friend WithEvents btnAuftraggeber_IBAN As Button
    ''' <summary>
    ''' This is a separate control from CbKontonummer and CbKontoNummer_letzterKontoauszug despite
    ''' the near-identical names.
    ''' </summary>
    Friend WithEvents cboKontoNummer As ComboBox
    Friend WithEvents CbKontoNummer_letzterKontoauszug As ComboBox
    Friend WithEvents btnHBCIVersion As Button
    Friend WithEvents btnBICEmpfaenger As Button
    Friend WithEvents panBBAN As Panel
    Friend WithEvents panIBAN As Panel
    Friend WithEvents chkSepaSammelueberweisung As CheckBox
    Friend WithEvents lbProtokoll As ListBox
    Friend WithEvents lbBuchung As Label
    Friend WithEvents panEmpfaenger As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents CbTerminBuchen As CheckBox
    Friend WithEvents DtpOPTermin As DateTimePicker
    Friend WithEvents CboKontoHaben_Ausgleich As ComboBox
    Friend WithEvents CboKontoSoll_Ausgleich As ComboBox
    Friend WithEvents LvAusstehendeUeberweisungen As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents LvDurchzufuehrendeUeberweisungen As ListView
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents ColumnHeader23 As ColumnHeader
    Friend WithEvents ColumnHeader24 As ColumnHeader
    Friend WithEvents ColumnHeader25 As ColumnHeader
    Friend WithEvents ColumnHeader26 As ColumnHeader
    Friend WithEvents ColumnHeader27 As ColumnHeader
    Friend WithEvents ColumnHeader28 As ColumnHeader
    Friend WithEvents ColumnHeader29 As ColumnHeader
    Friend WithEvents ColumnHeader30 As ColumnHeader
    Friend WithEvents ColumnHeader31 As ColumnHeader
    Friend WithEvents ColumnHeader32 As ColumnHeader
    Friend WithEvents ColumnHeader33 As ColumnHeader
    Friend WithEvents ColumnHeader34 As ColumnHeader
    Friend WithEvents ColumnHeader35 As ColumnHeader
    Friend WithEvents ColumnHeader36 As ColumnHeader
    Friend WithEvents LvKontouebersicht As ListView
    Friend WithEvents ColumnHeader37 As ColumnHeader
    Friend WithEvents ColumnHeader38 As ColumnHeader
    Friend WithEvents ColumnHeader39 As ColumnHeader
    Friend WithEvents ColumnHeader40 As ColumnHeader
    Friend WithEvents ColumnHeader41 As ColumnHeader
    Friend WithEvents ColumnHeader42 As ColumnHeader
    ''' <summary>
    ''' Differs from LvAusstehendeUeberweisungen only in its second letter. The two are separate
    ''' controls, so code written for one does not affect the other.
    ''' </summary>
    Friend WithEvents LwAusstehendeUeberweisungen As ListView
    Friend WithEvents ColumnHeader43 As ColumnHeader
    Friend WithEvents ColumnHeader44 As ColumnHeader
    Friend WithEvents ColumnHeader45 As ColumnHeader
    Friend WithEvents btnLetztenKontoauszugAnzeigen As Button
    Friend WithEvents BtnDepotauszugAnzeigen As Button
    Friend WithEvents ColumnHeader46 As ColumnHeader
    Friend WithEvents BtnDokumentHinzufuegen As Button
    Friend WithEvents PagDokument As TabPage
    Friend WithEvents BtnDokumentSave As Button
    Friend WithEvents BtnLink As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents ColumnHeader47 As ColumnHeader
    Friend WithEvents LvProtokoll As ListView
    Friend WithEvents ChZeile As ColumnHeader
    Friend WithEvents ChCode As ColumnHeader
    Friend WithEvents ChProtokoll As ColumnHeader
    Friend WithEvents PagKostenverteilung As TabPage
    Friend WithEvents Label19 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents LbLAdresse As Label
    Friend WithEvents TxtKontoauszugNeueUmsaetze As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ChkHBCI_HKKAZ As CheckBox
    Friend WithEvents ChkHBCI_HKWPD As CheckBox
    Friend WithEvents ChkHBCI_HKCCM As CheckBox
    Friend WithEvents ChkHBCI_HKSAL As CheckBox
    Friend WithEvents ChkHBCI_HKCAN As CheckBox
    Friend WithEvents PagSteuern As TabPage
    Friend WithEvents ChkHBCI_HKKAN As CheckBox
    Friend WithEvents sevMonitor As CheckBox

#Region " Konstanten "

    ' Falsche Zeichen im Verwendungszweck, Empfängerbezeichnung der Sammlerbuchung

#End Region

#Region " Felder "

    Private pForm As Hauptmenue_MDIForm
    ''' <summary>
    ''' Shared, so there is one slot for all instances of this form, not one per window.
    ''' </summary>
    Private Shared m_MainForm As Überweisungen_Formular

    ''' <summary>
    ''' The same Double rounding applies here. Dim at class level declares a Private field, the same
    ''' as the Private keyword used elsewhere in this class.
    ''' </summary>
    Dim MDou_Summe As Double

    Dim MBoo_Kennwort_HBCI_abgefragt As Boolean
    Private mlHBCIVersion As Long
    Private MInt_HBCI_Version As Integer
    Private MInt_HBCI_Sprache As Integer

#End Region

#Region "Mouse Move"

    Dim MBoo_DragFlag As Boolean
    ''' <summary>
    ''' Long is 64-bit in VB.NET, so Integer mouse coordinates widen into it without loss.
    ''' </summary>
    Dim MemX As Long
    Dim MemY As Long

#End Region

    Dim MInt_Feld_Nr As Integer
    Dim MInt_aendern As Integer

    ''' <summary>
    ''' Kept as a number rather than a Color, so it must be converted before it can be assigned to a
    ''' control's color property.
    ''' </summary>
    Dim MLon_RahmenFarbe_Normal As Long
    Dim MLon_RahmenFarbe_Klick As Long

    Dim MInt_AssistentenTitel_Window As Integer

    Dim MInt_ANZ_Datensätze As Integer

#Region "Kontrolle"
    ''' <summary>
    ''' Amounts in a Double are binary fractions, so 0.10 + 0.20 gives 0.30000000000000004. Compare
    ''' or print this sum only after rounding to cents.
    ''' </summary>
    Dim MDou_Summe_Beträge As Double
    ''' <summary>
    ''' A Double holds whole numbers exactly only up to 2^53, about 9.0e15. With 10-digit account
    ''' numbers, that is roughly 900,000 additions before the last digits of this sum can be lost.
    ''' </summary>
    Dim MDou_Summe_Kontonummern As Double
    Dim MDou_Summe_BLZ As Double
#End Region

    ''' <summary>
    ''' A public field, not a property: any code can set it, and no event reports the change.
    ''' </summary>
    Public GBoo_Überweisungen_geladen As Boolean

#Region "Dateien-Namen"
    ''' <summary>
    ''' Holds a bare file name; no directory or extension is part of the value.
    ''' </summary>
    Private Const MCStr_Überweisungs_Datei As String = "DTAUS0"
#End Region

#Region "Konstante Werte"
    ''' <summary>
    ''' Only uppercase letters, digits, space and the listed punctuation are in this set. Lowercase
    ''' text and umlauts fail a check against it unless they are converted first.
    ''' </summary>
    Private Const MCStr_OK_Zeichen As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789 .,&-/+*%"
#End Region

    Dim MStr_Datum As String
    Dim MInt_Update_Zaehler As Integer

    Dim MBoo_Berechnung_läuft As Boolean

    Dim MFor_ModulAnzeige As Formular

    Dim MBoo_AenderungsModus As Boolean

    ''' <summary>
    ''' Sort column of the transfer list; starts with the standard order, as the depot's does.
    ''' </summary>
    Dim MStr_Sortierung As String = Konstanten.UeberweisungSortierung_Standard

    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread. A plain Boolean without locking is
    ''' enough as long as every read and write happens on that thread.
    ''' </summary>
    Private m_fInTimerCall As Boolean

End Class
