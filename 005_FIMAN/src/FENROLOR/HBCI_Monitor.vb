Imports FIMAN
Imports System.Resources

Namespace Global.FENROLOR
Partial Public Class HBCI_Monitor
    '-----------------------------------------------------------------------------------------------
    '
    ' Dieses Fenster hat den Zweck, die empfangenen Daten 
    ' anzunehmen, zu verarbeiten und zu übergeben.
    '
    '-----------------------------------------------------------------------------------------------
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
        ' The Load handler is attached here because it carries no Handles clause.
        AddHandler Me.Load, AddressOf frmMonitor_Load
    End Sub

    Private Sub OnTrace()

    End Sub

    ' The component's monitor, joined while the window is open: each traced text is appended.
    Private WithEvents Monitor As BankingApplicationComponents.BACMonitor

    Private Sub Monitor_OnTrace(sText As String) Handles Monitor.OnTrace
        ' Text accumulates with no limit for as long as the window stays open.
        txtTrace.Text += sText
        txtTrace.Select(txtTrace.Text.Length, 0)
        ' Repaints at once, so new trace text shows even while the caller keeps the UI thread
        ' busy.
        Refresh()
    End Sub

    Private Sub Monitor_OnTracePerformance(lEntry As Integer, lBeforeSend As Integer, lAfterReceive As Integer, lExit As Integer)

    End Sub

    ''' <summary>
    ''' Puts the window where it was closed last (key HBCI_Monitor), joins the component's monitor
    ''' and frmMonitor_Closed, so the banking form drops its reference when the window closes.
    ''' </summary>
    Private Sub frmMonitor_Load(sender As Object, e As EventArgs)
        Fenster_Koordinaten_laden("HBCI_Monitor", Me, Me.Width, Me.Height)
        Monitor = HBCINet.BAC.Monitor
        AddHandler Me.FormClosed, AddressOf frmMonitor_Closed
    End Sub

    Private Sub frmMonitor_Closed(sender As Object, e As EventArgs)
        Monitor = Nothing
        Überweisungen_Formular.MonitorWindowClosed()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_HBCI_Monitor")
    End Sub

    Public Sub FarbenFestlegen()
        ' Double buffering reduces flicker from the repaint after every trace line.
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Eingabe_Einfach_TwoColor)


    End Sub

    Private Sub HBCI_Monitor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Coordinates are stored under the key HBCI_Monitor.
        Fenster_Koordinaten_speichern("HBCI_Monitor", Me)
    End Sub

    Private Sub HBCI_Monitor_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
    End Sub


End Class
End Namespace
