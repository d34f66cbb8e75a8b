Public Class Einstellungen_Sprache

    ''' <summary>
    ''' Checked is not tested, so this also runs when the button is unchecked; the language is
    ''' switched on every change.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        GInt_Sprache = 0
        btnWeiter.Text = "Weiter"
        SpracheUmschalten(GInt_Sprache, Hauptmenue_MDIForm.NotifyIcon1)
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        GInt_Sprache = 1
        btnWeiter.Text = "Next"
        SpracheUmschalten(GInt_Sprache, Hauptmenue_MDIForm.NotifyIcon1)
    End Sub

    Private Sub btnWeiter_Click(sender As Object, e As EventArgs) Handles btnWeiter.Click
        Call Parameter_Einleitung_speichern(Hauptmenue_MDIForm.NotifyIcon1)
    End Sub

    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True 'Flackern verhindern

        FIMANFarben.HintergrundAnpassungControl(Me, 1)
        FIMANFarben.SchriftanpassungenAlle(Me, 1)
        FIMANFarben.ButtonAnpassung(Me.btnWeiter, 1, False)

    End Sub

    Private Sub Einstellungen_Sprache_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Setting Checked here fires CheckedChanged if the state changes, which switches the
            ' language again. Values other than 0 or 1 leave both buttons unchecked.
            Select Case GInt_Sprache

                Case = 0
                    RadioButton1.Checked = True
                    btnWeiter.Text = "Weiter"
                Case = 1
                    RadioButton2.Checked = True
                    btnWeiter.Text = "Next"

            End Select

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Sprache_Load", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Call FarbenFestlegen()

    End Sub

End Class
