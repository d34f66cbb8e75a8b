Public Class Suchen
    ''' <summary>
    ''' Stays Nothing until a button is clicked.
    ''' </summary>
    Private mSuchbegriff As String
    Private mCancel As Boolean

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        Farben_festlegen()
    End Sub

    Public Property Suchbegriff() As String
        Get
            Return mSuchbegriff
        End Get
        Set(ByVal value As String)
            mSuchbegriff = value
        End Set
    End Property

    Public Property Cancel() As Boolean
        Get
            Return mCancel
        End Get
        Set(ByVal value As Boolean)
            mCancel = value
        End Set
    End Property

    Public Sub Farben_festlegen()
        Me.DoubleBuffered = True

        FIMANFarben.PanelAnpassung(PanSuchen, FormArt.Sonstige, BorderStyle.None)
        FIMANFarben.ButtonAnpassung(btnSuchen, FormArt.Sonstige, True)
        FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.Sonstige, True)
        FIMANFarben.TextBoxAnpassung(TxtSuchbegriff, FormArt.Sonstige)

    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        mSuchbegriff = TxtSuchbegriff.Text
        ' Cancel is set before hiding, which raises VisibleChanged, so a handler of that event sees
        ' this click's value.
        mCancel = False
        Me.Visible = False
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Cancelling empties the term so an earlier search term is not handed back.
        mSuchbegriff = ""
        mCancel = True
        Me.Visible = False
    End Sub
End Class
