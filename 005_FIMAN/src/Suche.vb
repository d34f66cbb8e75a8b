Public Class Suche
    Private mCancel As Boolean
    Private mSuchbegriff As String

    Public Sub New()

        InitializeComponent()
        ' The controls must exist before the theme can restyle them, so this follows
        ' InitializeComponent.
        Farben_festlegen()
    End Sub


    Public Property Suchbegriff As String
        Get
            Return mSuchbegriff
        End Get
        Set(value As String)
            mSuchbegriff = value
        End Set
    End Property


    Public Property Cancel As Boolean
        Get
            Return mCancel
        End Get
        Set(value As Boolean)
            mCancel = value
        End Set
    End Property

    Public Sub Farben_festlegen()
        Me.DoubleBuffered = True

        Call PanelAnpassung(PanSuchen, FormArt.Standard, BorderStyle.None)
        Call ButtonAnpassung(btnSuchen, FormArt.Standard, True)
        Call ButtonAnpassung(btnAbbrechen, FormArt.Standard, True)
        Call TextBoxAnpassung(TxtSuchbegriff, FormArt.Standard)
        ' The panel turns white, so the caption takes the scheme's colour for texts on it.
        Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)

    End Sub

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs) Handles btnSuchen.Click
        ' The term is only copied here, so Enter (the AcceptButton) and a click both store it.
        mSuchbegriff = TxtSuchbegriff.Text
        mCancel = False
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        ' A cancel clears the term, so callers should check Cancel before using Suchbegriff.
        mSuchbegriff = ""
        mCancel = True
        Me.Close()
    End Sub

    Private Sub Suche_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The "Suche" key must match the key used when saving the position.
        Call Fenster_Koordinaten_laden("Suche", Me, Me.Width, Me.Height)

    End Sub

    Private Sub Suche_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Call Fenster_Koordinaten_speichern("Suche", Me)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DokumentAnzeige_FormClosed", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Class
