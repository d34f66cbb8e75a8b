Imports FIMAN.FIN
Imports FIMAN.Konstanten
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports Microsoft.VisualBasic.FileIO.FileSystem

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Immobilien_Verwaltung
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label91 As Label
    Friend WithEvents CboZaehlerArt As ComboBox
    Friend WithEvents Label89 As Label
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents PanDokumente As Panel
    Friend WithEvents ScDokument As SplitContainer
    Friend WithEvents CboSkalierung As ComboBox
    Friend WithEvents LbDokumente As ListBox
    Friend WithEvents TabDokument As TabControl
    Friend WithEvents PagDokumentNeu As TabPage
    Friend WithEvents LblPfad As Label
    Friend WithEvents BtnLink As Button
    Friend WithEvents TxtBeschreibung As TextBox
    Friend WithEvents TxtLink As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtTitel As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents PagDokument As TabPage
    Friend WithEvents LblBeschreibung As Label
    Friend WithEvents LblTitelDokument As Label
    Friend WithEvents LblDokumentArt As Label
    Friend WithEvents PanDokument As Panel
    ''' <summary>
    ''' The CoreWebView2 property of this control stays Nothing until its asynchronous
    ''' initialization has finished, so calls through it must wait for that.
    ''' </summary>
    Friend WithEvents WvBrowser As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents PicDokument As PictureBox
    ''' <summary>
    ''' The WebBrowser control uses the Internet Explorer engine, while WvBrowser uses WebView2.
    ''' Content shown in one does not show in the other.
    ''' </summary>
    Friend WithEvents WBDokumentPDF As WebBrowser
    Friend WithEvents PanZaehlerGrafik As Panel
    Friend WithEvents ChZaehler As DataVisualization.Charting.Chart
    Friend WithEvents BtnOK As Button

    ''' <summary>
    ''' At class level Dim declares a Private field, so these fields have the same access as the
    ''' ones marked Private below. Reference fields such as tp hold Nothing until code assigns them.
    ''' </summary>
    Dim tp As TabPage
    ''' <summary>
    ''' The field holds Nothing until code assigns it, so members called through it before then
    ''' throw NullReferenceException.
    ''' </summary>
    Private pForm As Hauptmenue_MDIForm
    ''' <summary>
    ''' Long is a 64-bit integer. Writing one of these values to an Integer property, such as a
    ''' list's selected index, narrows it. Under Option Strict that needs an explicit conversion,
    ''' and a value outside the Integer range throws OverflowException.
    ''' </summary>
    Dim MLon_list1_Listindex As Long
    Dim MLon_list2_Listindex As Long
    Dim MLon_List3_Listindex As Long
    ''' <summary>
    ''' Boolean fields start as False when the form is created. Each of these flags reads as off
    ''' until code sets it.
    ''' </summary>
    Dim MBoo_Save As Boolean
    Dim MBoo_Suchbegriff_aendern As Boolean
    Dim MBoo_Update As Boolean
    Dim MBoo_Immobilien_suchen As Boolean
    ''' <summary>
    ''' Integer fields start at 0 when the form is created, so 0 is what these fields hold before
    ''' code assigns them.
    ''' </summary>
    Dim MInt_Immobilien_Nummer As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as a zero-length string. Calling an instance member such
    ''' as Length on this field before it is assigned throws NullReferenceException.
    ''' </summary>
    Dim MStr_Immobilien_Suche As String
    Dim MInt_Menue_Nummer As Integer
    ''' <summary>
    ''' This field is a String and starts as Nothing, like the search field above. Converting it to
    ''' a number needs a check or conversion that tolerates Nothing and non-numeric text.
    ''' </summary>
    Dim MStr_gewaehltes_Jahr As String
    Dim MInt_ModulNummer As Integer
    ''' <summary>
    ''' The field shares its name with its type, and it holds Nothing until code creates an
    ''' instance.
    ''' </summary>
    Private PrintListView As PrintListView
    Private MBoo_Berechnung_laeuft As Boolean
    Dim MBoo_AenderungsModus As Boolean
End Class
