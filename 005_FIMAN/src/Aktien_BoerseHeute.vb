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

#Region "2.Aufrufe aus Intraday_Ribbon_Auswertung"
    Public Sub Modul_beenden()
        If MBoo_Berechnung_laeuft = True Then
            Agenten_Speak("Börse heute", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Information)
            Exit Sub
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the editor of the watch lists and shows the lists again afterwards.
    ''' </summary>
    Public Sub Liste_bearbeiten()
        Aktien_BoerseHeute_Einstellungen.ShowDialog()
        If Me.Visible Then Aktualisieren()
    End Sub

    Public Sub Aktualisieren()
        Berechnung(1, GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION, GSQLServer)
    End Sub

    ''' <summary>
    ''' Loads the watch lists, brings their prices up to date and lists them in lvFavoriten.
    ''' LInt_Art: 0 workstation, 1 all values, 2 push. A second call while one runs is ignored.
    ''' </summary>
    Public Sub Berechnung(LInt_Art As Integer, LInt_Rolle As Integer, LSQLServer As SQLDatenbank)
        If MBoo_Berechnung_laeuft Then Exit Sub
        MBoo_Berechnung_laeuft = True
        Try
            Intraday_Listen_laden()
            lvFavoriten.Items.Clear()
            For LInt_Liste As Integer = 0 To GInt_IntradayKurse_Favoriten_Anzahl.GetUpperBound(0)
                For LInt_Nr As Integer = 1 To GInt_IntradayKurse_Favoriten_Anzahl(LInt_Liste)
                    Dim LKurs As KursWert = GKla_IntradayKurse_Favoriten_Inhalt(LInt_Nr, LInt_Liste)
                    If LKurs Is Nothing OrElse LKurs.AKTIE = Nothing Then Continue For
                    Dim LItem As New ListViewItem(LKurs.AKTIE)
                    LItem.SubItems.Add(Format(LKurs.KURSCLOSE, "0.00"))
                    LItem.SubItems.Add(Format(LKurs.KURSCLOSE - LKurs.KURS_ALT, "0.00"))
                    LItem.SubItems.Add(If(LKurs.KURS_ALT = 0, "", Format((LKurs.KURSCLOSE - LKurs.KURS_ALT) * 100 / LKurs.KURS_ALT, "0.00") & " %"))
                    LItem.SubItems.Add(LKurs.DATUM.ToString)
                    lvFavoriten.Items.Add(LItem)
                Next
            Next
            MDat_Datum_Abfrage = Now
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_BoerseHeute:Berechnung", ex, ex.Message, True, True, False)
        Finally
            MBoo_Berechnung_laeuft = False
        End Try
    End Sub

    Public Sub InfosAnzeigen()
        LvProtokoll.Visible = Not LvProtokoll.Visible
        If LvProtokoll.Visible Then LvProtokoll.BringToFront()
    End Sub

    Public Sub Anbieter_aufrufen()
        Einstellungen_AktienIntraday_Anbieter_Aufruf()
    End Sub

    Public Sub ChartsSortieren()
        Aktien_Intraday_KursCharts_verwalten.ShowDialog()
    End Sub

    Public Sub Einstellungen_aufrufen()
        Einstellungen_Intraday.ShowDialog()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_BoerseHeute")
    End Sub

    Public Sub Hilfe_Assistent()
        Dim LFor_Hilfe As New AssistentAllgemein
        Dim ModulName As String = "Börse heute"
        With LFor_Hilfe
            .ModulName = "Assistent für '" & ModulName & "'"
            .ModulVerwendung = "'" & ModulName & "' verwenden"
            .Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & ModulName & "'"
            .Info = "Die Kurse der Favoriten- und Indexlisten des heutigen Tages."
            .OfflineHilfe = "ONLINE_HILFE_BoerseHeute"
            .Show()
            Vordergrund(LFor_Hilfe, VordergrundArt.BringToFront)
        End With
    End Sub
#End Region

End Class
