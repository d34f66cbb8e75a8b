Imports FIMANFassade
Imports ObteNix
Imports FIMANKonstante
Imports FIMANHelper

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Mandanten_Auswahl
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses can attach to them. Assigning
    ''' another control to a field moves its handlers to the new control, and renaming a field must
    ''' be matched in every Handles clause.
    ''' </summary>
    Friend WithEvents PanProfiMandantWaehlen As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanProfiMandantAnzeigen As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TxtAnmerkungen As System.Windows.Forms.TextBox
    Friend WithEvents TxtPfad As System.Windows.Forms.TextBox
    Friend WithEvents TxtBenutzer As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanProfiMandantJahr As System.Windows.Forms.Panel
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while nothing is selected, so both lists
    ''' have to be checked before their selection is read.
    ''' </summary>
    Friend WithEvents LbJahreProfi As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LbMandantenProfi As System.Windows.Forms.ListBox
    Friend WithEvents btnWeiterAssistent As System.Windows.Forms.Button
    Friend WithEvents PanProfiMandantInfo As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Same Decimal Value and range rule as nudJahr.
    ''' </summary>
    Friend WithEvents Text5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolTip and HelpProvider keep their texts per control inside the provider, not on the
    ''' controls.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PfadInfo As System.Windows.Forms.Label
    Friend WithEvents PfadInfo2 As System.Windows.Forms.Label
    Friend WithEvents PanEinsteigerAssistent As System.Windows.Forms.Panel
    Friend WithEvents PanEinsteigerMandantWaehlen As System.Windows.Forms.Panel
    Friend WithEvents PanEinsteigerBenutzeranzeige As System.Windows.Forms.Panel
    Friend WithEvents lblAnmerkungen As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblBenutzername As System.Windows.Forms.Label
    Friend WithEvents lblPfad As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PfadInfo3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnZurueck As System.Windows.Forms.Button
    Friend WithEvents btnWeiter As System.Windows.Forms.Button
    Friend WithEvents btnLoeschen As System.Windows.Forms.Button
    Friend WithEvents btnAendern As System.Windows.Forms.Button
    Friend WithEvents PanProfi As System.Windows.Forms.Panel
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents PanEinsteiger As System.Windows.Forms.Panel
    Friend WithEvents CbBenutzerAssistentFortgeschrittene As System.Windows.Forms.CheckBox
    Friend WithEvents PanEinsteigerJahrWaehlen As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a Decimal. Setting it below Minimum or above Maximum throws an
    ''' ArgumentOutOfRangeException, so a year has to be checked against the range before it is
    ''' assigned.
    ''' </summary>
    Friend WithEvents nudJahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOeffnen As System.Windows.Forms.Button
    Friend WithEvents btnAnlegen As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnHeute As System.Windows.Forms.Button
    Friend WithEvents LblMandantenAuswahlInfo As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents LbLAktivitaetenInfo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDatenbankName As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblDatenbankServer As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblDatenbankArt As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnServer As System.Windows.Forms.Button
    Friend WithEvents btnHilfe As System.Windows.Forms.PictureBox
    Friend WithEvents lblSQLServerUserPW As System.Windows.Forms.Label
    Friend WithEvents lblSQLServerUsername As System.Windows.Forms.Label
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    ''' <summary>
    ''' The icon shows in the notification area while Visible is True and can linger there unless it
    ''' is hidden or disposed when the form closes.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Ribbon, RibbonTab, RibbonPanel and RibbonButton come from the Ribbon library, not from
    ''' Windows Forms itself.
    ''' </summary>
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents BtnProfiAssistent As RibbonButton
    Friend WithEvents BtnProfiAendern As RibbonButton
    Friend WithEvents BtnProfiLoeschen As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents BtnProfiDemo As RibbonButton
    Friend WithEvents BtnProfiHilfe As RibbonButton
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents BtnModul As RibbonButton
    Friend WithEvents LvBenutzer As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents BtnAbbrechen As Button
    Friend WithEvents LvProtokoll As ListView
    Friend WithEvents ChZeile As ColumnHeader
    Friend WithEvents ChCode As ColumnHeader
    Friend WithEvents ChProtokoll As ColumnHeader
    Friend WithEvents PanInfo As Panel
    Friend WithEvents Label16 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PanAnlegenMetro As Panel
    Friend WithEvents LblAnlegenText As Label
    Friend WithEvents LblAnlegenTitel As Label
    Friend WithEvents PicAnlegen As PictureBox
    Friend WithEvents PanFortsetzenMetro As Panel
    Friend WithEvents LblFortsetzenText As Label
    Friend WithEvents LblFortsetzenTitel As Label
    Friend WithEvents PicFortsetzen As PictureBox
    Friend WithEvents PanDemoKopieren As Panel
    Friend WithEvents LblDemoText As Label
    Friend WithEvents LblDemoTitel As Label
    Friend WithEvents LblPfeilZurueck As Label
    Friend WithEvents RibbonPanel4 As RibbonPanel
    Friend WithEvents RibbonTab2 As RibbonTab
    Friend WithEvents PicDemo As PictureBox
    Friend WithEvents chkSQLServerintegrierteSicherheit As CheckBox
    Friend WithEvents LbBuchungsjahre As ListBox
    Friend WithEvents LbFehlerliste As ListBox

    Private MInt_NR As Integer
    Private MBoo_Save As Boolean
    Private MInt_aendern As Integer
    ''' <summary>
    ''' A Const is compiled into each use, so changing it takes effect only after every use is
    ''' rebuilt.
    ''' </summary>
    Private Const CInt_Jahr_Max As Integer = 50
    Private MInt_Jahr_Anzahl As Integer
    ''' <summary>
    ''' Booleans start as False, so none of these four menus counts as added until a flag is set.
    ''' </summary>
    Private MBoo_Menue_aendern_hinzugefuegt As Boolean 'Für erfahrenen Benutzer - Menü von Fortgeschrittene auf Profi - angelegt, um es wieder zu löschen
    Private MBoo_Menue_loeschen_hinzugefuegt As Boolean 'Für erfahrenen Benutzer - Menü von Fortgeschrittene auf Profi - angelegt, um es wieder zu löschen
    Private MBoo_Menue_aendern2_hinzugefuegt As Boolean  'Für erfahrene Benutzer - Menü von Einsteiger auf Profi - angelegt, um es wieder zu löschen
    Private MBoo_Menue_loeschen2_hinzugefuegt As Boolean 'Für erfahrene Benutzer - Menü von Einsteiger auf Profi - angelegt, um es wieder zu löschen
    Private MInt_BenutzerWahl As Integer 'Einsteiger, Fortgeschritten, Profi-Benutzer
    ''' <summary>
    ''' Both SQLDatenbank fields start as Nothing; any member access before assignment throws.
    ''' </summary>
    Private MSQLServer As SQLDatenbank
    Private MSQLServer_aendern As SQLDatenbank
    Private MInt_Mandant_Nr As Integer
    ''' <summary>
    ''' Starts as False, so nothing counts as cancelled until it is set.
    ''' </summary>
    Private mAbbruch As Boolean
End Class
