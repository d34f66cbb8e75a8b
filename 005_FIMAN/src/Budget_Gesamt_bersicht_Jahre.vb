Public Class Budget_GesamtÜbersicht_Jahre
    ''' <summary>
    ''' Stays 0 if no option is ever picked.
    ''' </summary>
    Private _Int_MaxJahre As Integer = 0
    Private _Str_Jahr_Anzeige1 As String
    Private _Str_Jahr_Anzeige2 As String
    Private _Boo_Berechnung As Boolean = False

    Public Property IntMaxJahre As Integer
        Get
            Return _Int_MaxJahre
        End Get
        Set(value As Integer)
            _Int_MaxJahre = value
        End Set
    End Property

    Public Property BooBerechnung As Boolean
        Get
            Return _Boo_Berechnung
        End Get
        Set(value As Boolean)
            _Boo_Berechnung = value
        End Set
    End Property

    Public Property StrJahrAnzeige1 As String
        Get
            Return _Str_Jahr_Anzeige1
        End Get
        Set(value As String)
            _Str_Jahr_Anzeige1 = value
        End Set
    End Property

    Public Property StrJahrAnzeige2 As String
        Get
            Return _Str_Jahr_Anzeige2
        End Get
        Set(value As String)
            _Str_Jahr_Anzeige2 = value
        End Set
    End Property

    Public Sub FarbenFestlegen()
        DoubleBuffered = True
        Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Systemmeldung)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Systemmeldung)
        FIMANFarben.ButtonAnpassung(roCommand3, FormArt.Systemmeldung, True)
    End Sub
    Public Sub New()

        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub

    ''' <summary>
    ''' Set the properties before showing the dialog, because Load reads them only once. A Nothing
    ''' year concatenates as an empty string.
    ''' </summary>
    Private Sub Budget_GesamtÜbersicht_Jahre_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkBerechnung.Checked = _Boo_Berechnung
        rdbJahr1.Text = "nur für das Jahr " & _Str_Jahr_Anzeige1
        rdbJahr2.Text = "für das Jahr " & _Str_Jahr_Anzeige1 & " und " & _Str_Jahr_Anzeige2

    End Sub

    Private Sub rdbJahr1_CheckedChanged(sender As Object, e As EventArgs) Handles rdbJahr1.CheckedChanged
        ' 0 means only the first year is covered.
        _Int_MaxJahre = 0
        roCommand3.Enabled = True
    End Sub

    Private Sub rdbJahr2_CheckedChanged(sender As Object, e As EventArgs) Handles rdbJahr2.CheckedChanged
        ' 1 means the second year is also included.
        _Int_MaxJahre = 1
        roCommand3.Enabled = True
    End Sub

    Private Sub roCommand3_Click(sender As Object, e As EventArgs) Handles roCommand3.Click
        ' The checkbox is copied back only here. Closing the window any other way leaves
        ' BooBerechnung at the caller's value.
        _Boo_Berechnung = chkBerechnung.Checked
        Me.Close()
    End Sub
End Class
