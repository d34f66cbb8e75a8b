' Declares the fields of a Windows Forms posting-entry form: its controls and the private state
' the class keeps between events. It has no methods, so nothing runs here; the declarations only
' fix each member's name, type and access. The controls fall into groups: the single-posting and
' double-posting tabs, split rows 5 to 8 with their labels, address and open-item inputs for each
' posting view, two booking list views, and the document, cached-entry, cost and tax tabs. The
' state fields are private and hold whatever values the class's methods assign to them.
Imports FIMANFassade
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method with a Handles clause naming this field receive the control's
    ''' events, and assigning a new control to the field moves those handlers to it. Friend makes
    ''' each control reachable from any code in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents Text18 As System.Windows.Forms.TextBox
    Friend WithEvents Text19 As System.Windows.Forms.TextBox
    Friend WithEvents Text16 As System.Windows.Forms.TextBox
    Friend WithEvents Check3 As System.Windows.Forms.CheckBox
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DateTimePicker's Value always holds a date and is never empty, so an unset date can only
    ''' be told apart through Checked when ShowCheckBox is on.
    ''' </summary>
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAdresse As System.Windows.Forms.Button
    Friend WithEvents lblAdressenKurzzeichen As System.Windows.Forms.Label
    Friend WithEvents btnOP As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents btnRechner As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnHilfe As System.Windows.Forms.Button
    ''' <summary>
    ''' The two tab controls are separate, so the selected page in one has no effect on the selected
    ''' page in the other.
    ''' </summary>
    Friend WithEvents QTCBuchungen As System.Windows.Forms.TabControl
    Friend WithEvents pagEinzelbuchungen As System.Windows.Forms.TabPage
    Friend WithEvents pagDoppelbuchungen As System.Windows.Forms.TabPage
    Friend WithEvents QTCVorbuchungen As System.Windows.Forms.TabControl
    Friend WithEvents pagVorbuchen As System.Windows.Forms.TabPage
    Friend WithEvents pagUmsatzsteuer As System.Windows.Forms.TabPage
    Friend WithEvents pagBuchungsart As System.Windows.Forms.TabPage
    Friend WithEvents panBuchung As System.Windows.Forms.Panel
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents lblDatum As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    ''' <summary>
    ''' These four text boxes are the extra-text field for split rows 5 to 8, one per row, matching
    ''' the number at the end of each name.
    ''' </summary>
    Friend WithEvents txtZusatzText3_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtZusatzText3_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtZusatzText3_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtZusatzText3_8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This block holds rows 5 to 8 of the split posting, in mixed order. Together with rows 1 to 4
    ''' above, each of the five control kinds has exactly eight members.
    ''' </summary>
    Friend WithEvents cbKontoSoll5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Declaration order has no effect at run time. Here, only the number at the end of each name
    ''' ties a Soll or Haben amount or account control to its row.
    ''' </summary>
    Friend WithEvents txtBetragHaben5 As System.Windows.Forms.TextBox
    Friend WithEvents cbKontoSoll6 As System.Windows.Forms.ComboBox
    Friend WithEvents txtBetragHaben6 As System.Windows.Forms.TextBox
    Friend WithEvents txtBetragHaben7 As System.Windows.Forms.TextBox
    Friend WithEvents txtBetragHaben8 As System.Windows.Forms.TextBox
    Friend WithEvents txtBetragSoll7 As System.Windows.Forms.TextBox
    Friend WithEvents cbKontoSoll8 As System.Windows.Forms.ComboBox
    Friend WithEvents txtBetragSoll8 As System.Windows.Forms.TextBox
    Friend WithEvents cbKontoSoll7 As System.Windows.Forms.ComboBox
    Friend WithEvents txtBetragSoll6 As System.Windows.Forms.TextBox
    Friend WithEvents cbKontoHaben8 As System.Windows.Forms.ComboBox
    Friend WithEvents txtBetragSoll5 As System.Windows.Forms.TextBox
    Friend WithEvents cbKontoHaben7 As System.Windows.Forms.ComboBox
    Friend WithEvents cbKontoHaben5 As System.Windows.Forms.ComboBox
    Friend WithEvents cbKontoHaben6 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These twenty labels cover rows 8 down to 5, with five per row: extra text, Haben amount,
    ''' Haben account, Soll amount and Soll account, in that order within each row.
    ''' </summary>
    Friend WithEvents lblDBZusatzText3_8 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragHaben8 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoHaben8 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragSoll8 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoSoll8 As System.Windows.Forms.Label
    Friend WithEvents lblDBZusatzText3_7 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragHaben7 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoHaben7 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragSoll7 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoSoll7 As System.Windows.Forms.Label
    Friend WithEvents lblDBZusatzText3_6 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragHaben6 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoHaben6 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragSoll6 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoSoll6 As System.Windows.Forms.Label
    Friend WithEvents lblDBZusatzText3_5 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragHaben5 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoHaben5 As System.Windows.Forms.Label
    Friend WithEvents lblDBBetragSoll5 As System.Windows.Forms.Label
    Friend WithEvents lblDBKontoSoll5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The single-posting view and the double-posting view each have their own currency combo box,
    ''' so a change to one does not show up in the other.
    ''' </summary>
    Friend WithEvents cboWaehrungEB As System.Windows.Forms.ComboBox
    Friend WithEvents cboWaehrungDB As System.Windows.Forms.ComboBox
    Friend WithEvents txtAdresseSchluessel As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DtpOPTermin As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' This panel and the double-posting address key, address button, date picker and booking check
    ''' box are separate controls from txtAdresseSchluessel, btnAdresse, DtpOPTermin and
    ''' CbTerminBuchen. A value entered in one view therefore does not appear in the other unless
    ''' code copies it across.
    ''' </summary>
    Friend WithEvents panOpDoppelbuchung As System.Windows.Forms.Panel
    Friend WithEvents DtpOpDatumDoppelbuchung As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtAdresseSchluesselDoppelbuchung As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdresseDoppelbuchung As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CbTerminBuchen As System.Windows.Forms.CheckBox
    Friend WithEvents CbTerminBuchenDoppelbuchung As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents panForm As System.Windows.Forms.Panel
    Friend WithEvents CboKontoSollAusgleich As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CboKontoHabenAusgleich As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnRefreshVorbuchen As System.Windows.Forms.Button
    ''' <summary>
    ''' This list view has column headers 10 to 18, nine in all. In Details view, sub-items beyond
    ''' the number of columns are not shown.
    ''' </summary>
    Friend WithEvents LvDatumsBuchungen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Column headers 1 to 9 belong to this list view, so the two list views have the same number
    ''' of columns but share no header objects.
    ''' </summary>
    Friend WithEvents LvLetzteBuchungen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabAdresseDokument As System.Windows.Forms.TabControl
    Friend WithEvents PagAdresse As System.Windows.Forms.TabPage
    Friend WithEvents PagDokument As System.Windows.Forms.TabPage
    Friend WithEvents BtnLink As System.Windows.Forms.Button
    Friend WithEvents TxtBeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents TxtLink As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtTitel As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PagZwischengespeichert As System.Windows.Forms.TabPage
    Friend WithEvents LbZwischengespeichert As System.Windows.Forms.ListBox
    Friend WithEvents LblZwischengespeichert As System.Windows.Forms.Label
    Friend WithEvents BtnZwischenspeichernLoeschen As System.Windows.Forms.Button
    ''' <summary>
    ''' Unqualified names such as TabPage and ComboBox resolve through the file's and project's
    ''' imports. They name the same types as the fully qualified declarations above only if those
    ''' imports lead to System.Windows.Forms.
    ''' </summary>
    Friend WithEvents PagKostenverteilung As TabPage
    Friend WithEvents CbAusgabeArt As ComboBox
    Friend WithEvents CbObjekt As ComboBox
    Friend WithEvents CbKostenart As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents PicSummenFalschDoppelbuchung As PictureBox
    Friend WithEvents LblPfad As Label
    Friend WithEvents PagSteuern As TabPage
    Friend WithEvents ChkSteuerrelevanz As CheckBox
    Friend WithEvents CboSteuerrelevanzKategorie As ComboBox
    Friend WithEvents LbVorbuchen As ListBox

    ''' <summary>
    ''' Reference fields from here on start as Nothing. Integer fields start at 0, and Boolean
    ''' fields start as False, until code assigns them.
    ''' </summary>
    Private tp As TabPage
    Private pForm As Hauptmenue_MDIForm
    Private MInt_Umsatzsteuer_Art As Integer
    Private MInt_Offene_Posten_Art As Integer
    ''' <summary>
    ''' These are two independent flags, so one being True says nothing about the other.
    ''' </summary>
    Private MBoo_Buchung_ok1 As Boolean
    Private MBoo_Buchung_ok2 As Boolean
    Private MBoo_neue_Buchung As Boolean
    Private MInt_Steuer_Art As Integer
    Private MStr_GliederungsPunkt As String
    Private MPag_Ansicht As TabPage
    Private MBoo_AssistentAnzeigen As Boolean
    Private MBoo_KontenplanAnzeigen As Boolean
    Private MInt_AssistentenTitel_Window As Integer
    ''' <summary>These lists and tp are created in Sub New (FENROLOR/Buchen_Eingabe.vb).</summary>
    Private Option1 As Generic.List(Of RadioButton)
    Private Text_3 As Generic.List(Of TextBox)
    ''' <summary>
    ''' List indexes start at 0, while the split-row control names start at 1. If the lists are
    ''' filled in row order, row 1 sits at index 0 and row 8 at index 7.
    ''' </summary>
    Private Betrag_S As Generic.List(Of TextBox)
    Private Betrag_H As Generic.List(Of TextBox)
    Private Combo_S As Generic.List(Of ComboBox)
    Private Combo_H As Generic.List(Of ComboBox)
    ''' <summary>
    ''' This radio-button list starts as Nothing like the others, so it needs the same creation
    ''' before any Add or index.
    ''' </summary>
    Private Option3D1 As Generic.List(Of RadioButton)
    ''' <summary>
    ''' The next three Boolean fields start as False, so any check on them reads False until code
    ''' sets them.
    ''' </summary>
    Private MBoo_Berechnung_laeuft As Boolean
    Private MBoo_BuchenErlaubt As Boolean
    Private MBoo_UeberweisenErlaubt As Boolean

    ''' <summary>
    ''' These integers start at 0, so a 0 read before any assignment looks the same as a 0 that was
    ''' set on purpose.
    ''' </summary>
    Private MInt_KontenKlasse As Integer
    Private MInt_KontenZeile As Integer
    Private MInt_Vorbuchung_gewaehlt As Integer

    ''' <summary>
    ''' This string starts as Nothing, not as an empty string, until a value is assigned.
    ''' </summary>
    Private _selectedMenuItem As String
    ''' <summary>
    ''' ReadOnly means this field can only be assigned in its declaration or in a constructor of
    ''' this class. It has no initializer here, so it stays Nothing unless a constructor assigns it.
    ''' It cannot be replaced later.
    ''' </summary>
    Private ReadOnly collectionRoundMenuStrip As ContextMenuStrip

End Class
