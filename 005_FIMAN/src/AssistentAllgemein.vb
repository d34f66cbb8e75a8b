Public Class AssistentAllgemein

    Private PStr_ModulName As String  'Name des Moduls
    Public Property ModulName() As String
        Get
            Return PStr_ModulName
        End Get
        Set(ByVal value As String)
            PStr_ModulName = value
        End Set
    End Property


    Private PStr_ModulVerwendung As String 'was ist noch alles möglich
    Public Property ModulVerwendung() As String
        Get
            Return PStr_ModulVerwendung
        End Get
        Set(ByVal value As String)
            PStr_ModulVerwendung = value
        End Set
    End Property

    Private PStr_Titel As String
    Public Property Titel() As String
        Get
            Return PStr_Titel
        End Get
        Set(ByVal value As String)
            PStr_Titel = value
        End Set
    End Property


    Private PStr_Info As String
    Public Property Info() As String
        Get
            Return PStr_Info
        End Get
        Set(ByVal value As String)
            PStr_Info = value
        End Set
    End Property

    'Onlinehilfe anzeigen
    Private PStr_OfflineHilfe As String
    Public Property OfflineHilfe() As String
        Get
            Return PStr_OfflineHilfe
        End Get
        Set(ByVal value As String)
            PStr_OfflineHilfe = value
        End Set
    End Property

    Private Sub AktienDepot_Datenbank_Assistent_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' This runs from both the constructor and Load, so every step here must give the same result
    ''' when repeated.
    ''' </summary>
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Assistent)
        lblInfo.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung
        FIMANFarben.TitelAnpassung(txtModulName, FormArt.Assistent)
        FIMANFarben.ButtonAnpassung(btnVerwenden, FormArt.Transparent, True)
    End Sub

    Private Sub AktienDepot_Datenbank_Assistent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FarbenFestlegen()

        Me.StartPosition = FormStartPosition.Manual
        ' The dialog opens 150 pixels below the main window's top edge. Left comes from this
        ' form's width, so the width must already be final here.
        Me.Top = Hauptmenue_MDIForm.Top + 150
        Me.Left = Helper.ScreenkoordinatenWidth(Me.Width)

        ' ModulName and Info are copied into the labels only on Load, so they must be set before
        ' the form is first shown. Later changes do not update the text.
        txtModulName.Text = PStr_ModulName
        Me.ControlBox = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        lblInfo.Text = PStr_Info
    End Sub

    Private Sub btnModulVerwenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub lilFunktion1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        btnModulVerwenden_Click(sender, e)
        Aktien_Depot.Depot_Uebersicht()
    End Sub
    Private Sub lilFunktion2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        btnModulVerwenden_Click(sender, e)
        Aktien_Depot.Einstellungen_aufrufen()
    End Sub
    Private Sub lilHilfe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Onlinehilfe_anzeigen("ONLINE_HILFE_Depotverwaltung")
    End Sub

    ''' <summary>
    ''' This only hides the dialog, so the instance and its property values survive for the next
    ''' Show. Hiding does not raise FormClosing.
    ''' </summary>
    Private Sub btnVerwenden_Click(sender As Object, e As EventArgs) Handles btnVerwenden.Click, btnVerwenden2.Click
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Both help triggers pass OfflineHilfe, so that property must be set before the user can
    ''' click.
    ''' </summary>
    Private Sub btnHilfe_Click(sender As Object, e As EventArgs) Handles btnHilfe2.Click
        FIMANHilfe.aufrufen(PStr_OfflineHilfe)
    End Sub

    Private Sub CHKAssistentUnterdruecken_CheckedChanged(sender As Object, e As EventArgs)

    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    Private Sub picHilfe_Click(sender As Object, e As EventArgs) Handles picHilfe.Click
        FIMANHilfe.aufrufen(PStr_OfflineHilfe)
    End Sub
End Class
