Public Class DatumCheckForm
    ''' <summary>
    ''' Runs from the constructor once InitializeComponent has created the controls styled here.
    ''' </summary>
    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()

        HintergrundAnpassungForm(Me, FormArt.Standard)
        SchriftanpassungenAlle(Me, FormArt.Standard)

        TitelAnpassung(lblTitel, FormArt.Standard)

        ButtonAnpassung(BtnAbbrechen, FormArt.Standard, True)
        ButtonAnpassung(BtnDatumAnpassen, FormArt.Standard, True)
    End Sub
    Private Sub DatumCheckForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = GMandant.ProgrammVollbezeichnung
        Noch_Nicht_Planung("Das Modul muß noch getestet werden")
    End Sub
    Private Sub roCommand1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAbbrechen.Click
        ' Cancel changes no system setting; it only asks the user to set dd.MM.yyyy in Control
        ' Panel, since the message says functions depend on it.
        Agenten_Speak("Datumanpassung", "Bitte führen Sie über die Systemsteuerung selber das Datumsformat dd.MM.yyyy ein. Ohne Anpassung funktionieren alle Funktionen nicht einwandfrei.", True, True, AgentenSpeakIcons.Keine)
        Me.Close()
    End Sub
    Private Sub roCommand2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDatumAnpassen.Click
        Me.Close()
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Noch_Nicht("Hilfe steht noch nicht zur Verfügung")
    End Sub
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub
End Class
