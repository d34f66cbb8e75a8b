Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Aktien_BoerseHeute
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RbHilfe As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator1 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonSeparator2 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonSeparator3 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblID As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LblZaehlTicker As System.Windows.Forms.Label
    Friend WithEvents RbAssistenten As System.Windows.Forms.RibbonButton
    Friend WithEvents ChKurs As System.Windows.Forms.DataVisualization.Charting.Chart

#Region "1.Langform, Variablen + Constanten"
    ''' <summary>
    ''' Beinhaltet die aktive TabPage
    ''' </summary>
    Private tp As TabPage

    ''' <summary>
    ''' Beinhaltet das MDI-Formular der Klasse Hauptmenue_MDIForm
    ''' </summary>
    Private pForm As Hauptmenue_MDIForm

    Private MStr_Page As String

    Private MStr_File As String

    Private MBoo_Form_in_Aufbau As Boolean


    Private MInt_Feld_Nr As Integer


    Private MBoo_DragFlag As Boolean

    Private MStr_Favoriten_Chart_Name As String

    Private MStr_Favoriten_Chart_Nummer As String

    Private MInt_Intraday_Update_Intervall_Intraday As Integer

    Private MInt_Intraday_Update_Intervall_AktualisierungNachrichten As Integer

    Private MInt_Intraday_Update_Intervall_AktualisierungKurse As Integer

    Private mbDontNavigateNow As Boolean

    Private MDou_FensterAusgabe13_Hoehe As Double
    Private MDou_FensterAusgabe14_Hoehe As Double

    ''' <summary>
    ''' Until it is assigned, this holds DateTime.MinValue, not the current date.
    ''' </summary>
    Private MDat_Datum_Abfrage As DateTime

    Private MLon_RahmenFarbe_Normal As Long
    Private MLon_RahmenFarbe_Klick As Long

    Private MInt_AssistentenTitel_Window As Integer
    Private MBoo_Einstellungen_aufgerufen As Boolean

    ''' <summary>
    ''' ReleaseCapture frees the mouse capture held by the clicked control. It has to run before the
    ''' WM_NCLBUTTONDOWN message is sent, or Windows does not start moving the window.
    ''' </summary>
    Private Declare Function ReleaseCapture Lib "user32" () As Integer
    ''' <summary>
    ''' SendMessage is synchronous. It returns only after the target window has processed the
    ''' message.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HTCAPTION as wParam makes Windows treat the mouse press as a
    ''' click on the title bar, so the window follows the mouse as in a normal caption drag.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' HTCAPTION is the hit-test code for the title bar. Other hit-test codes would start a resize
    ''' or do nothing instead of a move.
    ''' </summary>
    Const HTCAPTION As Integer = 2

    ' Titel der Favoriten anlegen
    '---------------------------
    Private Favoriten_Fenster() As System.Windows.Forms.Panel
    ''' <summary>
    ''' These arrays are declared without a size and stay Nothing until they are dimensioned.
    ''' Indexing them or reading Length before that throws a NullReferenceException.
    ''' </summary>
    Private Favoriten_Listview() As System.Windows.Forms.ListView
    Private Favoriten_Label() As System.Windows.Forms.Label
    Private Favoriten_Button() As System.Windows.Forms.Button
    Private Favoriten_ListviewTitel() As System.Windows.Forms.ColumnHeader

    '==========================================================================
    ' MiniCharts für Infos anlegen
    '==========================================================================
    Private MiniChart_Fenster() As System.Windows.Forms.Panel
    ''' <summary>
    ''' The mini-chart arrays are likewise Nothing until they are dimensioned.
    ''' </summary>
    Private MiniChart_Label() As System.Windows.Forms.Label
    Private MiniChart_Button() As System.Windows.Forms.Button
    Private MiniChart_Button2() As System.Windows.Forms.Button
    Private MiniChart_Grafik() As System.Windows.Forms.DataVisualization.Charting.Chart
    Private MiniChart_Wert() As System.Windows.Forms.Label
    Private MiniChart_Differenz() As System.Windows.Forms.Label
    Private MiniChart_Prozent() As System.Windows.Forms.Label
    Private MiniChart_Datum() As System.Windows.Forms.Label
    Private MiniChart_Zeit() As System.Windows.Forms.Label


    '==========================================================================
    ' Die aktuellen Werte anlegen
    '==========================================================================
    Private Metro_Fenster() As System.Windows.Forms.Panel

    ''' <summary>
    ''' The tile arrays are likewise Nothing until they are dimensioned.
    ''' </summary>
    Private Metro_Titel() As System.Windows.Forms.Label
    Private Metro_Kurs() As System.Windows.Forms.Label
    Private Metro_Differenz() As System.Windows.Forms.Label
    Private Metro_Prozent() As System.Windows.Forms.Label
    Private Metro_Datum() As System.Windows.Forms.Label
    Private Metro_Icon() As System.Windows.Forms.PictureBox

    Private NeueWerte_Fenster As System.Windows.Forms.Panel
    Private NeueWerte_Listview As System.Windows.Forms.ListView
    Private NeueWerte_Label As System.Windows.Forms.Label
    Private NeueWerte_Button As System.Windows.Forms.Button

    Private NeueWerte_ListviewTitel As System.Windows.Forms.ColumnHeader

    Private MInt_FensterNummer As Integer

    Private MBoo_Berechnung_laeuft As Boolean



    Private MInt_Kategorie As Integer

    ''' <summary>
    ''' The list stays Nothing until an instance is created. Add or For Each on it before then
    ''' throws.
    ''' </summary>
    Private MKursCharts As List(Of FIMANKursCharts)

    Private MBoo_Berechnung_laeuft_Kursaktualisierung As Boolean

    Private MInt_ungelesene_Nachrichten As Integer
    ''' <summary>
    ''' The height is a compile-time constant while the width below is a field, so only the width
    ''' can be changed at run time.
    ''' </summary>
    Private Const MiniChart_Standard_Height As Integer = 374

    Private MInt_MiniChart_Standard_Width As Integer

#End Region

End Class
